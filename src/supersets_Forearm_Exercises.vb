''' <summary>
''' A forearm-exercise menu form whose handlers each open another form of the program. Most handlers
''' follow one pattern: create the target form only when its shared variable (held outside this
''' class) is Nothing, then call Show, so repeated clicks reuse that one instance instead of
''' stacking copies. The workout wizard is the exception and is rebuilt on every click.
''' </summary>
Public Class supersets_Forearm_Exercises
	Inherits System.Windows.Forms.Form


	''' <summary>
	''' The designer-built controls, and the Handles bindings on them, exist only after
	''' InitializeComponent runs, so it must stay in the constructor after MyBase.New.
	''' </summary>
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub
	''' <summary>
	''' Unlike the other handlers, this one never reuses an open wizard, so each click starts the
	''' wizard from a fresh instance.
	''' </summary>
	Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
		If frmWorkoutWizard Is Nothing Then
			frmWorkoutWizard = New WorkoutWizard
			frmWorkoutWizard.Show()
		Else
			' Closing the old instance before replacing the reference keeps two wizards from being
			' open at once.
			frmWorkoutWizard.Close()
			frmWorkoutWizard = New WorkoutWizard
			frmWorkoutWizard.Show()
		End If
	End Sub
	Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		' Lazy creation: on the first click the variable is Nothing and a form is built, and later
		' clicks only call Show on that same form.
		If frmshaping Is Nothing Then
			frmshaping = New shaping()
		End If
		frmshaping.Show()
	End Sub
	Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		If frmanatomy Is Nothing Then
			frmanatomy = New anatomy
		End If
		frmanatomy.Show()
	End Sub
	Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		If frmwts Is Nothing Then
			frmwts = New wts
		End If
		frmwts.Show()
	End Sub
	Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		If frmtraininglogs Is Nothing Then
			frmtraininglogs = New traininglogs
		End If
		frmtraininglogs.Show()

	End Sub
	Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		If frmexDemos Is Nothing Then
			frmexDemos = New exDemos
		End If
		frmexDemos.Show()
	End Sub
	Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		If frmMuscleGain Is Nothing Then
			frmMuscleGain = New musclegain
		End If
		frmMuscleGain.Show()
	End Sub
	Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click

		' Buttons open an exercise's form using the same single-instance reuse.
		If frmHammer_Curls Is Nothing Then
			frmHammer_Curls = New Hammer_Curls
		End If
		frmHammer_Curls.Show()

	End Sub
	Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click

		If frmWrist_Curls Is Nothing Then
			frmWrist_Curls = New Wrist_Curls
		End If
		frmWrist_Curls.Show()

	End Sub
	Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
		' Clicking a picture opens the matching sheet form, again created once and then reused.
		If frmBarbell_Wrist_Curls_Sheet Is Nothing Then
			frmBarbell_Wrist_Curls_Sheet = New Barbell_Wrist_Curls_Sheet
		End If
		frmBarbell_Wrist_Curls_Sheet.Show()

	End Sub
	Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
		If frmHammer_Curls_Sheet Is Nothing Then
			frmHammer_Curls_Sheet = New Hammer_Curls_Sheet
		End If
		frmHammer_Curls_Sheet.Show()

	End Sub
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		If frmForearm_Exercises_All Is Nothing Then
			frmForearm_Exercises_All = New Forearm_Exercises_All
		End If
		frmForearm_Exercises_All.Show()

	End Sub
	Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
		' The help form is created on first use and reused afterward.
		If frmhelp_supersets Is Nothing Then
			frmhelp_supersets = New help_supersets
		End If
		frmhelp_supersets.Show()
	End Sub
End Class
