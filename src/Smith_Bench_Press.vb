''' <summary>
''' A form that plays an animated GIF through an AnimateCtl and uses menu items and picture boxes to
''' switch which stacked panel is on top. The viewcounter field is the shared state. menuItem5 flips
''' it between two GIFs, and menuItem1 reads it to replay the current GIF with its matching first
''' argument. Load starts the first GIF, which the constructor must already have loaded.
''' </summary>
Public Class Smith_Bench_Press
	Private animCtl As AnimateCtl
	Private delay2 As Integer = 300
	Private fw1 As Integer = 235
	Private fw2 As Integer = 235
	Private viewcounter As Integer = 0
	Private formDisplayCounter As Integer = 0
	''' <summary>
	''' This is the folder of the running assembly's first module, and both GIF paths are built from
	''' it, so the files must sit beside the executable or the Bitmap constructor throws.
	''' </summary>
	Private strAppDir As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

		animCtl = New AnimateCtl()
		' Loading the bitmap here means the control has an image before Form_demo_Load starts the
		' animation; a missing file makes form creation fail.
		animCtl.Bitmap = New Bitmap(strAppDir & "/smith_bench_on_sb.gif")
		Me.Controls.Add(animCtl)
	End Sub

	Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
		animCtl.StopAnimation()
	End Sub
	Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
		animCtl.slowAnimation()
	End Sub
	Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

		' viewcounter is 0 while the first GIF is loaded and 1 after menuItem5 switched to the
		' second, so each branch pairs a GIF with its own first argument, fw1 or fw2.
		If viewcounter = 0 Then
			animCtl.Location = New Point(5, 15)
			animCtl.StartAnimation(fw1, 300, 30)
		Else
			animCtl.Location = New Point(5, 15)
			animCtl.StartAnimation(fw2, 300, 30)
		End If
	End Sub
	Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click

		' Each click toggles the GIF: 0 loads the second GIF and sets 1, otherwise the first GIF
		' is reloaded and the counter reset to 0, and the animation restarts after the bitmap is
		' replaced.
		If viewcounter = 0 Then

			animCtl.Bitmap = New Bitmap(strAppDir & "/smith_bench_on2_sb.gif")
			animCtl.Location = New Point(5, 15)
			animCtl.StartAnimation(fw2, 300, 30)
			viewcounter += 1
		Else
			animCtl.Bitmap = New Bitmap(strAppDir & "/smith_bench_on_sb.gif")
			animCtl.Location = New Point(5, 15)
			animCtl.StartAnimation(fw1, 300, 30)
			viewcounter = 0
		End If
	End Sub

	Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click

		' The panels overlap, and BringToFront shows one by moving it to the top of the z-order.
		Me.Panel_purpose_p1.BringToFront()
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

		Dim i As Integer = 1

	End Sub

	Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
		' Hide keeps the form instance and its animation state so it can be shown again.
		Me.Hide()
	End Sub
	Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
		animCtl.Location = New Point(5, 15)
		animCtl.StartAnimation(fw1, 300, 30)
	End Sub
	Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


		animCtl.Location = New Point(5, 15)
		animCtl.StartAnimation(fw1, 300, 30)

	End Sub

	''' <summary>
	''' PictureBox3 and PictureBox7 page between start position pages 2 and 1; PictureBox2/4 and
	''' PictureBox5/6 do the same for the purpose and performance panels.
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
