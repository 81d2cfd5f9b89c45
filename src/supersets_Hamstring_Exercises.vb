''' <summary>
''' Serves as a navigation hub for hamstring superset exercises, where each click handler opens
''' another form through shared fields on formTracker. Most handlers follow one pattern: create the
''' target form only when its formTracker field is Nothing, then call Show, so repeated clicks bring
''' back the same instance instead of stacking copies. The workout wizard is the exception: it is
''' closed and rebuilt on every click. Because the instances live on formTracker, other forms that
''' use the same fields share them.
''' </summary>
Public Class supersets_Hamstring_Exercises


    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' Closing the existing wizard before replacing the reference keeps the old window from
            ' staying open without a field pointing to it, and every click starts a fresh wizard.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If

        formTracker.frmWorkoutWizard.Show()

    End Sub
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Lazy creation: the first click builds the form, and later clicks only call Show on the
        ' stored instance. MenuItem5, 10, 6, 8 and 3 repeat this pattern.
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
    ''' Buttons open the exercise forms, while the picture boxes below open the matching sheet
    ''' forms.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If formTracker.frmLeg_Curls Is Nothing Then
            formTracker.frmLeg_Curls = New Leg_Curls
        End If
        formTracker.frmLeg_Curls.Show()

    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmStiff_Legged_Deadlifts Is Nothing Then
            formTracker.frmStiff_Legged_Deadlifts = New Stiff_Legged_Deadlifts
        End If
        formTracker.frmStiff_Legged_Deadlifts.Show()

    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmStiff_Legged_Deadlifts_Sheet Is Nothing Then
            formTracker.frmStiff_Legged_Deadlifts_Sheet = New Stiff_Legged_Deadlifts_Sheet

        End If
        formTracker.frmStiff_Legged_Deadlifts_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If formTracker.frmLeg_Curls_Sheet Is Nothing Then
            ' Visual Basic identifiers are case-insensitive, so frmleg_Curls_Sheet is the same
            ' field tested as frmLeg_Curls_Sheet just above.
            formTracker.frmleg_Curls_Sheet = New Leg_Curls_Sheet


        End If
        formTracker.frmleg_Curls_Sheet.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmHamstrings_Exercises_All Is Nothing Then
            ' frmhamstrings_Exercises_All refers to the same field as frmHamstrings_Exercises_All,
            ' because case is ignored.
            formTracker.frmhamstrings_Exercises_All = New Hamstring_Exercises_All
        End If
        formTracker.frmHamstrings_Exercises_All.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If formTracker.frmhelp_supersets Is Nothing Then
            formTracker.frmhelp_supersets = New help_supersets
        End If
        formTracker.frmhelp_supersets.Show()
    End Sub
End Class
