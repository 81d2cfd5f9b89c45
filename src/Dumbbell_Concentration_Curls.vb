' Shows an exercise demonstration as a looping animation beside text panels, and lets the user
' start, stop, slow and switch between two image views. The constructor loads the first view's GIF
' from the program folder into an AnimateCtl and adds it to the form. The Load handler then starts
' it, so animCtl exists before any menu handler runs. viewcounter records which GIF is loaded, and
' the play and switch handlers read it to pick fw1 or fw2. Menu items and picture boxes page
' through the information panels by bringing one to the front.
Imports AnimateCtlNameSpace
Imports System.ComponentModel
Imports System.Data.SqlServerCe
Imports System.Resources

Public Class Dumbbell_Concentration_Curls
    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    ''' <summary>
    ''' 0 while the first GIF is loaded and 1 after switching; only menuItem5_Click changes it.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Folder of the executing assembly's first module. Each GIF path appends a slash and a file
    ''' name to it, so the images must sit beside the program.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        animCtl = New AnimateCtl
        animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_concentration_curls_on_sb.gif")
        Controls.Add(animCtl)
    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()

    End Sub
    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Restarts playback with the value that matches whichever GIF is loaded, without changing
        ' the image.
        If (viewcounter = 0) Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If

    End Sub
    Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        'Verify which view the current animation is set to then switch to the other view.
        If (viewcounter = 0) Then
            animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_concentration_curls_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_concentration_curls_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub
    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        Panel_purpose_p1.BringToFront()
    End Sub

    Private Sub menuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem7a.Click
        equipmnent_variations.BringToFront()

    End Sub


    Private Sub menuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
        start_position_p1.BringToFront()

    End Sub

    Private Sub menuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
        performance_p1.BringToFront()
    End Sub
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim temp As Integer = 1

    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hides the form rather than closing it, so the form and its animation control stay in
        ' memory and can be shown again.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        ' Uses fw1 without checking viewcounter.
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Begin the on/off view of the animation.
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' PictureBox5 and PictureBox6 page between the two performance panels, and PictureBox3 and
        ' PictureBox4 do the same for the start-position panels.
        performance_p2.BringToFront()

    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()

    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()

    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        start_position_p1.BringToFront()

    End Sub
End Class
