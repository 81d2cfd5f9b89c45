' Drives a four-day muscle-gain page where menu items, buttons and picture boxes open other forms
' or swap which of two panels is in front. Each opened form is held in a field of formTracker, and
' handlers check that field first. Most reuse the stored instance, but the workout wizard and the
' two routine forms close the old instance and store a new one. On load the routine combo box is
' filled, and each later selection change routes through gotoRoutine, which picks a routine form
' by the selected text.
Partial Public Class fourday_musclegain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Unlike most handlers here, an existing wizard is closed and replaced rather than shown
    ''' again, so each click yields a freshly constructed WorkoutWizard.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub


    ''' <summary>
    ''' The first call creates the shaping form and stores it in formTracker; later calls show that
    ''' same stored instance, so it keeps its state between opens.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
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
    ''' BringToFront raises panel_fourday_musclegainB in the z-order so it covers the other panel;
    ''' PictureBox22 reverses this, giving a two-page toggle.
    ''' </summary>
    Private Sub PictureBox21_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox21.Click
        ' Change Pages
        panel_fourday_musclegainB.BringToFront()
    End Sub

    Private Sub PictureBox22_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox22.Click
        ' Change Pages
        panel_fourday_musclegain.BringToFront()
    End Sub

    ''' <summary>
    ''' Follows the reuse pattern: formTracker.frmchest_exercises is created once and shown again on
    ''' later clicks.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        If formTracker.frmchest_exercises Is Nothing Then
            formTracker.frmchest_exercises = New chest_exercises
        End If
        formTracker.frmchest_exercises.Show()
    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        If formTracker.frmShoulder_exercises Is Nothing Then
            formTracker.frmShoulder_exercises = New shoulder_exercises
        End If
        formTracker.frmShoulder_exercises.Show()
    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        If formTracker.frmcalf_exercises Is Nothing Then
            formTracker.frmcalf_exercises = New calf_exercises
        End If
        formTracker.frmcalf_exercises.Show()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If formTracker.frmquad_exercises Is Nothing Then
            formTracker.frmquad_exercises = New quad_exercises
        End If
        formTracker.frmquad_exercises.Show()
    End Sub

    ''' <summary>
    ''' Opens the same calf form as Button30, so both buttons share one
    ''' formTracker.frmcalf_exercises instance.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        If formTracker.frmcalf_exercises Is Nothing Then
            formTracker.frmcalf_exercises = New calf_exercises
        End If
        formTracker.frmcalf_exercises.Show()
    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        If formTracker.frmHamstring_Exercises Is Nothing Then
            formTracker.frmHamstring_Exercises = New Hamstring_Exercises
        End If
        formTracker.frmHamstring_Exercises.Show()
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        If formTracker.frmab_exercises Is Nothing Then
            formTracker.frmab_exercises = New ab_exercises
        End If
        formTracker.frmab_exercises.Show()
    End Sub

    ''' <summary>
    ''' Like Button24, this shows the shared formTracker.frmab_exercises instance, creating it only
    ''' if the field is still Nothing.
    ''' </summary>
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        If formTracker.frmab_exercises Is Nothing Then
            formTracker.frmab_exercises = New ab_exercises
        End If
        formTracker.frmab_exercises.Show()
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        If formTracker.frmBack_exercises Is Nothing Then
            formTracker.frmBack_exercises = New Back_exercises
        End If
        formTracker.frmBack_exercises.Show()
    End Sub

    Private Sub Button54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button54.Click
        If formTracker.frmBicep_Exercises Is Nothing Then
            formTracker.frmBicep_Exercises = New Bicep_Exercises
        End If
        formTracker.frmBicep_Exercises.Show()
    End Sub

    Private Sub Button53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button53.Click
        If formTracker.frmTricep_Exercises Is Nothing Then
            formTracker.frmTricep_Exercises = New Tricep_Exercises
        End If
        formTracker.frmTricep_Exercises.Show()
    End Sub

    ''' <summary>
    ''' The overview form is created on the first click and reused afterwards, like the exercise
    ''' forms.
    ''' </summary>
    Private Sub routineOverviewBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles routineOverviewBtn.Click
        If formTracker.frmroutine_overview Is Nothing Then
            formTracker.frmroutine_overview = New routine_overview
        End If
        formTracker.frmroutine_overview.Show()
    End Sub

    ''' <summary>
    ''' Load runs once per form instance, so the combo box items are added only once per instance.
    ''' </summary>
    Private Sub fourday_musclegain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadRoutines()
    End Sub

    Sub loadRoutines()
        ' The placeholder at index 0 matches no name tested in gotoRoutine, so selecting it opens
        ' nothing.
        cmbRoutines.Items.Add("--Change Routine--")

        cmbRoutines.Items.Add("German Volume Training")
        cmbRoutines.Items.Add("Supersets")
        ' Moving from no selection to index 0 raises SelectedIndexChanged, which runs gotoRoutine
        ' with the placeholder text and therefore opens no form.
        cmbRoutines.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Picking the item that is already selected raises no event, so opening the same routine again
    ''' needs a different selection first.
    ''' </summary>
    Private Sub cmbRoutines_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRoutines.SelectedIndexChanged
        gotoRoutine()
    End Sub


    ''' <summary>
    ''' Dispatches on the displayed text, so each combo entry must match one of these literals
    ''' exactly. For example, selecting "Supersets" (index 2) fails every earlier test and reaches
    ''' the last branch, which opens a new fourday_supersets.
    ''' </summary>
    Sub gotoRoutine()
        If cmbRoutines.Text = "Drop Sets" Then

        End If
        ' As with the wizard, any tracked GVT form is closed before a new one is created, so
        ' formTracker always points at the most recently opened instance.
        If cmbRoutines.Text = "German Volume Training" Then
            If formTracker.frmfourday_gmv Is Nothing Then
                formTracker.frmfourday_gmv = New fourday_gmv
            Else
                formTracker.frmfourday_gmv.Close()
                formTracker.frmfourday_gmv = New fourday_gmv
            End If
            formTracker.frmfourday_gmv.Show()
        End If
        If cmbRoutines.Text = "Rest-Pause" Then

        End If
        If cmbRoutines.Text = "Supersets" Then

            ' Same close-and-recreate sequence as the GVT branch, applied to the supersets routine
            ' form.
            If formTracker.frmfourday_supersets Is Nothing Then
                formTracker.frmfourday_supersets = New fourday_supersets
            Else
                formTracker.frmfourday_supersets.Close()
                formTracker.frmfourday_supersets = New fourday_supersets
            End If
            formTracker.frmfourday_supersets.Show()
        End If
    End Sub

End Class
