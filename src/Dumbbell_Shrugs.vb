' Plays an animated exercise GIF through an AnimateCtl and switches between overlapping
' instruction panels. The constructor builds the control with its first GIF, and the Load handler
' starts it. Menu items start, stop or slow the animation. menuItem5 swaps between two GIF files
' and records which is loaded in viewcounter, which menuItem1 then reads to choose fw1 or fw2.
' Picture boxes page between the paired start-position and performance panels, and one of them
' hides the form.
Option Explicit On 
Partial Public Class Dumbbell_Shrugs
    Inherits System.Windows.Forms.Form
    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 100
    Dim fw2 As Integer = 100
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Strips the file name from the first module's full path, so the GIFs are found beside the
    ''' executable and not in the working directory.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName( _
          System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The control needs its bitmap before the Load handler starts it. The Bitmap constructor
        ' throws if the GIF file is missing, so construction of the form then fails.
        animCtl = New AnimateCtl
        animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/dumbbell_shrugs_on_sb.gif")
        Me.Controls.Add(animCtl)
    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' viewcounter is 0 while the first GIF is loaded and 1 after menuItem5 has swapped in the
        ' second, so restarting passes the fw value paired with the current image.
        If viewcounter = 0 Then

            animCtl.Location = New Point(70, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(70, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub

    Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        'alternates clockwise and counter cockwise methods of animating gif
        If viewcounter = 0 Then
            ' Each click replaces the bitmap, resets the fixed position and restarts the
            ' animation, then flips viewcounter between 0 and 1.
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/dumbbell_shrugs_on2_sb.gif")
            animCtl.Location = New Point(70, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/dumbbell_shrugs_on_sb.gif")
            animCtl.Location = New Point(70, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If

    End Sub

    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' The panels overlap, so BringToFront shows one by raising it to the top of the z-order.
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
        Dim viewcounter As Integer = 1
    End Sub
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hiding keeps this form instance and its animation state instead of disposing them.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(70, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(70, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' PictureBox5 and PictureBox6 page forward and back between the two performance panels.
        ' PictureBox3 and PictureBox4 do the same for the start-position panels.
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        start_position_p1.BringToFront()
    End Sub
End Class
