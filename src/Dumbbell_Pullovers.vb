''' <summary>
''' Shows an exercise demonstration as an animated GIF in an AnimateCtl at point (5, 15), beside
''' text panels that the menu items and picture boxes bring to the front. The constructor loads the
''' first GIF, and the Load handler starts playing it with fw1. Menu handlers stop, slow or restart
''' the animation, or switch between two GIFs. viewcounter is the state the view handlers share: it
''' records which GIF is loaded, so restarting uses the matching fw1 or fw2. Paired picture boxes
''' switch between the two pages of the start-position text and of the performance text.
''' </summary>
Public Class Dumbbell_Pullovers
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        animCtl = New AnimateCtl()

        ' strAppDir is already set here because VB runs field initializers right after
        ' MyBase.New(), before the rest of the constructor. The GIF must sit in the executable's
        ' directory.
        animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_pullovers_on_sb.gif")
        Me.Controls.Add(animCtl)

    End Sub

#End Region

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub
    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub
    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' viewcounter is 0 while the first GIF is loaded and 1 after menuItem5 swapped in the
        ' second, so a restart pairs the current bitmap with its own argument.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 450, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 450, 30)
        End If
    End Sub
    Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click

        ' Each click alternates the view: from 0 it loads the second GIF and sets the counter to
        ' 1, and from 1 it reloads the first GIF and resets the counter to 0.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_pullovers_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 450, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_pullovers_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 450, 30)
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
        Dim selectedindex As Integer

        selectedindex = 1

    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide only makes the form invisible, so the form and its animation state remain in place.
        Me.Hide()

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 450, 30)

    End Sub

    ''' <summary>
    ''' The animation starts with fw1, which matches the first GIF that the constructor loaded.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 450, 30)
    End Sub
    ''' <summary>
    ''' PictureBox5 and PictureBox6 switch between the two performance pages.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub
    ''' <summary>
    ''' PictureBox3 and PictureBox7 do the same for the start-position pages.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()
    End Sub
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        start_position_p1.BringToFront()
    End Sub
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs)
        performance_p2.BringToFront()
    End Sub
    Private animCtl As AnimateCtl

    Private delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    ''' <summary>
    ''' This value is only ever 0 or 1, because it is incremented only when it is 0.
    ''' </summary>
    Private viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0
    Private strAppDir As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)


End Class
