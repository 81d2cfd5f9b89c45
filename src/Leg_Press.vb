''' <summary>
''' A Windows form that plays an animated GIF of the exercise in a hosted AnimateCtl and switches
''' between stacked information panels. The constructor loads the first GIF and the Load handler
''' starts it. Menu items stop, slow, replay or swap the GIF, with viewcounter recording which of
''' the two GIFs is loaded so that a replay passes the matching first argument to StartAnimation.
''' Other menu items and picture boxes raise one panel above the rest, and PictureBox1 hides the
''' form.
''' </summary>
Public Class Leg_Press

    '' declare the class variables
    Private animCtl As AnimateCtl
    Private delay2 As Integer = 300
    ''' <summary>
    ''' fw1 is the first StartAnimation argument for the first GIF and fw2 for the second; both are
    ''' 235, so swapping GIFs changes nothing here until one is edited.
    ''' </summary>
    Private fw1 As Integer = 235
    Private fw2 As Integer = 235

    '' declare the single video variable
    Private viewcounter As Integer = 0

    ''declare the apps variable
    Private formDisplayCounter As Integer = 0

    ''' <summary>
    ''' The folder of the running assembly's first module; GIF paths are built by appending
    ''' "/name.gif", so the GIF files must sit beside the executable.
    ''' </summary>
    Private strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' first create an instance of the animation control
        animCtl = New AnimateCtl
        '' second assign a .Bitmap (gif file) to the animControl
        animCtl.Bitmap = New Bitmap(strAppDir & "/leg_press_on_sb.gif")
        '' assign the animControl to this form
        Me.Controls.Add(animCtl)

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        '' stop the .gif movie sequence
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        '' set a slower frame rate
        animCtl.slowAnimation()

    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

        ' Replays whichever GIF is already loaded without reloading the bitmap; viewcounter 0
        ' means the first GIF, any other value the second.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)

        End If

    End Sub

    ''' <summary>
    ''' Swaps between the two GIFs on each click: from load, the first click loads the second GIF
    ''' and sets viewcounter to 1, and the next loads the first GIF and resets it to 0, so the
    ''' counter only ever holds 0 or 1.
    ''' </summary>
    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click

        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/leg_press_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1

        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/leg_press_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0

        End If

    End Sub

    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' The panels overlap, so BringToFront shows one by placing it above its siblings.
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
        Dim blank As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps the form instance and its current state instead of closing it.
        Me.Hide()

    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)

        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    Private Sub Form_demo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '' start the animation with a delay of 300 msecs and 30 frames
        animCtl.Location = New Point(5, 15)

        ' Uses fw1 because the constructor always loads the first GIF and viewcounter starts at 0.
        animCtl.StartAnimation(fw1, 300, 30)


    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' PictureBox5 and PictureBox6 page forward and back between the two performance panels.
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' PictureBox3 and PictureBox7 page forward and back between the two start-position panels.
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs)
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        start_position_p1.BringToFront()
    End Sub

End Class
