''' <summary>
''' A Windows Forms screen for the lower body that opens other forms from menu items and buttons,
''' and switches between two panels through two picture boxes. Most handlers follow one pattern:
''' create the target form only if its shared variable is Nothing, then call Show, so later clicks
''' show that same instance again. The workout wizard handler differs, because it closes any
''' existing wizard and puts a new one in its place on every click. Beyond those shared form
''' variables, the handlers keep no state of their own.
''' </summary>
Public Class lower_body
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' A form shown with Show is disposed when it is closed. The old wizard is therefore closed
        ' and replaced rather than shown again, so each click starts a wizard with fresh state.
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub


    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The shaping form is built on the first call only. Later calls reuse that instance, so
        ' anything the user entered on it is still there.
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

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()

    End Sub

    Private Sub PictureBox41_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox41.Click

        ' The two picture boxes work as a toggle. This one raises lowerbodyB_panel above the other
        ' panel, and PictureBox42 raises lowerbody_panel back.
        lowerbodyB_panel.BringToFront()
    End Sub

    Private Sub PictureBox42_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox42.Click
        lowerbody_panel.BringToFront()
    End Sub

    Private Sub Button124_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button124.Click
        ' The exercise buttons for quad, hamstring, thigh and calf use the same
        ' create-once-then-show pattern, each with its own shared variable.
        If frmshaping_quad_exercises Is Nothing Then
            frmshaping_quad_exercises = New shaping_quad_exercises
        End If
        frmshaping_quad_exercises.Show()
    End Sub


    Private Sub Button119_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button119.Click
        If frmshapingHamstring_Exercises Is Nothing Then
            frmshapingHamstring_Exercises = New shapingHamstring_Exercises
        End If
        frmshapingHamstring_Exercises.Show()

    End Sub

    Private Sub Button112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button112.Click
        If frmshaping_thigh_exercises Is Nothing Then
            frmshaping_thigh_exercises = New shaping_thigh_exercises
        End If
        frmshaping_thigh_exercises.Show()

    End Sub

    Private Sub Button116_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button116.Click
        If frmshaping_calf_exercises Is Nothing Then
            frmshaping_calf_exercises = New shaping_calf_exercises
        End If
        frmshaping_calf_exercises.Show()

    End Sub

    Private Sub routineOverviewBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles routineOverviewBtn.Click
        ' The routine overview uses the same pattern, so repeated clicks reuse one form instead of
        ' opening duplicates.
        If frmroutine_overview Is Nothing Then
            frmroutine_overview = New routine_overview
        End If
        frmroutine_overview.Show()
    End Sub
End Class
