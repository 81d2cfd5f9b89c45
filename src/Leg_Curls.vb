' A Windows Forms screen that plays an animated exercise demonstration and pages between
' information panels. The constructor creates one animation control, loads the first image from
' the application's folder and adds it to the form, and Load starts it playing. Menu items stop,
' slow, replay or swap the animation, with viewcounter recording which of two images is loaded.
' Picture boxes and other menu items bring one panel to the front of the panel stack.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Data.SqlServerCe


Public Class Leg_Curls

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        animCtl = New AnimateCtl
        ' This works because VB runs field initializers, including strAppDir, right after
        ' MyBase.New and before this line.
        animCtl.Bitmap = New Bitmap(strAppDir + "/leg_curls_on_sb.gif")
        Me.Controls.Add(animCtl)

    End Sub

    Private animCtl As AnimateCtl
    Private delay2 As Integer = 300
    Private fw1 As Integer = 235
    Private fw2 As Integer = 235
    ''' <summary>
    ''' Here 0 means the first image is loaded and played with fw1, and 1 means the second with fw2.
    ''' Only menuItem5_Click changes it.
    ''' </summary>
    Private viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0
    ''' <summary>
    ''' The directory of the executing assembly's first module. Image paths are built by appending a
    ''' "/" file name to it.
    ''' </summary>
    Private strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)
    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()

    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Replays whichever image is loaded, passing the fw value that viewcounter pairs with it.
        If viewcounter = 0 Then
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If

    End Sub

    ''' <summary>
    ''' Alternates on each click. At 0 it loads the second image, plays it with fw2 and sets
    ''' viewcounter to 1. At 1 it reloads the first image with fw1 and resets viewcounter to 0.
    ''' </summary>
    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir + "/leg_curls_on2_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/leg_curls_on_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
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
        Dim tmp As Integer = 1

    End Sub

    ''' <summary>
    ''' Hide keeps the form instance alive, so it can be shown again without being rebuilt.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New System.Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New System.Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    ''' <summary>
    ''' PictureBox5 and PictureBox6 page between the two performance panels.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

    ''' <summary>
    ''' PictureBox3 and PictureBox4 page between the two start-position panels.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        start_position_p1.BringToFront()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Panel_purpose_p1.BringToFront()

    End Sub

End Class
