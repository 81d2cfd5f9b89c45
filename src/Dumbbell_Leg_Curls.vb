' Shows an animated exercise GIF from the application folder and lets menu items restart, stop,
' slow or swap it, while menu items and picture boxes raise information panels. The constructor
' creates the animation control after InitializeComponent, gives it the first GIF and adds it to
' the form, and Load then starts it. viewcounter records which of the two GIFs is loaded, so
' restarts pass the matching width value. Panel navigation only changes z-order with BringToFront.
Imports System.Data.SqlServerCe
Imports System.IO



Partial Public Class Dumbbell_Leg_Curls

    ''' <summary>
    ''' Created in the constructor, so it exists before Load or any menu handler uses it.
    ''' </summary>
    Private animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    ''' <summary>
    ''' Passed to StartAnimation with the first GIF, while fw2 goes with the second. Both are 235,
    ''' so the two views currently behave the same.
    ''' </summary>
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    ''' <summary>
    ''' 0 means the first GIF is loaded and 1 means the second. Only menuItem5_Click changes it.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0

    ''' <summary>
    ''' Folder of the executing assembly's first module; every GIF path is this folder plus a file
    ''' name.
    ''' </summary>
    Private strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Public Sub New()

        MyBase.New()

        '
        ' Required for Windows Form Designer support.
        '

        InitializeComponent()

        '
        ' Instantiate the animation control.
        '
        animCtl = New AnimateCtl

        ' The bitmap must be set here because Form_demo_Load starts the animation straight away.
        animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_legcurls_on_sb.gif")

        Controls.Add(animCtl)

    End Sub

#Region "form functions"
    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub


    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

        ' Restarts whichever GIF is loaded, choosing fw1 or fw2 from viewcounter.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If

    End Sub

    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Toggles the GIF: from 0 it loads the second GIF and sets 1; the next click loads the
        ' first GIF and resets to 0.
        If viewcounter = 0 Then

            animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_legcurls_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1

        Else

            animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_legcurls_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If

    End Sub

    '**********   Purpose **************

    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' BringToFront raises this panel above its sibling controls in z-order.
        Panel_purpose_p1.BringToFront()

    End Sub

    Private Sub menuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem7a.Click
        equipmnent_variations.BringToFront()

    End Sub

    Private Sub menuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
        start_position_p1.BringToFront()

    End Sub

    Private Sub menuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
        performance_p1.BringToFront()
    End Sub
    Private Sub MenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer = 1
    End Sub
#End Region
#Region "Dumbbell_Leg_Curls Click Events"


    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps the form instance alive rather than disposing it.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)

        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub
    ''' <summary>
    ''' PictureBox5 and PictureBox6 switch between the two performance panels by raising one above
    ''' the other.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()
    End Sub
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        start_position_p1.BringToFront()
    End Sub
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        Panel_purpose_p1.BringToFront()
    End Sub
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        Panel_purpose_p2.BringToFront()
    End Sub

#End Region
End Class
