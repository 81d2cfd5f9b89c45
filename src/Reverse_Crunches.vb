' Shows an animated exercise image in an AnimateCtl and lets menu items start, stop or slow it,
' switch between two views, and bring information panels to the front. The constructor loads the
' first GIF from the application's directory, and the Load handler starts it at the first view's
' position. viewcounter records which view is showing, so the start and toggle handlers place the
' animation consistently.
Option Strict Off
Option Explicit On
Imports System.Reflection
Imports System.IO
Public Class Reverse_Crunches

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
        animCtl = New AnimateCtl
        ' strAppDir is already set here, because VB runs field initializers right after MyBase.New
        ' and before the rest of the constructor body.
        animCtl.Bitmap = New Bitmap(strAppDir + "/reverse_crunches_on_sb.gif")
        Me.Controls.Add(animCtl)

    End Sub

    Private animCtl As AnimateCtl

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        'stop_animation
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub
    Dim delay2 As Integer = 300
    ''' <summary>
    ''' fw1 goes with the first image at x=58 and fw2 with the second image at x=5, and every
    ''' StartAnimation call pairs them this way.
    ''' </summary>
    Dim fw1 As Integer = 125
    Dim fw2 As Integer = 235
    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        'start_animation
        If viewcounter = 0 Then
            ' Restarts the view that is showing without reloading its bitmap.
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw1, 400, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 400, 30)
        End If
    End Sub
    ''' <summary>
    ''' Holds only 0 for the first image or 1 for the second, and only menuItem5_Click changes it.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' From 0 this loads the second GIF at x=5 with fw2 and sets 1; from 1 it reloads the first
        ' GIF at x=58 with fw1 and resets to 0.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir + "/reverse_crunches_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 400, 30)
            viewcounter += 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/reverse_crunches_on_sb.gif")
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw1, 400, 30)
            viewcounter = 0
        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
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

    Private Sub MenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim a As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hiding rather than closing keeps the form undisposed, so it can be shown again.
        Me.Hide()
    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(58, 15)
        animCtl.StartAnimation(fw1, 400, 30)
    End Sub
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' The directory of the executing assembly's first module is the base for every GIF path.
    ''' </summary>
    Dim strAppDir As String = Path.GetDirectoryName( _
            [Assembly].GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(58, 15)
        animCtl.StartAnimation(fw1, 400, 30)

    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

End Class
