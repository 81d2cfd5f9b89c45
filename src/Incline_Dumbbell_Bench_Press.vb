' Plays an animated demonstration GIF in an AnimateCtl and lets the user switch between
' overlapping information panels. The constructor loads the first GIF from the program's folder
' and adds the control, and Load starts playback. Menu items stop, slow, restart or swap the GIF,
' and picture boxes page between the page-one and page-two panels of each section. viewcounter
' records which GIF is loaded, so that a restart passes the matching width, fw1 or fw2.
Imports System.Reflection

Public Class Incline_Dumbbell_Bench_Press

    Private animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0

    ''' <summary>
    ''' Taken from the path of the first module of the running assembly. The GIF paths append
    ''' "/name" to it, so the images must sit beside the executable. Field initializers run before
    ''' the constructor body, so the value is set by the time the first Bitmap is loaded.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName( _
            [Assembly].GetExecutingAssembly().GetModules()(0).FullyQualifiedName)


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        animCtl = New AnimateCtl()
        animCtl.Bitmap = New Bitmap(strAppDir & "/inline_dbench_on_sb.gif")
        Me.Controls.Add(animCtl)

    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()

    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()

    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

        ' A value of 0 means the first GIF is loaded, so fw1 is used; otherwise fw2 is used. Both
        ' are 235 at present, so the branches differ only if one of them is changed.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)

            animCtl.StartAnimation(fw1, 300, 30)

        Else
            animCtl.Location = New Point(5, 15)

            animCtl.StartAnimation(fw2, 300, 30)

        End If

    End Sub

    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Swaps between the two GIFs and keeps viewcounter in step with the one loaded. Starting
        ' from 0, the first click loads the second GIF and sets viewcounter to 1, and the next
        ' click reloads the first GIF and sets it back to 0.
        If viewcounter = 0 Then

            animCtl.Bitmap = New Bitmap(strAppDir & "/inline_dbench_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/inline_dbench_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0

        End If
    End Sub


    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' Each section's menu item brings that section's first page to the front, covering
        ' whichever panel was shown before.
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
        Dim dummy As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hiding keeps this form instance, so viewcounter and the loaded GIF are unchanged if the
        ' form is shown again.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)


    End Sub


    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Uses fw1 because the constructor loaded the first GIF and viewcounter starts at 0.
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub


    ''' <summary>
    ''' The picture boxes act as page buttons: one of each pair brings a section's second page
    ''' forward and the other returns to its first page.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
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
