''' <summary>
''' Serves as a navigation screen for a four-day shaping routine. Menu items and buttons open other
''' forms, and two picture boxes switch which of two panels sits on top. Most handlers follow one
''' pattern: they create the target form only when its reference is Nothing, then call Show, so
''' later calls reuse the same instance instead of building a new one. The workout wizard handler is
''' the exception, because it replaces any existing wizard with a new one each time.
''' </summary>
Public Class sfourday
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        ' The handlers below use the panels, buttons and picture boxes, so they can only work once
        ' InitializeComponent has built those controls here.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' This handler does not reuse an existing wizard. It closes the old instance and assigns a
        ' newly constructed one, so each click shows a wizard in its initial state.
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' On the first call the form is constructed. On later calls the same instance is shown
        ' again with whatever state it kept. The menu handlers that follow use this same
        ' check-then-show pattern.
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

    Private Sub PictureBox32_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox32.Click

        ' BringToFront moves this panel to the top of its parent's z-order, so it covers
        ' panel_fourday_shaping where the two overlap. The PictureBox35 handler below reverses
        ' this.
        panel_fourday_shapingB.BringToFront()

    End Sub
    Private Sub PictureBox35_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox35.Click

        ' This reverses the PictureBox32 handler and puts panel_fourday_shaping back on top. The
        ' last picture box clicked decides which panel is visible.
        panel_fourday_shaping.BringToFront()

    End Sub

    Private Sub Button85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button85.Click
        ' Each exercise button keeps one instance per body area. The first click creates the form,
        ' and later clicks show that same object again.
        If frmshaping_chest_exercises Is Nothing Then
            frmshaping_chest_exercises = New shaping_chest_exercises
        End If
        frmshaping_chest_exercises.Show()
    End Sub

    Private Sub Button84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button84.Click
        If frmshaping_shoulder_exercises Is Nothing Then
            frmshaping_shoulder_exercises = New shaping_shoulder_exercises
        End If
        frmshaping_shoulder_exercises.Show()
    End Sub

    Private Sub Button92_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button92.Click

        ' Button92 and Button102 both use frmshaping_calf_exercises. Whichever of them is clicked
        ' first creates the form, and the other then shows that same instance.
        If frmshaping_calf_exercises Is Nothing Then
            frmshaping_calf_exercises = New shaping_calf_exercises
        End If
        frmshaping_calf_exercises.Show()
    End Sub

    Private Sub Button89_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button89.Click
        If frmshaping_quad_exercises Is Nothing Then
            frmshaping_quad_exercises = New shaping_quad_exercises
        End If
        frmshaping_quad_exercises.Show()
    End Sub

    Private Sub Button102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button102.Click
        If frmshaping_calf_exercises Is Nothing Then
            frmshaping_calf_exercises = New shaping_calf_exercises
        End If
        frmshaping_calf_exercises.Show()
    End Sub

    Private Sub Button82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button82.Click
        If frmshapingHamstring_Exercises Is Nothing Then
            frmshapingHamstring_Exercises = New shapingHamstring_Exercises
        End If
        frmshapingHamstring_Exercises.Show()
    End Sub

    Private Sub Button81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button81.Click
        ' Button81 and Button88 share frmshaping_ab_exercises. Either button can create it, and
        ' after that both show the same form.
        If frmshaping_ab_exercises Is Nothing Then
            frmshaping_ab_exercises = New shaping_ab_exercises
        End If
        frmshaping_ab_exercises.Show()
    End Sub

    Private Sub Button88_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button88.Click
        If frmshaping_ab_exercises Is Nothing Then
            frmshaping_ab_exercises = New shaping_ab_exercises
        End If
        frmshaping_ab_exercises.Show()
    End Sub

    Private Sub Button83_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button83.Click
        If frmshaping_Back_exercises Is Nothing Then
            frmshaping_Back_exercises = New shaping_Back_exercises
        End If
        frmshaping_Back_exercises.Show()
    End Sub
    Private Sub Button103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button103.Click
        If frmshaping_Bicep_Exercises Is Nothing Then
            frmshaping_Bicep_Exercises = New shaping_Bicep_Exercises
        End If
        frmshaping_Bicep_Exercises.Show()
    End Sub

    Private Sub Button94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button94.Click
        If frmshaping_Tricep_Exercises Is Nothing Then
            frmshaping_Tricep_Exercises = New shaping_Tricep_Exercises
        End If
        frmshaping_Tricep_Exercises.Show()
    End Sub

    Private Sub Button91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button91.Click

        ' The thigh form has its own reference, separate from the quad and hamstring forms, so
        ' opening it never reuses those instances.
        If frmshaping_thigh_exercises Is Nothing Then
            frmshaping_thigh_exercises = New shaping_thigh_exercises
        End If
        frmshaping_thigh_exercises.Show()

    End Sub

    Private Sub routineOverviewBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles routineOverviewBtn.Click
        ' The routine overview is opened with the same lazy pattern, so repeated clicks show one
        ' shared overview form rather than opening copies.
        If frmroutine_overview Is Nothing Then
            frmroutine_overview = New routine_overview
        End If
        frmroutine_overview.Show()
    End Sub
End Class
