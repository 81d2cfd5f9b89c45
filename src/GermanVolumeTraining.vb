' Acts as a hub form that opens other forms from menu items, buttons and a routine combo box. Each
' handler keeps one instance of its target form in a variable, creating it when that variable is
' Nothing and then calling Show. The workout wizard and the routine forms differ: any existing
' instance is closed and replaced by a new one on every request. On load the combo box is filled
' and set to a placeholder entry, and each later selection change passes through gotoRoutine,
' which opens the form whose entry text is selected.
Partial Public Class GermanVolumeTraining

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Closing the previous wizard before replacing it means each click starts from a fresh wizard
    ''' rather than resuming the old one, and only one wizard opened from here stays open at a time.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' The form is created only on first use; later calls reuse that same instance, and Show
    ''' displays it again.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then
            frmshaping = New shaping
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

    ''' <summary>
    ''' Filling the combo box here also sets its index, which raises SelectedIndexChanged before the
    ''' user has chosen anything.
    ''' </summary>
    Private Sub GermanVolumeTraining_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadRoutines()
    End Sub

    ''' <summary>
    ''' Each muscle-group button follows the create-once pattern, so repeated clicks show the same
    ''' exercise form instead of opening extra copies.
    ''' </summary>
    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        If frmgmv_chest_exercises Is Nothing Then
            frmgmv_chest_exercises = New gmv_chest_exercises
        End If
        frmgmv_chest_exercises.Show()
    End Sub

    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        If frmgmv_Shoulder_exercises Is Nothing Then
            frmgmv_Shoulder_exercises = New gmv_Shoulder_exercises
        End If
        frmgmv_Shoulder_exercises.Show()
    End Sub

    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        If frmgmv_calf_exercises Is Nothing Then
            frmgmv_calf_exercises = New gmv_calf_exercises
        End If
        frmgmv_calf_exercises.Show()
    End Sub

    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        If frmgmv_quad_exercises Is Nothing Then
            frmgmv_quad_exercises = New gmv_quad_exercises
        End If
        frmgmv_quad_exercises.Show()
    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        If frmgmv_Hamstring_Exercises Is Nothing Then
            frmgmv_Hamstring_Exercises = New gmv_Hamstring_Exercises
        End If
        frmgmv_Hamstring_Exercises.Show()
    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        If frmgmv_ab_exercises Is Nothing Then
            frmgmv_ab_exercises = New gmv_ab_exercises
        End If
        frmgmv_ab_exercises.Show()
    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        If frmgmv_Back_exercises Is Nothing Then
            frmgmv_Back_exercises = New gmv_Back_exercises
        End If
        frmgmv_Back_exercises.Show()
    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        If frmgmv_Bicep_Exercises Is Nothing Then
            frmgmv_Bicep_Exercises = New gmv_Bicep_Exercises
        End If
        frmgmv_Bicep_Exercises.Show()
    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        If frmgmv_Tricep_Exercises Is Nothing Then
            frmgmv_Tricep_Exercises = New gmv_Tricep_Exercises
        End If
        frmgmv_Tricep_Exercises.Show()
    End Sub

    ''' <summary>
    ''' Items is never cleared here, so a second call would append the three entries again.
    ''' Selecting index 0 leaves the placeholder showing, and because gotoRoutine matches no branch
    ''' for it, nothing opens at startup.
    ''' </summary>
    Public Sub loadRoutines()
        cmbRoutines.Items.Add("--Change Routine--")
        cmbRoutines.Items.Add("Basic Routine")
        cmbRoutines.Items.Add("Supersets")

        cmbRoutines.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Runs both for user selections and for the index assignment made in loadRoutines.
    ''' </summary>
    Private Sub cmbRoutines_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRoutines.SelectedIndexChanged
        gotoRoutine()
    End Sub

    ''' <summary>
    ''' Compares the combo box's displayed text with fixed strings, so these strings must match the
    ''' entries added in loadRoutines exactly for a routine to open.
    ''' </summary>
    Public Sub gotoRoutine()
        ' For example, choosing "Basic Routine", then "Supersets", then "Basic Routine" again
        ' closes the first three-day form and shows a newly created one.
        If cmbRoutines.Text = "Basic Routine" Then
            If frmthreeday_musclegain Is Nothing Then
                frmthreeday_musclegain = New threeday_musclegain
            Else
                frmthreeday_musclegain.Close()
                frmthreeday_musclegain = New threeday_musclegain
            End If
            frmthreeday_musclegain.Show()
        End If

        If cmbRoutines.Text = "Drop Sets" Then

        End If

        If cmbRoutines.Text = "German Volume Training" Then

        End If

        If cmbRoutines.Text = "Rest-Pause" Then

        End If

        ' Uses the same close-and-replace step as the basic routine, so reselecting "Supersets"
        ' always shows a fresh form.
        If cmbRoutines.Text = "Supersets" Then
            If frmSupersets Is Nothing Then
                frmSupersets = New Supersets
            Else
                frmSupersets.Close()
                frmSupersets = New Supersets
            End If
            frmSupersets.Show()
        End If
    End Sub

    ''' <summary>
    ''' Reuses a single overview instance across clicks rather than replacing it like the routine
    ''' forms.
    ''' </summary>
    Private Sub routineOverviewBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles routineOverviewBtn.Click
        If frmroutine_overview Is Nothing Then
            frmroutine_overview = New routine_overview
        End If
        frmroutine_overview.Show()
    End Sub
End Class
