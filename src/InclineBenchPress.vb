' Demonstrates a lift with an AnimateCtl that plays one of two GIF frame strips loaded from the
' program's folder, and turns text pages by raising panels. The constructor loads the first strip,
' and Load positions and starts it, so StartAnimation always runs after a Bitmap exists.
' menuItem5a swaps strips and viewcounter together, menuItem1a replays the loaded strip, and
' menuItem3a and menuItem4a pause or slow it.
Imports System.IO

Partial Public Class InclineBenchPress
    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    ''' <summary>
    ''' Frame width in pixels; StartAnimation divides the strip's width by it, so a 940-pixel strip
    ''' gives 4 frames.
    ''' </summary>
    Dim fw1 As Int32 = 235
    Dim fw2 As Int32 = 235
    ''' <summary>
    ''' Stays 0 or 1 and records which GIF is loaded: 0 is incline_bench_on_sb.gif with fw1, 1 is
    ''' incline_bench_on2_sb.gif with fw2.
    ''' </summary>
    Dim viewcounter As Int32 = 0
    Dim formDisplayCounter As Int32 = 0
    ''' <summary>
    ''' Folder of the running module; GIF names are appended after a slash.
    ''' </summary>
    Dim strAppDir As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        animCtl = New AnimateCtl()
        ' StartAnimation reads the bitmap's width, so it must be set before Load runs.
        animCtl.Bitmap = New Bitmap(strAppDir & "/incline_bench_on_sb.gif")
        Me.Controls.Add(animCtl)
    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        ' Stops on the current frame; PLAY restarts from frame 0 rather than resuming.
        Me.animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        ' Adds 100 ms per tap until the next StartAnimation resets the interval to 300.
        Me.animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            ' A 4-frame strip at 300 ms for 30 loops runs 120 ticks, about 36 seconds.
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If

    End Sub

    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        If viewcounter = 0 Then
            ' viewcounter flips alongside the bitmap so it keeps naming the loaded strip.
            Me.animCtl.Bitmap = New Bitmap(strAppDir & "/incline_bench_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter += 1
        Else
            Me.animCtl.Bitmap = New Bitmap(strAppDir & "/incline_bench_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub
    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' Pages are switched only by raising the chosen panel in z-order.
        Me.Panel_purpose_p1.BringToFront()
    End Sub
    Private Sub menuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem7a.Click
        Me.equipmnent_variations.BringToFront()
    End Sub
    Private Sub menuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
        Me.start_position_p1.BringToFront()
    End Sub
    Private Sub menuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
        Me.performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hiding keeps the instance, and its timer keeps ticking until the loops run out.
        Me.Hide()
    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Me.performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Me.start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Me.start_position_p3.BringToFront()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' PictureBox3 and PictureBox2 both raise start_position_p2.
        Me.start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Me.start_position_p1.BringToFront()
    End Sub
End Class
