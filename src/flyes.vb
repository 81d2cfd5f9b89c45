' Plays an animated GIF in an AnimateCtl and pages between pairs of panels on a form. The
' constructor loads the first GIF from the program's folder, and the Load handler starts it
' playing. Menu items stop, slow, restart or swap the animation. viewcounter tracks which of two
' GIFs is showing, so restarting uses the width field that goes with that image. The other menu
' items and the picture boxes bring one panel of a p1/p2 pair to the front.
Imports System
Imports System.IO
Imports System.Drawing
Imports System.Reflection


Public Class flyes

    Private delay2 As Integer = 300
    Private fw1 As Integer = 235
    Private fw2 As Integer = 235
    Private viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0
    ''' <summary>
    ''' The folder of the executing assembly's first module, so the GIFs are found beside the
    ''' program whatever the current directory is.
    ''' </summary>
    Private strAppDir As String = Path.GetDirectoryName _
                 ([Assembly].GetExecutingAssembly _
                 .GetModules()(0).FullyQualifiedName)
    Private animCtl As AnimateCtl


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


        ' This runs after InitializeComponent, so the designer's controls already exist when the
        ' animation control is added to Controls.
        animCtl = New AnimateCtl
        ' The Bitmap constructor throws if this file is missing, so the form cannot be built
        ' without it.
        animCtl.Bitmap = New Bitmap(strAppDir & "/flyes_on_sb.gif")
        Me.Controls.Add(Me.animCtl)
    End Sub


    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' viewcounter 0 means the first GIF is loaded, so it pairs with fw1, and 1 pairs with fw2.
        ' Both fields are 235.
        If viewcounter = 0 Then
            Me.animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 400, 30)
        Else
            Me.animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 400, 30)
        End If
    End Sub


    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' viewcounter toggles here and only takes the values 0 and 1. Starting at 0, three clicks
        ' go 0→1 (second GIF, fw2), 1→0 (first GIF, fw1), then 0→1 again.
        If viewcounter = 0 Then
            Me.animCtl.Bitmap = New Bitmap(strAppDir & "/flyes_on2_sb.gif")
            Me.animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 400, 30)
            viewcounter = viewcounter + 1
        Else
            Me.animCtl.Bitmap = New Bitmap(strAppDir & "/flyes_on_sb.gif")
            Me.animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 400, 30)
            viewcounter = 0
        End If
    End Sub


    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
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
        Dim x As Integer = 1

    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps the form instance and its state, so it can be shown again later.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 400, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The constructor loaded the first GIF and viewcounter starts at 0, so fw1 is the matching
        ' width.
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 400, 30)
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' PictureBox5 and PictureBox6 page between performance_p2 and performance_p1. The pairs
        ' below do the same for the start-position and purpose panels.
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        start_position_p1.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Panel_purpose_p2.BringToFront()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Panel_purpose_p1.BringToFront()
    End Sub
End Class
