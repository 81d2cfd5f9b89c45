' Acts as a navigation hub: each click handler opens another form and keeps one shared instance of
' it in a field of formTracker. Most handlers create that instance only when the field is Nothing
' and then call Show, so repeated clicks bring back the same form with its state intact. The
' MenuItem1 handler is the exception: it closes any existing wizard and stores a fresh one before
' showing it. Several handlers have no Handles clause, unlike the ones for MenuItem1, the picture
' boxes and Buttons 1, 138 and 140.
Partial Class Bicep_Exercises

    ''' <summary>
    ''' InitializeComponent has to run here because it creates the menu items, buttons and picture
    ''' boxes that the Handles clauses below attach to.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Unlike the other handlers, this one always ends with a brand-new wizard, so any progress
        ' in a previous wizard is discarded on each click.
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard

        Else
            ' The old wizard is closed before its field is overwritten, so it does not stay open
            ' beside the new one.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        End If
        formTracker.frmWorkoutWizard.Show()

    End Sub
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The form is created only on the first click. Later clicks show the instance stored in
        ' formTracker, which is shared with any other code that uses that field.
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

    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If formTracker.frmStanding_Barbell_Curls Is Nothing Then
            formTracker.frmStanding_Barbell_Curls = New Standing_Barbell_Curls

        End If
        formTracker.frmStanding_Barbell_Curls.Show()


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

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmSeated_Dumbbell_Curls Is Nothing Then
            formTracker.frmSeated_Dumbbell_Curls = New Seated_Dumbbell_Curls

        End If
        formTracker.frmSeated_Dumbbell_Curls.Show()

    End Sub

    ''' <summary>
    ''' Picture boxes open separate sheet forms, each tracked in its own formTracker field apart
    ''' from the exercise forms opened by the buttons.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmStanding_Barbell_Curls_Sheet Is Nothing Then
            formTracker.frmStanding_Barbell_Curls_Sheet = New Standing_Barbell_Curls_Sheet()

        End If
        formTracker.frmStanding_Barbell_Curls_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If formTracker.frmSeated_Dumbbell_Curls_Sheet Is Nothing Then
            formTracker.frmSeated_Dumbbell_Curls_Sheet = New Seated_Dumbbell_Curls_Sheet

        End If
        formTracker.frmSeated_Dumbbell_Curls_Sheet.Show()
    End Sub

    ''' <summary>
    ''' Uses the same create-once-then-show pattern for the form listing all bicep exercises.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmbicep_exercises_all Is Nothing Then
            formTracker.frmbicep_exercises_all = New bicep_exercises_all

        End If
        formTracker.frmbicep_exercises_all.Show()

    End Sub
End Class
