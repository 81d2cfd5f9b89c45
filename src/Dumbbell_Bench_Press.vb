''' <summary>
''' Shows an animated GIF from the application folder in an AnimateCtl, alongside text panels. The
''' constructor loads the first GIF and adds the control. The Load handler starts it at (5, 15).
''' Menu items start, stop, slow or switch the animation; viewcounter records which GIF is loaded.
''' The remaining menu items and the picture boxes page between panels by bringing one to the front.
''' </summary>
Public Class Dumbbell_Bench_Press
    Private animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    ''' <summary>
    ''' First argument to StartAnimation for the first GIF; fw2 is the one for the second GIF. Both
    ''' hold 235, so either view starts with the same value.
    ''' </summary>
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    ''' <summary>
    ''' 0 while the first GIF is loaded and 1 while the second is. Only menuItem5_Click changes it.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Folder of the executing assembly's first module. GIF paths are built by appending "/" and a
    ''' file name, so the images must sit beside the executable.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        animCtl = New AnimateCtl
        ' The bitmap must be set here because Form_demo_Load starts the animation without loading
        ' one.
        animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_bench_on_sb.gif")
        Me.Controls.Add(animCtl)

    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()

    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()

    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Restarts whichever GIF is loaded, using the first argument that belongs to it. With
        ' viewcounter = 1 it passes fw2.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 400, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 400, 30)
        End If

    End Sub

    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Toggles the view. From 0 it loads the second GIF, starts it with fw2 and sets the
        ' counter to 1. From 1 it reloads the first GIF with fw1 and resets the counter to 0.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_bench_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 400, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_bench_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 400, 30)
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
        Dim n As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps this instance and its state, so showing it again resumes where it left off.
        Me.Hide()

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 400, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 400, 30)
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' The picture boxes act as next and previous links, swapping each section's p1 and p2
        ' panels.
        start_position_p2.BringToFront()
    End Sub
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        start_position_p1.BringToFront()
    End Sub
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Panel_purpose_p2.BringToFront()
    End Sub
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Panel_purpose_p1.BringToFront()
    End Sub
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

End Class
