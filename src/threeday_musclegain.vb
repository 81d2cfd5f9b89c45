''' <summary>
''' Holds the three-day muscle-gain page, which opens other forms from its menu items, buttons and a
''' routine combo box. Each form is reached through a field on formTracker: the field is filled on
''' first use and its instance is shown again on later clicks. The wizard and the routine forms are
''' the exception, since an existing instance is closed and replaced before showing. On load,
''' loadRoutines fills the combo box; each later selection runs gotoRoutine, which picks the form to
''' open from the selected text.
''' </summary>
Public Class threeday_musclegain

    ''' <summary>
    ''' Unlike most handlers here, a wizard that already exists is closed and replaced. The user
    ''' therefore always gets a new WorkoutWizard instance rather than the one opened before.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard

        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard()

        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Creates the form only when formTracker has none yet and keeps it there, so later calls show
    ''' that same instance instead of making another window.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping

        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy

        End If
        formTracker.frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts

        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs

        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos

        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain

        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' Fills the routine list before the user can pick from it; gotoRoutine depends on the item
    ''' texts added there.
    ''' </summary>
    Private Sub threeday_musclegain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadRoutines()
    End Sub

    ''' <summary>
    ''' The exercise buttons below share one pattern: the first click creates the form and stores it
    ''' in formTracker, and later clicks show that stored instance again.
    ''' </summary>
    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        If formTracker.frmchest_exercises Is Nothing Then
            formTracker.frmchest_exercises = New chest_exercises
        End If
        formTracker.frmchest_exercises.Show()
    End Sub

    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        If formTracker.frmShoulder_exercises Is Nothing Then
            formTracker.frmShoulder_exercises = New shoulder_exercises
        End If
        formTracker.frmShoulder_exercises.Show()
    End Sub

    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        If formTracker.frmcalf_exercises Is Nothing Then
            formTracker.frmcalf_exercises = New calf_exercises

        End If
        formTracker.frmcalf_exercises.Show()
    End Sub

    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        If formTracker.frmquad_exercises Is Nothing Then
            formTracker.frmquad_exercises = New quad_exercises

        End If
        formTracker.frmquad_exercises.Show()
    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        If formTracker.frmHamstring_Exercises Is Nothing Then
            formTracker.frmHamstring_Exercises = New Hamstring_Exercises

        End If
        formTracker.frmHamstring_Exercises.Show()
    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        If formTracker.frmab_exercises Is Nothing Then
            formTracker.frmab_exercises = New ab_exercises

        End If
        formTracker.frmab_exercises.Show()
    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        If formTracker.frmBack_exercises Is Nothing Then
            formTracker.frmBack_exercises = New Back_exercises
        End If
        formTracker.frmBack_exercises.Show()
    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        If formTracker.frmBicep_Exercises Is Nothing Then
            formTracker.frmBicep_Exercises = New Bicep_Exercises
        End If
        formTracker.frmBicep_Exercises.Show()
    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        If formTracker.frmTricep_Exercises Is Nothing Then
            formTracker.frmTricep_Exercises = New Tricep_Exercises
        End If
        formTracker.frmTricep_Exercises.Show()
    End Sub

    ''' <summary>
    ''' Only appends items and never clears the list, so it relies on being run once, from Load,
    ''' against an empty combo box.
    ''' </summary>
    Sub loadRoutines()
        'Set up the combo box with items
        cmbRoutines.Items.Add("--Change Routine--")
        cmbRoutines.Items.Add("German Volume Training")
        cmbRoutines.Items.Add("Supersets")
        ' Setting the index raises SelectedIndexChanged, so gotoRoutine runs once during load. It
        ' sees "--Change Routine--", none of its tests match, and nothing opens.
        cmbRoutines.SelectedIndex = 0

    End Sub

    Private Sub cmbRoutines_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRoutines.SelectedIndexChanged
        gotoRoutine()

    End Sub

    ''' <summary>
    ''' Chooses a routine form by comparing the combo box's current text with fixed names. An item
    ''' renamed in loadRoutines must also be renamed here, or selecting it will open nothing.
    ''' </summary>
    Sub gotoRoutine()

        If cmbRoutines.Text = "Drop Sets" Then

        End If
        ' An existing GermanVolumeTraining form is closed and a new one built, so each selection
        ' shows a freshly constructed form rather than the earlier instance.
        If cmbRoutines.Text = "German Volume Training" Then
            If formTracker.frmGermanVolumeTraining Is Nothing Then
                formTracker.frmGermanVolumeTraining = New GermanVolumeTraining
            Else
                formTracker.frmGermanVolumeTraining.Close()
                formTracker.frmGermanVolumeTraining = New GermanVolumeTraining
            End If
            formTracker.frmGermanVolumeTraining.Show()

        End If
        If cmbRoutines.Text = "Rest-Pause" Then

        End If
        ' Follows the same close-and-replace rule as the German Volume Training branch, so every
        ' selection of Supersets shows a new form.
        If cmbRoutines.Text = "Supersets" Then
            If formTracker.frmSupersets Is Nothing Then
                formTracker.frmSupersets = New Supersets

            Else
                formTracker.frmSupersets.Close()
                formTracker.frmSupersets = New Supersets

            End If
            formTracker.frmSupersets.Show()

        End If
    End Sub

    ''' <summary>
    ''' The overview form is reused like the exercise forms: it is created only when formTracker
    ''' holds none, then shown.
    ''' </summary>
    Private Sub routineOverviewBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles routineOverviewBtn.Click
        If formTracker.frmroutine_overview Is Nothing Then
            formTracker.frmroutine_overview = New routine_overview
        End If
        formTracker.frmroutine_overview.Show()
    End Sub

End Class
