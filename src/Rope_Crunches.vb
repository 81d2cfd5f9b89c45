' Shows one exercise's looping animation on a form. The constructor loads the first GIF into an
' AnimateCtl, and the Load handler starts it playing. Menu items stop it, slow it, replay it, or
' swap it for the second GIF, and viewcounter records which GIF is loaded so the matching frame
' width is used. The remaining handlers switch between text panels by bringing one to the front.
Imports System.Data.SqlClient
Partial Public Class Rope_Crunches

    ''''animation declarations
    Private animCtl As AnimateCtl
    Private delay2 As Integer = 300
    ''' <summary>
    ''' fw1 is passed with the first GIF and fw2 with the second GIF as the first argument of
    ''' StartAnimation; both are currently 235.
    ''' </summary>
    Private fw1 As Integer = 235
    Private fw2 As Integer = 235
    ''' <summary>
    ''' Holds 0 while the first GIF is loaded and 1 after menuItem5 swaps in the second.
    ''' </summary>
    Private viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Folder of the running assembly's first module; the GIF file names are joined onto it, so the
    ''' images must sit beside the executable.
    ''' </summary>
    Private strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()
        InitializeComponent()


        '''animation initialization'
        animCtl = New AnimateCtl
        ' The Bitmap constructor throws if the file is missing, so a missing GIF makes the form
        ' fail to construct.
        animCtl.Bitmap = New Bitmap(strAppDir & "/ropecrunches_on_sb.gif")
        ' The control must be created and added here, before Load fires, because Form_demo_Load
        ' positions and starts it.
        Me.Controls.Add(animCtl)
        '''' end animation initilization

    End Sub

    ''''function for menu controls'''
    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        'you get to play the button onclick event
        If (viewcounter = 0) Then
            animCtl.Location = New Point(5, 15)
            ' Replays whichever GIF is loaded, choosing fw1 or fw2 from viewcounter so the width
            ' matches the current image.
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub

    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        If (viewcounter = 0) Then
            ' Toggles images. When the counter is 0, this branch loads the second GIF with fw2 and
            ' sets the counter to 1; otherwise the first GIF returns with fw1 and the counter
            ' resets to 0.
            animCtl.Bitmap = New Bitmap(strAppDir & "/ropecrunches_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/ropecrunches_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub
    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        Panel_purpose_p1.BringToFront()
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

        Dim ex As Integer = 1

    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' The form is hidden rather than closed, so the instance and its animation control stay
        ' alive for reuse.
        Me.Hide()

    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '''animation initialization'
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)


    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' PictureBox3 and PictureBox7 page between the two start-position panels, and PictureBox5
        ' and PictureBox6 do the same for performance.
        Me.start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Me.start_position_p1.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Panel_purpose_p1.BringToFront()
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Me.performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.performance_p1.BringToFront()
    End Sub

End Class
