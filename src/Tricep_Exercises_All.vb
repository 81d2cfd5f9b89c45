' Serves as a menu screen for triceps exercises, and its handlers open other forms. Each open form
' is kept in a shared field on formTracker, so any code using the same field reaches the same
' instance. Most handlers create a form only when its field is Nothing and then show it, so a
' second click brings back the same window instead of a copy. The workout wizard handler differs:
' it closes any stored wizard and shows a fresh one.
Imports System.Data.SqlServerCe
Partial Public Class Tricep_Exercises_All

	''' <summary>
	''' InitializeComponent must run before the controls are used, because the Handles clauses below
	''' attach to the control fields it creates.
	''' </summary>
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

	''' <summary>
	''' Unlike the other handlers, this one throws away any stored wizard, so each click on this
	''' menu item starts a new wizard.
	''' </summary>
	Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

		' A field that is Nothing means no wizard has been made yet in this run.
		If formTracker.frmWorkoutWizard Is Nothing Then
			formTracker.frmWorkoutWizard = New WorkoutWizard
		Else
			' Close is called through the stored reference before the field is overwritten, so the
			' old wizard does not stay on screen with nothing pointing at it.
			formTracker.frmWorkoutWizard.Close()
			formTracker.frmWorkoutWizard = New WorkoutWizard
		End If
		formTracker.frmWorkoutWizard.Show()

	End Sub

	''' <summary>
	''' Follows the lazy pattern used through the rest of the file: the form is built once, stored
	''' in formTracker.frmshaping and shown again on later calls.
	''' </summary>
	Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		If formTracker.frmshaping Is Nothing Then
			formTracker.frmshaping = New shaping
		End If
		formTracker.frmshaping.Show()

	End Sub

	Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		If formTracker.frmanatomy Is Nothing Then
			formTracker.frmanatomy = New anatomy
		End If
		formTracker.frmanatomy.Show()

	End Sub

	Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		If formTracker.frmwts Is Nothing Then
			formTracker.frmwts = New wts
		End If
		formTracker.frmwts.Show()

	End Sub

	Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		If formTracker.frmtraininglogs Is Nothing Then
			formTracker.frmtraininglogs = New traininglogs
		End If
		formTracker.frmtraininglogs.Show()
	End Sub

	''' <summary>
	''' When a stored form already exists, Show redisplays that instance, so whatever the user left
	''' on it is still there.
	''' </summary>
	Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If formTracker.frmexDemos Is Nothing Then
			formTracker.frmexDemos = New exDemos
		End If
		formTracker.frmexDemos.Show()
	End Sub

	Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If formTracker.frmMuscleGain Is Nothing Then
			formTracker.frmMuscleGain = New musclegain
		End If
		formTracker.frmMuscleGain.Show()
	End Sub

	''' <summary>
	''' Reusing formTracker.frmCable_Pull_Downs means every path that opens this exercise shares one
	''' form instance.
	''' </summary>
	Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click

		If formTracker.frmCable_Pull_Downs Is Nothing Then
			formTracker.frmCable_Pull_Downs = New Cable_Pull_Downs
		End If
		formTracker.frmCable_Pull_Downs.Show()
	End Sub

	Private Sub Button143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If formTracker.frmChins Is Nothing Then
			formTracker.frmChins = New Chins
		End If
		formTracker.frmChins.Show()
	End Sub

	Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If formTracker.frmSeated_Cable_Rows Is Nothing Then
			formTracker.frmSeated_Cable_Rows = New Seated_Cable_Rows
		End If
		formTracker.frmSeated_Cable_Rows.Show()
	End Sub

	''' <summary>
	''' The button opens the exercise form, while PictureBox2 opens the separate
	''' Barbell_Extensions_Sheet form, each with its own formTracker field.
	''' </summary>
	Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
		If formTracker.frmBarbell_Extensions Is Nothing Then
			formTracker.frmBarbell_Extensions = New Barbell_Extensions
		End If
		formTracker.frmBarbell_Extensions.Show()
	End Sub

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If formTracker.frmStiff_Legged_Deadlifts Is Nothing Then
			formTracker.frmStiff_Legged_Deadlifts = New Stiff_Legged_Deadlifts
		End If
		formTracker.frmStiff_Legged_Deadlifts.Show()
	End Sub

	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		If formTracker.frmDumbbell_Extensions Is Nothing Then
			formTracker.frmDumbbell_Extensions = New Dumbbell_Extensions
		End If
		formTracker.frmDumbbell_Extensions.Show()
	End Sub

	Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If formTracker.frmDumbbell_Stiff_Legged_Deadlifts Is Nothing Then
			formTracker.frmDumbbell_Stiff_Legged_Deadlifts = New Dumbbell_Stiff_Legged_Deadlifts
		End If
		formTracker.frmDumbbell_Stiff_Legged_Deadlifts.Show()
	End Sub

	''' <summary>
	''' Each picture box opens the matching _Sheet form, which is stored apart from the exercise
	''' form opened by the related button.
	''' </summary>
	Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
		If formTracker.frmReverse_Grip_Pull_Downs_Sheet Is Nothing Then
			formTracker.frmReverse_Grip_Pull_Downs_Sheet = New Reverse_Grip_Pull_Downs_Sheet
		End If
		formTracker.frmReverse_Grip_Pull_Downs_Sheet.Show()
	End Sub

	Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
		If formTracker.frmBarbell_Extensions_Sheet Is Nothing Then
			formTracker.frmBarbell_Extensions_Sheet = New Barbell_Extensions_Sheet
		End If
		formTracker.frmBarbell_Extensions_Sheet.Show()
	End Sub

	Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
		If formTracker.frmDumbbell_Extensions_Sheet Is Nothing Then
			formTracker.frmDumbbell_Extensions_Sheet = New Dumbbell_Extensions_Sheet
		End If
		formTracker.frmDumbbell_Extensions_Sheet.Show()
	End Sub

	''' <summary>
	''' The _1 suffix is there because Button1_Click already exists above; the Handles clause binds
	''' Button1's Click to this method.
	''' </summary>
	Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		If formTracker.frmTricep_bench_dips Is Nothing Then
			formTracker.frmTricep_bench_dips = New Tricep_bench_dips
		End If
		formTracker.frmTricep_bench_dips.Show()
	End Sub


	Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
		If formTracker.frmTricep_bench_dips_Sheet Is Nothing Then
			formTracker.frmTricep_bench_dips_Sheet = New Tricep_bench_dips_Sheet
		End If
		formTracker.frmTricep_bench_dips_Sheet.Show()
	End Sub

	''' <summary>
	''' Button3's Click is bound here, not to Button3_Click above, and this handler opens the rope
	''' pulldowns form.
	''' </summary>
	Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
		If formTracker.frmRope_Pulldowns Is Nothing Then
			formTracker.frmRope_Pulldowns = New Rope_Pulldowns
		End If
		formTracker.frmRope_Pulldowns.Show()
	End Sub

	''' <summary>
	''' Despite the ParentClicked name, the Handles clause binds this method to PictureBox5's Click,
	''' like the other picture boxes.
	''' </summary>
	Private Sub PictureBox5_ParentClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
		If formTracker.frmRope_Pulldowns_Sheet Is Nothing Then
			formTracker.frmRope_Pulldowns_Sheet = New Rope_Pulldowns_Sheet
		End If
		formTracker.frmRope_Pulldowns_Sheet.Show()
	End Sub
	End Class
