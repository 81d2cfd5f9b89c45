' Shows an exercise animation from GIF files in the executable's folder, with menu items and
' picture boxes that bring overlapping text panels to the front. The field viewcounter picks one
' of two views. View 0 uses wrist_curls_on_sb.gif at (58,15) with fw1. View 1 uses
' wrist_curls_on2_sb.gif at (5,15) with fw2. Load starts view 0, menuItem5 switches views, and
' menuItem1 restarts whichever view is current.
Imports System.IO

Partial Public Class Wrist_Curls
    Inherits System.Windows.Forms.Form


    Private animCtl As AnimateCtl
    Private delay2 As Int32 = 300
    Private fw1 As Int32 = 125
    Private fw2 As Int32 = 235
    ''' <summary>
    ''' Holds 0 for the first view and 1 for the second; only menuItem5_Click changes it.
    ''' </summary>
    Private viewcounter As Int32 = 0
    Private formDisplayCounter As Int32 = 0
    ''' <summary>
    ''' Built from the path of the executing assembly's first module, so the GIFs must sit next to
    ''' that module.
    ''' </summary>
    Dim strAppDir As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        animCtl = New AnimateCtl()
        ' Loads the view 0 image, which matches the fw1 start in Form_demo_Load and viewcounter's
        ' initial 0.
        animCtl.Bitmap = New Bitmap(strAppDir + "/wrist_curls_on_sb.gif")

        ' The control must be on the form before Load positions it and starts it.
        Me.Controls.Add(animCtl)
    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click

        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click

        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Restarts without reloading, so location and fw value must match the bitmap
        ' menuItem5_Click last set.
        If (viewcounter = 0) Then
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub

    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Toggles views, for example from 0: loads the second GIF, uses fw2 (235) at x 5, sets
        ' viewcounter to 1; the next click restores the first GIF, fw1 (125), x 58 and 0.
        If (viewcounter = 0) Then
            animCtl.Bitmap = New Bitmap(strAppDir + "/wrist_curls_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1

        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/wrist_curls_on_sb.gif")
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0

        End If

    End Sub


    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' The panels overlap, so bringing one to the front is what shows it.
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
        Dim x As Int32 = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hides instead of closing, so the form instance and its view state stay available.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(58, 15)


        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(58, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' PictureBox5 and PictureBox6 switch between the two performance pages.
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' PictureBox3 and PictureBox7 switch between the two start position pages.
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click

        start_position_p1.BringToFront()

    End Sub
End Class
