' Serves as a chest-exercise menu form whose click handlers each open another form. For every
' target except the wizard, the form instance is kept in a variable that is created on the first
' click and reused afterwards. Later clicks therefore call Show on that same instance rather than
' opening duplicate windows. The wizard menu item works differently: it closes any wizard already
' open and replaces it with a new one, so each click starts the wizard afresh.
Partial Public Class chest_exercises
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The constructor does nothing beyond building the designer controls, which the Handles
    ''' clauses below are attached to.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' On the first click there is no wizard yet, so it is simply created and shown.
        If (frmWorkoutWizard Is Nothing) Then
            frmWorkoutWizard = New WorkoutWizard()
            frmWorkoutWizard.Show()
        Else
            ' Closing the previous wizard before the variable is overwritten keeps the old window
            ' from staying on screen with nothing referring to it. The new instance starts from
            ' its initial state rather than wherever the user left the old one.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard()
            frmWorkoutWizard.Show()
        End If
    End Sub

    ''' <summary>
    ''' This has no Handles clause, so it runs only if it is attached to an event through
    ''' AddHandler. Otherwise it follows the same create-once-then-Show pattern.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmshaping Is Nothing) Then
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmanatomy Is Nothing) Then
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmwts Is Nothing) Then
            frmwts = New wts
        End If
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (frmtraininglogs Is Nothing) Then
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (frmexDemos Is Nothing) Then
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmMuscleGain Is Nothing) Then
            frmMuscleGain = New musclegain()
        End If
        frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' The first click creates benchPress; later clicks show that same instance held in
    ''' frmbenchPress, so at most one such window comes from this button.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If (frmbenchPress Is Nothing) Then
            frmbenchPress = New benchPress()
        End If
        frmbenchPress.Show()
    End Sub

    Private Sub Button143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button143.Click
        If (frmdeclineBenchPress Is Nothing) Then
            frmdeclineBenchPress = New declineBenchPress()
        End If
        frmdeclineBenchPress.Show()
    End Sub

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click
        If (frmflyes Is Nothing) Then
            frmflyes = New flyes()
        End If
        frmflyes.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If (frmInclineBenchPress Is Nothing) Then
            frmInclineBenchPress = New InclineBenchPress()
        End If
        frmInclineBenchPress.Show()
    End Sub


    ''' <summary>
    ''' The picture boxes open the matching sheet forms with the same lazy create-then-Show pattern
    ''' used for the buttons.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If (frmBench_Press_Sheet Is Nothing) Then
            frmBench_Press_Sheet = New Bench_Press_Sheet()
        End If
        frmBench_Press_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If (frmIncline_Bench_Press_Sheet Is Nothing) Then
            frmIncline_Bench_Press_Sheet = New Incline_Bench_Press_Sheet()
        End If
        frmIncline_Bench_Press_Sheet.Show()
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        If (frmDumbbell_Flyes_Sheet Is Nothing) Then
            frmDumbbell_Flyes_Sheet = New Dumbbell_Flyes_Sheet()
        End If
        frmDumbbell_Flyes_Sheet.Show()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If (frmDecline_Bench_Press_Sheet Is Nothing) Then
            frmDecline_Bench_Press_Sheet = New Decline_Bench_Press_Sheet()
        End If
        frmDecline_Bench_Press_Sheet.Show()
    End Sub

    ''' <summary>
    ''' Opens the combined chest-exercises form, creating it only while frmchest_exercises_all is
    ''' still Nothing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If (frmchest_exercises_all Is Nothing) Then
            frmchest_exercises_all = New chest_exercises_all()
        End If
        frmchest_exercises_all.Show()
    End Sub

End Class
