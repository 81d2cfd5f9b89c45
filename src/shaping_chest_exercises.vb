' Acts as a chest-shaping navigation form whose menu items, buttons and pictures each open another
' form of the program. Every handler keeps a single shared instance of its target form in a field
' of formTracker: it creates the form only when that field is Nothing and then calls Show on it,
' so other forms reading the same field see the same window. The workout wizard handler is the one
' exception and replaces its instance on every click. No state is held on this class itself.
Partial Public Class shaping_chest_exercises

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one always builds a fresh WorkoutWizard, so each click
    ''' starts the wizard from its initial state rather than resuming an earlier one.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        If formTracker.frmWorkoutWizard Is Nothing Then

            formTracker.frmWorkoutWizard = New WorkoutWizard

        Else

            ' The previous wizard is closed before its reference is overwritten, so at most one
            ' wizard opened by this handler stays on screen.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard

        End If

        ' Shows whichever instance the branch above left in the shared field, which is the newly
        ' created one in both branches.
        formTracker.frmWorkoutWizard.Show()

    End Sub

    ''' <summary>
    ''' Follows the pattern used by the rest of this class: create the target form once, keep it in
    ''' formTracker, then show the stored instance.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then

            formTracker.frmshaping = New shaping

        End If

        ' A second call finds the field already set and shows the same form again instead of
        ' opening a duplicate.
        formTracker.frmshaping.Show()

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmanatomy Is Nothing Then

            formTracker.frmanatomy = New anatomy

        End If

        formTracker.frmanatomy.Show()

    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmwts Is Nothing Then

            formTracker.frmwts = New wts

        End If

        formTracker.frmwts.Show()

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmtraininglogs Is Nothing Then

            formTracker.frmtraininglogs = New traininglogs

        End If

        formTracker.frmtraininglogs.Show()


    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmexDemos Is Nothing Then

            formTracker.frmexDemos = New exDemos

        End If

        formTracker.frmexDemos.Show()


    End Sub


    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmMuscleGain Is Nothing Then

            formTracker.frmMuscleGain = New musclegain

        End If

        formTracker.frmMuscleGain.Show()

    End Sub

    ''' <summary>
    ''' The buttons open exercise forms and the picture boxes below open the matching sheet forms,
    ''' each tracked in its own formTracker field.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click

        If formTracker.frmbenchPress Is Nothing Then

            formTracker.frmbenchPress = New benchPress

        End If

        formTracker.frmbenchPress.Show()

    End Sub

    Private Sub Button143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button143.Click

        If formTracker.frmdeclineBenchPress Is Nothing Then

            formTracker.frmdeclineBenchPress = New declineBenchPress

        End If

        formTracker.frmdeclineBenchPress.Show()

    End Sub


    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click

        If formTracker.frmflyes Is Nothing Then

            formTracker.frmflyes = New flyes

        End If

        formTracker.frmflyes.Show()

    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmInclineBenchPress Is Nothing Then

            formTracker.frmInclineBenchPress = New InclineBenchPress

        End If

        formTracker.frmInclineBenchPress.Show()


    End Sub

    ''' <summary>
    ''' Bench press sheet form, kept separate from the bench press form that Button138 opens, so
    ''' both can be open together.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        If formTracker.frmBench_Press_Sheet Is Nothing Then

            formTracker.frmBench_Press_Sheet = New Bench_Press_Sheet

        End If
        formTracker.frmBench_Press_Sheet.Show()

    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click


        If formTracker.frmIncline_Bench_Press_Sheet Is Nothing Then

            formTracker.frmIncline_Bench_Press_Sheet = New Incline_Bench_Press_Sheet

        End If
        formTracker.frmIncline_Bench_Press_Sheet.Show()

    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click



        If formTracker.frmDumbbell_Flyes_Sheet Is Nothing Then


            formTracker.frmDumbbell_Flyes_Sheet = New Dumbbell_Flyes_Sheet

        End If
        formTracker.frmDumbbell_Flyes_Sheet.Show()

    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click

        If formTracker.frmDecline_Bench_Press_Sheet Is Nothing Then

            formTracker.frmDecline_Bench_Press_Sheet = New Decline_Bench_Press_Sheet

        End If

        formTracker.frmDecline_Bench_Press_Sheet.Show()

    End Sub


    ''' <summary>
    ''' Opens the form named for all chest exercises, using the same create-once-then-show rule.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If formTracker.frmchest_exercises_all Is Nothing Then

            formTracker.frmchest_exercises_all = New chest_exercises_all

        End If

        ' Because the field is only tested for Nothing, the instance stored on the first click is
        ' the one shown on every later click.
        formTracker.frmchest_exercises_all.Show()

    End Sub

End Class
