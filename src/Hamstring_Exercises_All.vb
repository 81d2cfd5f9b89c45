Partial Public Class Hamstring_Exercises_All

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
		If formTracker.frmLeg_Curls Is Nothing Then
			formTracker.frmLeg_Curls = New Leg_Curls
		End If
		formTracker.frmLeg_Curls.Show()
	End Sub

	Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
		If formTracker.frmStanding_Leg_Curls Is Nothing Then
			formTracker.frmStanding_Leg_Curls = New Standing_Leg_Curls
		End If
		formTracker.frmStanding_Leg_Curls.Show()
	End Sub

	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		If formTracker.frmDumbbell_Leg_Curls Is Nothing Then
			formTracker.frmDumbbell_Leg_Curls = New Dumbbell_Leg_Curls
		End If
		formTracker.frmDumbbell_Leg_Curls.Show()
	End Sub

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		If formTracker.frmStiff_Legged_Deadlifts Is Nothing Then
			formTracker.frmStiff_Legged_Deadlifts = New Stiff_Legged_Deadlifts
		End If
		formTracker.frmStiff_Legged_Deadlifts.Show()
	End Sub

	Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
		If formTracker.frmDumbbell_Stiff_Legged_Deadlifts Is Nothing Then
			formTracker.frmDumbbell_Stiff_Legged_Deadlifts = New Dumbbell_Stiff_Legged_Deadlifts
		End If
		formTracker.frmDumbbell_Stiff_Legged_Deadlifts.Show()
	End Sub

	''' <summary>
	''' Each worksheet icon sits on the row of its exercise button; keep the icon, its handler
	''' and its row paired when reordering.
	''' </summary>
	Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
		If formTracker.frmLeg_Curls_Sheet Is Nothing Then
			formTracker.frmLeg_Curls_Sheet = New Leg_Curls_Sheet
		End If
		formTracker.frmLeg_Curls_Sheet.Show()
	End Sub

	Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
		If formTracker.frmStanding_Leg_Curls_Sheet Is Nothing Then
			formTracker.frmStanding_Leg_Curls_Sheet = New Standing_Leg_Curls_Sheet
		End If
		formTracker.frmStanding_Leg_Curls_Sheet.Show()
	End Sub

	Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
		If formTracker.frmDumbbell_Leg_Curls_Sheet Is Nothing Then
			formTracker.frmDumbbell_Leg_Curls_Sheet = New Dumbbell_Leg_Curls_Sheet
		End If
		formTracker.frmDumbbell_Leg_Curls_Sheet.Show()
	End Sub

	Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
		If formTracker.frmStiff_Legged_Deadlifts_Sheet Is Nothing Then
			formTracker.frmStiff_Legged_Deadlifts_Sheet = New Stiff_Legged_Deadlifts_Sheet
		End If
		formTracker.frmStiff_Legged_Deadlifts_Sheet.Show()
	End Sub

	Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
		If formTracker.frmDumbbell_Stiff_Legged_Deadlifts_Sheet Is Nothing Then
			formTracker.frmDumbbell_Stiff_Legged_Deadlifts_Sheet = New Dumbbell_Stiff_Legged_Deadlifts_Sheet
		End If
		formTracker.frmDumbbell_Stiff_Legged_Deadlifts_Sheet.Show()
	End Sub

End Class
