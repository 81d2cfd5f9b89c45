' Plays an animated GIF of the exercise in an AnimateCtl, and lets menu items and picture clicks
' bring one of several text panels to the front. The constructor builds the control and the Load
' handler places and starts it. The menu handlers later restart it. The viewcounter field records
' which of two GIFs is loaded. The replay handler reads it to pick the matching start arguments,
' so the toggle handler must keep it in step with the bitmap.
Imports System.IO
Imports System.Reflection

Public Class Stiff_Legged_Deadlifts
	Private animCtl As AnimateCtl
	Dim delay2 As Integer = 300
	Dim fw1 As Integer = 235
	Dim fw2 As Integer = 235
	Dim viewcounter As Integer = 0
	Dim formDisplayCounter As Integer = 0
	''' <summary>
	''' Field initializers run before the constructor body, so this folder is already set when the
	''' first GIF path is built; paths join it with a forward slash.
	''' </summary>
	Dim strAppDir As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

	Public Sub New()
		InitializeComponent()

		' Instantiate and initialize the animation control.
		animCtl = New AnimateCtl()
		animCtl.Bitmap = New Bitmap(strAppDir + "/deadlifts_on_sb.gif")
		Me.Controls.Add(animCtl)
	End Sub

	Private Sub menuItem3_Click(sender As Object, e As System.EventArgs) Handles menuItem3a.Click
		animCtl.StopAnimation()
	End Sub

	Private Sub menuItem4_Click(sender As Object, e As System.EventArgs) Handles menuItem4a.Click
		animCtl.slowAnimation()
	End Sub

	Private Sub menuItem1_Click(sender As Object, e As System.EventArgs) Handles menuItem1a.Click
		' Zero means the first GIF is loaded and gets fw1 with 300; any other value means the
		' second GIF and gets fw2 with 400.
		If viewcounter = 0 Then
			animCtl.Location = New Point(5, 15)
			animCtl.StartAnimation((fw1), 300, 30)
		Else
			animCtl.Location = New Point(5, 15)
			animCtl.StartAnimation((fw2), 400, 30)
		End If

	End Sub

	Public Sub menuItem5_Click(sender As Object, e As System.EventArgs) Handles menuItem5a.Click
		' Flips between the two GIFs; since the else branch resets it to zero, viewcounter only
		' ever holds 0 or 1.
		If viewcounter = 0 Then
			animCtl.Bitmap = New Bitmap(strAppDir + "/deadlifts_on2_sb.gif")
			animCtl.Location = New Point(5, 15)
			animCtl.StartAnimation((fw2), 400, 30)
			viewcounter = viewcounter + 1
		Else
			animCtl.Bitmap = New Bitmap(strAppDir + "/deadlifts_on_sb.gif")
			animCtl.Location = New Point(5, 15)
			animCtl.StartAnimation((fw1), 300, 30)
			viewcounter = 0
		End If
	End Sub

	Private Sub menuItem10_Click(sender As Object, e As System.EventArgs) Handles menuItem10a.Click
		Panel_purpose_p1.BringToFront()
	End Sub

	Private Sub menuItem7_Click(sender As Object, e As System.EventArgs) Handles menuItem7a.Click
		equipmnent_variations.BringToFront()
	End Sub

	Private Sub menuItem8_Click(sender As Object, e As System.EventArgs) Handles menuItem8a.Click
		start_position_p1.BringToFront()
	End Sub

	Private Sub menuItem9_Click(sender As Object, e As System.EventArgs) Handles menuItem9a.Click
		performance_p1.BringToFront()
	End Sub

	Private Sub MenuItem11_Click(sender As Object, e As System.EventArgs)
		Dim i As Integer = 1

	End Sub

	''' <summary>
	''' Hiding keeps the form instance alive, so its loaded GIF and viewcounter persist if it is
	''' shown again.
	''' </summary>
	Private Sub PictureBox1_Clicked(sender As Object, e As System.EventArgs) Handles PictureBox1.Click
		Me.Hide()
	End Sub

	Private Sub Button1_Click_1(sender As Object, e As System.EventArgs)
		animCtl.Location = New Point(5, 15)
		animCtl.StartAnimation((fw1), 300, 30)
	End Sub

	Private Sub Form_demo_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
		animCtl.Location = New Point(5, 15)
		animCtl.StartAnimation((fw1), 300, 30)
	End Sub


	''' <summary>
	''' Picture clicks page between the p1 and p2 panels of a section by raising one above the
	''' other.
	''' </summary>
	Private Sub PictureBox5_Clicked(sender As Object, e As System.EventArgs) Handles PictureBox5.Click
		performance_p2.BringToFront()
	End Sub

	Private Sub PictureBox6_Clicked(sender As Object, e As System.EventArgs) Handles PictureBox6.Click
		performance_p1.BringToFront()
	End Sub

	Private Sub PictureBox3_Clicked(sender As Object, e As System.EventArgs) Handles PictureBox3.Click
		start_position_p2.BringToFront()
	End Sub

	Private Sub PictureBox4_Clicked(sender As Object, e As System.EventArgs) Handles PictureBox4.Click
		start_position_p1.BringToFront()
	End Sub

	Private Sub PictureBox2_Clicked(sender As Object, e As System.EventArgs)
		Panel_purpose_p1.BringToFront()
	End Sub
End Class
