' Navigation handlers for the second bicep exercises page, each opening another form held in a
' shared form variable. Most handlers follow one pattern: build the form only when its variable is
' Nothing, then call Show on the stored instance, so later clicks reuse that instance. The workout
' wizard handler differs because it always discards the current wizard and builds a new one. The
' page 1 handler also brings that form to the front.
Imports System.Data.SqlServerCe
Public Class bicep_exercises_all_p2
    Public Sub New()
        MyBase.New()

        '    This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one never reuses an existing wizard, so each click starts
    ''' from a freshly constructed WorkoutWizard.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard()
            frmWorkoutWizard.Show()
        Else
            ' The existing wizard is closed before the variable is overwritten, so the old window
            ' does not stay open beside the new one.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard()
            frmWorkoutWizard.Show()
        End If



    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This is the lazy pattern used by the handlers below: construct only on first use, and on
        ' later clicks show the instance already stored.
        If frmshaping Is Nothing Then
            frmshaping = New shaping()
            frmshaping.Show()

        Else
            frmshaping.Show()
        End If
    End Sub
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy()
            frmanatomy.Show()

        Else
            frmanatomy.Show()
        End If
    End Sub
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then
            frmwts = New wts()
            frmwts.Show()

        Else
            frmwts.Show()
        End If
    End Sub
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs()
            frmtraininglogs.Show()

        Else
            frmtraininglogs.Show()
        End If
    End Sub
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos()
            frmexDemos.Show()

        Else
            frmexDemos.Show()
        End If
    End Sub
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain()
            frmMuscleGain.Show()

        Else
            frmMuscleGain.Show()
        End If
    End Sub


    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        '   functionality: displays page 1 of the bicep exercises (bicep_exercises_all)

        If frmbicep_exercises_all Is Nothing Then
            frmbicep_exercises_all = New bicep_exercises_all()
            frmbicep_exercises_all.Show()
        Else
            frmbicep_exercises_all.Show()
        End If
        ' This runs after either branch, so page 1 comes in front even when its form already
        ' existed behind this page.
        frmbicep_exercises_all.BringToFront()
    End Sub
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        '   functionality: displays the journal worksheet (Dumbbell_Preacher_Curls_Sheet)

        If frmDumbbell_Preacher_Curls_Sheet Is Nothing Then
            ' Only this branch constructs the worksheet, so any values it holds carry over between
            ' clicks.
            frmDumbbell_Preacher_Curls_Sheet = New Dumbbell_Preacher_Curls_Sheet()
            frmDumbbell_Preacher_Curls_Sheet.Show()
        Else
            frmDumbbell_Preacher_Curls_Sheet.Show()
        End If
    End Sub

    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        '   functionality: displays the exercise demonstration (Dumbbell_Preacher_Curls)
        If frmDumbbell_Preacher_Curls Is Nothing Then
            ' The demonstration form is created once and shown again on later clicks rather than
            ' rebuilt.
            frmDumbbell_Preacher_Curls = New Dumbbell_Preacher_Curls()
            frmDumbbell_Preacher_Curls.Show()
        Else
            frmDumbbell_Preacher_Curls.Show()
        End If
    End Sub
End Class
