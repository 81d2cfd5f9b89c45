Partial Public Class Smith_Incline_Bench_Press

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'create animation control
        animCtl = New AnimateCtl
        'initialize its bitmap
        animCtl.Bitmap = New Bitmap(strAppDir & "/smith_ibench_on_sb.gif")

        Me.Controls.Add(animCtl)

        'Add any initialization after the InitializeComponent() call

    End Sub
    'controls speed of image
    'smaller # is faster slower # is slower
    Dim delay2 As Integer = 300

    ''' <summary>
    ''' fw1 goes with the one-line GIF and fw2 with the two-line GIF as the first argument to
    ''' StartAnimation. Keep them in step if either image changes.
    ''' </summary>
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    ' this counter is used to determine if one or two frames are being alternated
    Dim viewcounter As Integer = 0
    'This tell wich form is being displayed, on the submenus to determine 
    'what should be shown changed in play_form
    Dim formDisplayCounter As Integer = 0
    Dim animCtl As AnimateCtl

    ''' <summary>
    ''' Image paths are built from the folder of the running module, so both GIFs must sit beside
    ''' the executable. This field initializer runs before the constructor body, which already uses
    ''' it.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        'stops animation
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        'slows spped
        animCtl.slowAnimation()
    End Sub

    ''' <summary>
    ''' PLAY restarts whichever view viewcounter says is loaded, so it must match the bitmap set
    ''' last.
    ''' </summary>
    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        'if the view is set to display just the one line view set bitmap to starts animation
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            'else set the bitmap to the other picture
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub

    ''' <summary>
    ''' Toggles viewcounter between 0 (one-line view) and 1 (two-line view). The bitmap is swapped
    ''' before StartAnimation so the restart plays the new frames.
    ''' </summary>
    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        'check to see which frames need to be showed
        'if the view count is set to 0 then the one line view
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/smith_ibench_on2_sb.gif")
            'starts animation and show two-line view
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            ' After this, PLAY and a second CHANGE VIEW both treat the two-line GIF as current.
            viewcounter += 1
            'else if the counter is set to 1 then show one-line view
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/smith_ibench_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' All note panels share one location and size. BringToFront decides which one shows.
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
        Dim variables As Integer = 1


    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)


        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    ''' <summary>
    ''' viewcounter starts at 0 and the constructor loads the one-line GIF, so the first run uses
    ''' fw1.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    ''' <summary>
    ''' The page icons flip between page 1 and page 2 of the same topic.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        start_position_p1.BringToFront()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Panel_purpose_p2.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Panel_purpose_p1.BringToFront()
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub
End Class
