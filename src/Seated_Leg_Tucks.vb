' Shows an animated exercise demonstration alongside pages of text panels. On load, an AnimateCtl
' placed at (5, 15) plays the first GIF. Menu items stop it, slow it, replay it or switch between
' two GIF views. viewcounter records which view is loaded, and each view is paired with its own
' first argument to StartAnimation (fw1 or fw2). Other menu items and picture boxes page through
' the panels by bringing one to the front, and one picture box hides the form.
Option Strict Off
Option Explicit On
Partial Public Class Seated_Leg_Tucks

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        animCtl = New AnimateCtl
        ' strAppDir is already set here because VB runs field initializers after MyBase.New and
        ' before the rest of the constructor body.
        animCtl.Bitmap = New Bitmap(strAppDir + "/seated_leg_tucks_on_sb.gif")
        Controls.Add(animCtl)

    End Sub

    Private animCtl As AnimateCtl
    Private delay2 As Integer = 300
    Private fw1 As Integer = 235
    Private fw2 As Integer = 235
    ''' <summary>
    ''' 0 means the first GIF is loaded and any other value means the second. Only menuItem5_Click
    ''' changes it.
    ''' </summary>
    Private viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Builds the GIF paths from the folder of the executing assembly's first module, so the files
    ''' are found beside the program whatever the working directory is.
    ''' </summary>
    Private strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

        ' Replays whatever bitmap is currently loaded without reloading it, choosing the
        ' StartAnimation argument that matches the current view.
        If (viewcounter = 0) Then

            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)

        Else

            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)

        End If

    End Sub

    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click

        ' Toggles between the two views. Starting at 0, a click loads the second GIF and sets
        ' viewcounter to 1, and the next click loads the first GIF and resets it to 0.
        If (viewcounter = 0) Then
            'Then we need to play and resume the animation at the 2nd view.
            'initialize a new bitmap object and pass it to animCtl.Bitmap property
            animCtl.Bitmap = New Bitmap(strAppDir + "/seated_leg_tucks_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter += 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/seated_leg_tucks_on_sb.gif")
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
        Dim dummy As Integer
        dummy = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hiding keeps this form instance and its fields, such as viewcounter, alive so the form
        ' can be shown again.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    'These event handlers enable the section pages of the About Exercise section of the menu to be scrolled.

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' Each section has two panels, and paging works only by changing which panel is on top.
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        start_position_p1.BringToFront()
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

End Class
