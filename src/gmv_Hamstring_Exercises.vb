' Acts as a launcher: its click handlers open other forms through fields shared on formTracker, so
' one instance of each target form is kept for the whole program. Most handlers create the form
' only when its field is Nothing, otherwise reuse the stored instance, and then call Show, so a
' repeat click brings back the same window instead of opening another. The workout-wizard menu
' handler differs: it closes any existing wizard and stores a new one, so the wizard always starts
' over. The handlers share no state except those formTracker fields.
Partial Public Class gmv_Hamstring_Exercises

	Public Sub New()
		' InitializeComponent must run after the base constructor so that the controls named in
		' the Handles clauses exist and are wired before the form is shown.
		MyBase.New()

        InitializeComponent()

	End Sub

#Region " MainMenu Items "
	Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

		If formTracker.frmWorkoutWizard Is Nothing Then
			formTracker.frmWorkoutWizard = New WorkoutWizard()
		Else
			' An existing wizard is closed rather than reused, so whatever it held is discarded
			' before the field is overwritten with a fresh instance.
			formTracker.frmWorkoutWizard.Close()
			formTracker.frmWorkoutWizard = New WorkoutWizard()
		End If
		formTracker.frmWorkoutWizard.Show()

	End Sub
	Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		' This is the create-once pattern: the first click stores a new form, and every later
		' click shows that same stored instance.
		If formTracker.frmshaping Is Nothing Then
			formTracker.frmshaping = New shaping()
		End If
		formTracker.frmshaping.Show()

	End Sub
	Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		If formTracker.frmanatomy Is Nothing Then
			formTracker.frmanatomy = New anatomy()
		End If
		formTracker.frmanatomy.Show()

	End Sub
	Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		If formTracker.frmwts Is Nothing Then
			formTracker.frmwts = New wts()
		End If
		formTracker.frmwts.Show()

	End Sub

	Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		If formTracker.frmtraininglogs Is Nothing Then
			formTracker.frmtraininglogs = New traininglogs()
		End If
		formTracker.frmtraininglogs.Show()

	End Sub
	Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		If formTracker.frmexDemos Is Nothing Then
			formTracker.frmexDemos = New exDemos()
		End If
		formTracker.frmexDemos.Show()

	End Sub

	Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		If formTracker.frmMuscleGain Is Nothing Then
			formTracker.frmMuscleGain = New musclegain()
		End If
		formTracker.frmMuscleGain.Show()

	End Sub
#End Region

#Region " Exercises "
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click

        ' Leg Curls 
        If formTracker.frmLeg_Curls Is Nothing Then
            formTracker.frmLeg_Curls = New Leg_Curls()
        End If
        formTracker.frmLeg_Curls.Show()

    End Sub
    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click

        ' Stiff-Legged Deadlifts
        If formTracker.frmStiff_Legged_Deadlifts Is Nothing Then
            formTracker.frmStiff_Legged_Deadlifts = New Stiff_Legged_Deadlifts()
        End If
        formTracker.frmStiff_Legged_Deadlifts.Show()

    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        ' The picture boxes open sheet forms that are tracked apart from the matching exercise
        ' forms, so an exercise and its sheet can be open at the same time.
        If formTracker.frmStiff_Legged_Deadlifts_Sheet Is Nothing Then
            formTracker.frmStiff_Legged_Deadlifts_Sheet = New Stiff_Legged_Deadlifts_Sheet()
        End If
        formTracker.frmStiff_Legged_Deadlifts_Sheet.Show()

    End Sub
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

        If formTracker.frmLeg_Curls_Sheet Is Nothing Then
            formTracker.frmLeg_Curls_Sheet = New Leg_Curls_Sheet()
        End If
        formTracker.frmLeg_Curls_Sheet.Show()

    End Sub

#End Region

#Region " buttons "
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If formTracker.frmHamstrings_Exercises_All Is Nothing Then
            formTracker.frmHamstrings_Exercises_All = New Hamstring_Exercises_All()
        End If
        formTracker.frmHamstrings_Exercises_All.Show()

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' The help form is tracked on formTracker too, so any other code that reads frmhelp_gmv
        ' gets the instance opened here.
        If formTracker.frmhelp_gmv Is Nothing Then
            formTracker.frmhelp_gmv = New help_gmv()
        End If
        formTracker.frmhelp_gmv.Show()

    End Sub
#End Region

End Class
