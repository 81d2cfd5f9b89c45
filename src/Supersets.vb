' Windows Form that works as a navigation hub, where menu items, buttons and a routine combo box
' each open another form. Every target form is held in a shared field of formTracker, so the whole
' program sees the same instance. Most handlers create that instance only when the field is
' Nothing and then call Show. The wizard and the two routine forms are instead closed and replaced
' on each request. Load fills the combo, and each change of selection runs gotoRoutine, which
' picks a form by the combo's displayed text.
Option Strict Off
Option Explicit On
Public Class Supersets

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one never reuses the wizard. An existing instance is closed
    ''' and a new one is stored, so every click starts the wizard from its initial state.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If (formTracker.frmWorkoutWizard Is Nothing) Then
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub


    ''' <summary>
    ''' Reuse pattern: the form is created once, kept in formTracker, and each later call only shows
    ''' that same object again.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmshaping Is Nothing) Then
            formTracker.frmshaping = New shaping()
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (formTracker.frmanatomy Is Nothing) Then
            formTracker.frmanatomy = New anatomy()
        End If
        formTracker.frmanatomy.Show()

    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmwts Is Nothing) Then
            formTracker.frmwts = New wts()
        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmtraininglogs Is Nothing) Then
            formTracker.frmtraininglogs = New traininglogs()
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmexDemos Is Nothing) Then
            formTracker.frmexDemos = New exDemos()
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmMuscleGain Is Nothing) Then
            formTracker.frmMuscleGain = New musclegain()
        End If
        formTracker.frmMuscleGain.Show()
    End Sub


    ''' <summary>
    ''' Filling the combo at load also sets its selection. That raises SelectedIndexChanged once
    ''' with the placeholder text, which gotoRoutine ignores, so no routine form opens at startup.
    ''' </summary>
    Private Sub Supersets_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadRoutines()
    End Sub

    ''' <summary>
    ''' Each numbered button opens one body-part exercise form. The form is created on the first
    ''' click and shown again on later clicks, so its state carries over between clicks.
    ''' </summary>
    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        If (formTracker.frmsupersets_chest_exercises Is Nothing) Then
            formTracker.frmsupersets_chest_exercises = New supersets_chest_exercises()
        End If
        formTracker.frmsupersets_chest_exercises.Show()
    End Sub

    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        If (formTracker.frmsupersets_shoulder_exercises Is Nothing) Then
            formTracker.frmsupersets_shoulder_exercises = New supersets_shoulder_exercises()
        End If
        formTracker.frmsupersets_shoulder_exercises.Show()
    End Sub

    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        If (formTracker.frmsupersets_calf_exercises Is Nothing) Then
            formTracker.frmsupersets_calf_exercises = New supersets_calf_exercises()
        End If
        formTracker.frmsupersets_calf_exercises.Show()
    End Sub

    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        If (formTracker.frmsupersets_quad_exercises Is Nothing) Then
            formTracker.frmsupersets_quad_exercises = New supersets_quad_exercises()
        End If
        formTracker.frmsupersets_quad_exercises.Show()
    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        If (formTracker.frmsupersets_Hamstring_Exercises Is Nothing) Then
            formTracker.frmsupersets_Hamstring_Exercises = New supersets_Hamstring_Exercises()
        End If
        formTracker.frmsupersets_Hamstring_Exercises.Show()
    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        If (formTracker.frmsupersets_ab_exercises Is Nothing) Then
            formTracker.frmsupersets_ab_exercises = New supersets_ab_exercises()
        End If
        formTracker.frmsupersets_ab_exercises.Show()
    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        If (formTracker.frmsupersets_Back_exercises Is Nothing) Then
            formTracker.frmsupersets_Back_exercises = New supersets_Back_exercises()
        End If
        formTracker.frmsupersets_Back_exercises.Show()
    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        If (formTracker.frmsupersets_Bicep_Exercises Is Nothing) Then
            formTracker.frmsupersets_Bicep_Exercises = New supersets_Bicep_Exercises()
        End If
        formTracker.frmsupersets_Bicep_Exercises.Show()
    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        If (formTracker.frmsupersets_Tricep_Exercises Is Nothing) Then
            formTracker.frmsupersets_Tricep_Exercises = New supersets_Tricep_Exercises()
        End If
        formTracker.frmsupersets_Tricep_Exercises.Show()
    End Sub

    ''' <summary>
    ''' Items are appended, not replaced, so each call adds three more entries to whatever the list
    ''' already holds.
    ''' </summary>
    Public Sub loadRoutines()
        cmbRoutines.Items.Add("--Change Routine--")
        cmbRoutines.Items.Add("Basic Routine")
        cmbRoutines.Items.Add("German Volume Training")
        ' Moving the selection from none to index 0 fires SelectedIndexChanged, with "--Change
        ' Routine--" as the text gotoRoutine sees.
        cmbRoutines.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The event fires only when the index actually changes. Choosing the entry that is already
    ''' selected therefore does not reopen its routine.
    ''' </summary>
    Private Sub cmbRoutines_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRoutines.SelectedIndexChanged
        gotoRoutine()
    End Sub

    ''' <summary>
    ''' The routine is chosen by exact, case-sensitive comparison of cmbRoutines.Text with the item
    ''' strings added in loadRoutines. Those strings must stay in step with each other, or the
    ''' selection matches no branch and nothing opens.
    ''' </summary>
    Public Sub gotoRoutine()
        ' Example: selecting "Basic Routine" while a threeday_musclegain form is open closes that
        ' form, stores a fresh one and shows it. The routine therefore always opens in its initial
        ' state.
        If cmbRoutines.Text = "Basic Routine" Then

            If (formTracker.frmthreeday_musclegain Is Nothing) Then
                formTracker.frmthreeday_musclegain = New threeday_musclegain()
            Else
                formTracker.frmthreeday_musclegain.Close()
                formTracker.frmthreeday_musclegain = New threeday_musclegain()
            End If
            formTracker.frmthreeday_musclegain.Show()
        End If
        If cmbRoutines.Text = "Drop Sets" Then
        End If
        ' Same close-and-replace handling as the basic routine, applied to the German Volume
        ' Training form.
        If cmbRoutines.Text = "German Volume Training" Then
            If (formTracker.frmGermanVolumeTraining Is Nothing) Then
                formTracker.frmGermanVolumeTraining = New GermanVolumeTraining()
            Else
                formTracker.frmGermanVolumeTraining.Close()
                formTracker.frmGermanVolumeTraining = New GermanVolumeTraining()
            End If
            formTracker.frmGermanVolumeTraining.Show()
        End If
        If cmbRoutines.Text = "Rest-Pause" Then
        End If
        If cmbRoutines.Text = "Supersets" Then
        End If
    End Sub

    ''' <summary>
    ''' The overview form is created once and kept. Later clicks show the stored instance again
    ''' rather than building a new one.
    ''' </summary>
    Private Sub routineOverviewBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles routineOverviewBtn.Click
        If (formTracker.frmroutine_overview Is Nothing) Then
            formTracker.frmroutine_overview = New routine_overview()
        End If

        formTracker.frmroutine_overview.Show()
    End Sub
End Class
