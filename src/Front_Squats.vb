' Shows an animated GIF of an exercise, read from the program's own directory, next to several
' text panels. An AnimateCtl is created and given the first GIF in the constructor, then started
' when the form loads. Menu items stop, slow, restart or switch the animation between two GIFs,
' and viewcounter records which GIF is loaded. Other menu items and picture boxes choose the
' visible panel by bringing it to the front of the others.
Imports System.IO 'for file handeling

Public Class Front_Squats

    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Folder of the running assembly's first module; both GIFs are opened from here, so they must
    ''' sit beside the executable.
    ''' </summary>
    Dim strAppDir As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Public Sub New()
        InitializeComponent()
        ' The bitmap is set and the control added here, before the Load handler starts it; a
        ' missing GIF file throws when the form is constructed.
        animCtl = New AnimateCtl
        animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir + "/front_squats_on_sb.gif")
        Me.Controls.Add(animCtl)

    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()

    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()

    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

        ' Picks fw1 or fw2 to match the loaded GIF as recorded by viewcounter; both fields hold
        ' 235 here.
        If viewcounter = 0 Then
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)

        Else
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)

        End If


    End Sub

    ''' <summary>
    ''' Switches between the two GIFs, so viewcounter only ever holds 0 or 1. From 0 it loads the
    ''' second GIF, starts it with fw2 and sets 1; the next click loads the first GIF with fw1 and
    ''' resets to 0.
    ''' </summary>
    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click

        If viewcounter = 0 Then
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir + "/front_squats_on2_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir + "/front_squats_on_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0

        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' The panels share one area, so the one brought to front is the one shown.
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

        Dim x As Integer = 1


    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox1.Click
        ' Hides the form but does not close or dispose it.
        Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        animCtl.Location = New System.Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)


    End Sub


    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Starts the first GIF with fw1, the state that viewcounter = 0 stands for.
        animCtl.Location = New System.Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox5.Click
        ' Picture boxes step between pages: here page 2 of the performance panels, and PictureBox6
        ' goes back to page 1.
        performance_p2.BringToFront()

    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()

    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox7.Click
        start_position_p1.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox4.Click
        performance_p3.BringToFront()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox2.Click
        performance_p2.BringToFront()
    End Sub

End Class
