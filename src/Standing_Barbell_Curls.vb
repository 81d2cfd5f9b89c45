''' <summary>
''' A form that plays an animated exercise GIF in an AnimateCtl and shows text panels about the
''' exercise. The constructor loads the first GIF, and the Load event starts it at (5, 15). Menu
''' items stop, slow, restart or swap the animation. The field viewcounter records which of the two
''' GIFs is loaded. Other menu items and picture boxes bring one of several stacked panels to the
''' front.
''' </summary>
Public Class Standing_Barbell_Curls
    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    ''' <summary>
    ''' Set to 0 while the first GIF is loaded and 1 after menuItem5 swaps in the second; menuItem1
    ''' and menuItem5 read it to choose fw1 or fw2.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0
    'If the Dir isn't the curr Dir then use it as the base directory
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()

        ' animCtl must be created and given a bitmap here, because Form_demo_Load starts it as
        ' soon as the form loads.
        animCtl = New AnimateCtl()
        animCtl.Bitmap = New Bitmap(strAppDir & "/barbell_curls_on_new_sb.gif")
        Controls.Add(animCtl)

    End Sub

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click

        animCtl.StopAnimation()

    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

        ' Replays whichever GIF is currently loaded, using the width that matches that view.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)

            animCtl.StartAnimation(fw1, 300, 30)

        Else
            animCtl.Location = New Point(5, 15)

            animCtl.StartAnimation(fw2, 300, 30)

        End If

    End Sub
    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click

        ' Toggles between the GIFs: from 0 it loads the second GIF and sets 1; otherwise it loads
        ' the first and resets to 0. Two clicks return to the original GIF with viewcounter at 0.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/barbell_curls_on2_new_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1

        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/barbell_curls_on_new_sb.gif")
            animCtl.Location = New Point(5, 15)

            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0

        End If

    End Sub
    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click

        ' The panels overlap, so bringing one to the front is what displays that page.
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
        ' Hide keeps the form instance and its animation state, so showing it again does not
        ' rebuild it.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        animCtl.Location = New Point(5, 15)

        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(5, 15)

        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    ''' <summary>
    ''' PictureBox5 and PictureBox6 page between the two performance panels, as PictureBox3 and
    ''' PictureBox4 do for the start position panels.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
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
End Class
