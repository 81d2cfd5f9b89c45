Option Strict On
Option Explicit On 



Public Class Smith_Shrugs

    ''' <summary>
    ''' Field initializers, including strAppDir, run before this body, so the path is ready when the
    ''' bitmap below is loaded.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        animCtl = New AnimateCtl
        ' This must be the front-view image, because Form_demo_Load starts playback with fw1 at
        ' the front-view position.
        animCtl.Bitmap = New Bitmap(strAppDir & "/smith_shrugs_on_sb.gif")
        Me.Controls.Add(animCtl)
    End Sub

    Private animCtl As AnimateCtl

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub
    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

        'This method contains all the information about displaying/animating the gif image.
        'You have to change the 'strAppDir' when you deploy the app. This variable contains the apps current directory.

        'This code block runs on the original rep form (front view). default for initial load.

        If (viewcounter = 0) Then
            animCtl.Location = New Point(8, 15)
            ' PLAY replays whichever view viewcounter holds and does not reload the bitmap; only
            ' CHANGE VIEW swaps the image.
            animCtl.StartAnimation(fw1, 300, 30) 'start animation
        Else
            'this code block runs on the side veiw outsite (default). 
            animCtl.Location = New Point(62, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If

    End Sub
    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click

        'This method contains all the information about displaying/animating the gif image.
        'You have to change the 'strAppDir' when you deploy the app. This variable contains the apps current directory.

        'This code block runs on the original rep form (front view). default for initial load.
        If (viewcounter = 0) Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/smith_shrugs_on2_sb.gif")
            animCtl.Location = New Point(62, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1

        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/smith_shrugs_on_sb.gif")
            'this code block runs on the side veiw outsite (default). 
            animCtl.Location = New Point(8, 15)
            animCtl.StartAnimation(fw1, 300, 30)

            viewcounter = 0  'reset ontil it pics again...

        End If

    End Sub
    ''' <summary>
    ''' All text panels share location (8,144), so bringing one to the front is what selects the
    ''' page shown.
    ''' </summary>
    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        'purpose
        Panel_purpose_p1.BringToFront()

    End Sub

    Private Sub menuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem7a.Click

        'equipment variations
        equipmnent_variations.BringToFront()
    End Sub

    Private Sub menuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
        'start position
        start_position_p1.BringToFront()

    End Sub
    Private Sub menuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
        'performance
        performance_p1.BringToFront()

    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim x As Integer = 1

    End Sub


    ''' <summary>
    ''' Hides instead of closing, so the instance keeps its current view and panel if shown again.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        'close window
        Me.Hide()
    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)


        animCtl.Location = New Point(8, 15)
        animCtl.StartAnimation(fw1, 300, 30) 'start animation



    End Sub

    Private Sub Form_demo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        animCtl.Location = New Point(8, 15)
        animCtl.StartAnimation(fw1, 300, 30)


    End Sub



    ''' <summary>
    ''' The arrow on performance page 1 moves to page 2, and PictureBox6 moves back.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

    ''' <summary>
    ''' Starting position pages flip the same way between p1 and p2.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()
    End Sub
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        start_position_p1.BringToFront()
    End Sub
    Private Shadows delay2 As Integer = 300
    ''' <summary>
    ''' fw1 goes with the front view and fw2 with the side view.
    ''' </summary>
    Private Shadows fw1 As Integer = 235 'x va;lue for frontviw1
    Private Shadows fw2 As Integer = 150 'x va;lue for frontviw1


    '------------- new =------------------------------------------------------

    Private viewcounter As Integer = 0

    Private formDisplayCounter As Integer = 0
    
    'Create variable to hold the current directory.
    Private strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)


End Class
