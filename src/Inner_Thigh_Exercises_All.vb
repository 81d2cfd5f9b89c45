''' <summary>
''' Opens other forms from this form's menu items, button and picture, keeping each opened form in a
''' variable that outlives the click. Each handler checks its variable for Nothing, creates the form
''' only then, and calls Show, so later clicks reuse that same instance. The workout wizard handler
''' instead closes any existing instance and always shows a fresh one.
''' </summary>
Public Class Inner_Thigh_Exercises_All

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard()
        Else
            ' Closing the old wizard before replacing it keeps just one open, and the new instance
            ' starts fresh instead of keeping what the old one held.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard()

        End If
        frmWorkoutWizard.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then
            frmshaping = New shaping()
        End If
        frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy()
        End If
        frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then
            frmwts = New wts()
        End If
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs()
        End If
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos()
        End If
        frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain()
        End If
        frmMuscleGain.Show()
    End Sub

    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If frmCable_Adductors Is Nothing Then
            frmCable_Adductors = New Cable_Adductors()

        End If
        ' When the form already exists, Show brings back that same instance, so its contents carry
        ' over between clicks.
        frmCable_Adductors.Show()
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' The picture opens the sheet form, which is separate from the form Button138 opens and
        ' has its own stored instance.
        If frmCable_Adductors_Sheet Is Nothing Then
            frmCable_Adductors_Sheet = New Cable_Adductors_Sheet()

        End If
        frmCable_Adductors_Sheet.Show()
    End Sub
End Class
