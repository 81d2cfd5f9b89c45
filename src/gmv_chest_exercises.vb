' Acts as a chest exercise menu screen that opens other forms when its menu items, buttons and
' picture boxes are tapped. Each handler works on a form variable held outside this class,
' creating the target form only when that variable is Nothing and then showing it, so repeated
' taps reuse one instance. The workout wizard handler instead closes any existing wizard and
' always shows a new one.
Partial Public Class gmv_chest_exercises

    Public Sub New()
        ' The base form is constructed first so the designer code called next builds its controls
        ' onto an initialized form.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        ' An existing wizard is closed and replaced, so each tap starts the wizard over instead of
        ' returning to where it was left.
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else : frmWorkoutWizard.Close() : frmWorkoutWizard = New WorkoutWizard
        End If

        ' Show opens the wizard without blocking, so this form stays open underneath.
        frmWorkoutWizard.Show()

    End Sub
    ' home tapped

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The first tap builds the form and later taps show the same instance kept in frmshaping,
        ' so its state carries over between visits.
        If frmshaping Is Nothing Then
            frmshaping = New shaping
        End If

        frmshaping.Show()

    End Sub
    ' shaping tapped

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy
        End If

        frmanatomy.Show()

    End Sub
    ' anatomy tapped

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmwts Is Nothing Then
            frmwts = New wts
        End If

        frmwts.Show()

    End Sub
    ' wts tapped

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs
        End If

        frmtraininglogs.Show()

    End Sub
    ' training journal tapped

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos
        End If

        frmexDemos.Show()

    End Sub
    ' exercise demonstrations tapped

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain
        End If

        frmMuscleGain.Show()

    End Sub
    ' muscle gain tapped

    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click

        ' Button138 opens the bench press form, while PictureBox2 below opens a separate bench
        ' press sheet form.
        If frmbenchPress Is Nothing Then
            frmbenchPress = New benchPress
        End If

        frmbenchPress.Show()

    End Sub
    ' bench press tapped

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click

        If frmflyes Is Nothing Then
            frmflyes = New flyes
        End If

        frmflyes.Show()

    End Sub
    ' flyes tapped

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        If frmBench_Press_Sheet Is Nothing Then
            frmBench_Press_Sheet = New Bench_Press_Sheet
        End If

        frmBench_Press_Sheet.Show()

    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click

        If frmDumbbell_Flyes_Sheet Is Nothing Then
            frmDumbbell_Flyes_Sheet = New Dumbbell_Flyes_Sheet
        End If

        frmDumbbell_Flyes_Sheet.Show()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The full list of chest exercises is created once and reused, like the single-exercise
        ' forms above.
        If frmchest_exercises_all Is Nothing Then
            frmchest_exercises_all = New chest_exercises_all
        End If

        frmchest_exercises_all.Show()

    End Sub
    ' show all chest exercises tapped

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If frmhelp_gmv Is Nothing Then
            frmhelp_gmv = New help_gmv
        End If

        frmhelp_gmv.Show()

    End Sub
    ' help tapped

End Class
