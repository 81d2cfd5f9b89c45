''' <summary>
''' A window whose menu items and buttons open other forms of the program. Each handler keeps its
''' form in a shared variable declared outside this class. It builds the form only while that
''' variable is Nothing and then shows it, so repeated clicks reuse one instance instead of stacking
''' copies. The workout wizard handler is the exception: it closes any existing wizard and always
''' shows a newly built one.
''' </summary>
Public Class sthreeday
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Closing the old wizard before replacing the reference keeps a single wizard on screen.
    ''' Without the Close, the previous window would stay open and could no longer be reached
    ''' through the shared variable. The new instance starts from its constructor's state each time.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' This handler shows the same form from its first creation onward, so whatever the user left
    ''' on that form is still there when it reappears.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then
            frmshaping = New shaping
        End If
        frmshaping.Show()

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()
    End Sub

    ''' <summary>
    ''' The shared variables are filled here but never cleared in this class. A later click
    ''' therefore calls Show on whatever object the variable still holds.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then
            frmwts = New wts
        End If
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub
    ''' <summary>
    ''' The form class is spelled musclegain while the variable uses MuscleGain. VB names are
    ''' case-insensitive, so the spellings can differ.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' The exercise buttons below all follow the same create-once-then-show pattern. Each button
    ''' owns exactly one body-area form, and no button shares another's variable.
    ''' </summary>
    Private Sub Button76_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button76.Click
        If frmshaping_chest_exercises Is Nothing Then
            frmshaping_chest_exercises = New shaping_chest_exercises
        End If
        frmshaping_chest_exercises.Show()

    End Sub

    Private Sub Button75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button75.Click
        If frmshaping_shoulder_exercises Is Nothing Then
            frmshaping_shoulder_exercises = New shaping_shoulder_exercises
        End If
        frmshaping_shoulder_exercises.Show()

    End Sub

    Private Sub Button74_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button74.Click
        If frmshaping_calf_exercises Is Nothing Then
            frmshaping_calf_exercises = New shaping_calf_exercises
        End If
        frmshaping_calf_exercises.Show()
    End Sub

    Private Sub Button71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button71.Click
        If frmshaping_quad_exercises Is Nothing Then
            frmshaping_quad_exercises = New shaping_quad_exercises
        End If
        frmshaping_quad_exercises.Show()
    End Sub

    ''' <summary>
    ''' The variable name has no underscore between shaping and Hamstring, unlike its neighbours,
    ''' and it must match the outside declaration exactly as written.
    ''' </summary>
    Private Sub Button70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button70.Click
        If frmshapingHamstring_Exercises Is Nothing Then
            frmshapingHamstring_Exercises = New shapingHamstring_Exercises
        End If
        frmshapingHamstring_Exercises.Show()

    End Sub

    Private Sub Button69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button69.Click
        If frmshaping_ab_exercises Is Nothing Then
            frmshaping_ab_exercises = New shaping_ab_exercises
        End If
        frmshaping_ab_exercises.Show()
    End Sub

    Private Sub Button64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button64.Click
        If frmshaping_Back_exercises Is Nothing Then
            frmshaping_Back_exercises = New shaping_Back_exercises
        End If
        frmshaping_Back_exercises.Show()
    End Sub

    Private Sub Button61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button61.Click
        If frmshaping_Bicep_Exercises Is Nothing Then
            frmshaping_Bicep_Exercises = New shaping_Bicep_Exercises
        End If
        frmshaping_Bicep_Exercises.Show()
    End Sub

    Private Sub Button57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button57.Click
        If frmshaping_Tricep_Exercises Is Nothing Then
            frmshaping_Tricep_Exercises = New shaping_Tricep_Exercises
        End If
        frmshaping_Tricep_Exercises.Show()

    End Sub

    ''' <summary>
    ''' This handler follows the same create-once-then-show pattern for the thigh form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmshaping_thigh_exercises Is Nothing Then
            frmshaping_thigh_exercises = New shaping_thigh_exercises
        End If
        frmshaping_thigh_exercises.Show()

    End Sub

    ''' <summary>
    ''' The empty parentheses after routine_overview call the same parameterless constructor that
    ''' the other handlers invoke without them.
    ''' </summary>
    Private Sub routineOverviewBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles routineOverviewBtn.Click
        If frmroutine_overview Is Nothing Then
            frmroutine_overview = New routine_overview()
        End If
        frmroutine_overview.Show()
    End Sub
End Class
