''' <summary>
''' Shows an animated squat demonstration with two switchable views, plus text panels that the menu
''' and picture boxes bring forward. The constructor loads the first GIF into an AnimateCtl and adds
''' it to the form, and the Load handler starts it. The views are tracked by viewcounter (0 or 1).
''' Each view pairs a bitmap, a location and a first argument for StartAnimation, so the menu
''' handlers that switch or restart a view must keep all three in step. Every panel handler only
''' changes which stacked panel sits in front.
''' </summary>
Public Class Smith_Squats

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' strAppDir is already set here, because VB runs field initializers after MyBase.New and
        ' before the rest of the constructor body.
        animCtl = New AnimateCtl
        animCtl.Bitmap = New Bitmap(strAppDir + "/smith_squats_on_sb.gif")
        Me.Controls.Add(animCtl)


        'Add any initialization after the InitializeComponent() call

    End Sub

    Private animCtl As AnimateCtl
    Private delay2 As Integer = 300
    ''' <summary>
    ''' fw1 belongs to view 0 at x=5, and fw2 belongs to view 1 at x=58. Each is passed as the first
    ''' argument to StartAnimation.
    ''' </summary>
    Private fw1 As Integer = 235
    Private fw2 As Integer = 125
    ''' <summary>
    ''' Holds only 0 or 1. It records which GIF is currently loaded into animCtl.
    ''' </summary>
    Private viewcounter As Integer = 0
    ''' <summary>
    ''' Folder of the executing assembly's first module, so the GIF paths resolve beside the program
    ''' rather than against the working directory.
    ''' </summary>
    Private strAppDir As String = _
   System.IO.Path.GetDirectoryName( _
       System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)
    Private formDisplayCounter As Integer = 0


    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Restarts the view that is currently loaded without changing the bitmap. The location and
        ' argument must match the view that viewcounter selects.
        If (viewcounter = 0) Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub

    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Toggles the view. From 0, it loads the second GIF, moves the control to (58,15), starts
        ' it with 125 and sets the counter to 1. The next click restores the first GIF at (5,15)
        ' with 235 and sets the counter back to 0.
        If (viewcounter = 0) Then
            animCtl.Bitmap = New Bitmap(strAppDir + "/smith_squats_on2_sb.gif")
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1

        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/smith_squats_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0


        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' The content panels overlap, so bringing one to the front is what displays it.
        Me.Panel_purpose_p1.BringToFront()
    End Sub

    Private Sub menuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem7a.Click
        Me.equipmnent_variations.BringToFront()
    End Sub

    Private Sub menuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
        Me.start_position_p1.BringToFront()
    End Sub

    Private Sub menuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
        Me.performance_p1.BringToFront()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim h As Integer
        h = 1

    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps the instance, so viewcounter and the loaded bitmap remain as they were if the
        ' form is shown again.
        Me.Hide()

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts view 0, which matches the initial viewcounter value and the GIF loaded in the
        ' constructor.
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    ''' <summary>
    ''' These picture boxes act as page links between the stacked performance and start-position
    ''' panels.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Me.performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Me.start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Me.start_position_p1.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Me.performance_p3.BringToFront()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Me.performance_p2.BringToFront()
    End Sub


End Class
