Partial Public Class Forearm_Exercises_All

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

	''' <summary>
	''' Home always builds a fresh WorkoutWizard: any open one is closed first, so only one is open
	''' and it starts from its initial state.
	''' </summary>
	Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
		If formTracker.frmWorkoutWizard Is Nothing Then
			formTracker.frmWorkoutWizard = New WorkoutWizard
		Else
			formTracker.frmWorkoutWizard.Close()
			formTracker.frmWorkoutWizard = New WorkoutWizard
		End If
		formTracker.frmWorkoutWizard.Show()
	End Sub

	''' <summary>
	''' Each demonstration and worksheet is created on the first tap and kept in formTracker, so
	''' later taps show that same form again.
	''' </summary>
	Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
		If formTracker.frmWrist_Curls Is Nothing Then
			formTracker.frmWrist_Curls = New Wrist_Curls
		End If
		formTracker.frmWrist_Curls.Show()
	End Sub

	Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
		If formTracker.frmDumbbell_Wrist_Curls Is Nothing Then
			formTracker.frmDumbbell_Wrist_Curls = New Dumbbell_Wrist_Curls
		End If
		formTracker.frmDumbbell_Wrist_Curls.Show()
	End Sub

	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		If formTracker.frmHammer_Curls Is Nothing Then
			formTracker.frmHammer_Curls = New Hammer_Curls
		End If
		formTracker.frmHammer_Curls.Show()
	End Sub

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		If formTracker.frmReverse_Preacher_Curls Is Nothing Then
			formTracker.frmReverse_Preacher_Curls = New Reverse_Preacher_Curls
		End If
		formTracker.frmReverse_Preacher_Curls.Show()
	End Sub

	''' <summary>
	''' Each worksheet icon sits on the row of its exercise button; keep the icon, its handler
	''' and its row paired when reordering.
	''' </summary>
	Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
		If formTracker.frmBarbell_Wrist_Curls_Sheet Is Nothing Then
			formTracker.frmBarbell_Wrist_Curls_Sheet = New Barbell_Wrist_Curls_Sheet
		End If
		formTracker.frmBarbell_Wrist_Curls_Sheet.Show()
	End Sub

	Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
		If formTracker.frmDumbbell_Wrist_Curls_Sheet Is Nothing Then
			formTracker.frmDumbbell_Wrist_Curls_Sheet = New Dumbbell_Wrist_Curls_Sheet
		End If
		formTracker.frmDumbbell_Wrist_Curls_Sheet.Show()
	End Sub

	Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
		If formTracker.frmHammer_Curls_Sheet Is Nothing Then
			formTracker.frmHammer_Curls_Sheet = New Hammer_Curls_Sheet
		End If
		formTracker.frmHammer_Curls_Sheet.Show()
	End Sub

	Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
		If formTracker.frmReverse_Preacher_Curls_Sheet Is Nothing Then
			formTracker.frmReverse_Preacher_Curls_Sheet = New Reverse_Preacher_Curls_Sheet
		End If
		formTracker.frmReverse_Preacher_Curls_Sheet.Show()
	End Sub

End Class
