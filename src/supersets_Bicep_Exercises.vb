Partial Public Class supersets_Bicep_Exercises

    ''' <summary>
    ''' The Handles clauses take effect when InitializeComponent assigns the WithEvents fields, so
    ''' it must run before any control is used.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Home is the only target that is always rebuilt. Any existing WorkoutWizard is closed and
    ''' replaced, so the home screen opens fresh and keeps no state from an earlier visit.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            'The form hasn't been created yet
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        ' Show returns at once and this form stays open behind the home screen.
        formTracker.frmWorkoutWizard.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            'The form hasn't been created yet
            formTracker.frmshaping = New shaping
            'The form exists, so just give it focus
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            'The form hasn't been created yet
            formTracker.frmanatomy = New anatomy
            'The form exists, so just give it focus
        End If
        formTracker.frmanatomy.Show()
    End Sub


    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            'The form hasn't been created yet
            formTracker.frmwts = New wts
            'The form exists, so just give it focus
        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            'The form hasn't been created yet
            formTracker.frmtraininglogs = New traininglogs
            'The form exists, so just give it focus
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            'The form hasn't been created yet
            formTracker.frmexDemos = New exDemos
            'The form exists, so just give it focus
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            'The form hasn't been created yet
            formTracker.frmMuscleGain = New musclegain
            'The form exists, so just give it focus
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' The form is created once and kept in formTracker. Later taps show the same instance with
    ''' whatever state it had, rather than a new one.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If formTracker.frmStanding_Barbell_Curls Is Nothing Then
            'The form hasn't been created yet
            formTracker.frmStanding_Barbell_Curls = New Standing_Barbell_Curls
            'The form exists, so just give it focus
        End If
        formTracker.frmStanding_Barbell_Curls.Show()
    End Sub

    Private Sub Button143_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmChins Is Nothing Then
            'The form hasn't been created yet
            formTracker.frmChins = New Chins
            'The form exists, so just give it focus
        End If
        formTracker.frmChins.Show()
    End Sub

    Private Sub Button142_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmSeated_Cable_Rows Is Nothing Then
            'The form hasn't been created yet
            formTracker.frmSeated_Cable_Rows = New Seated_Cable_Rows
            'The form exists, so just give it focus
        End If
        formTracker.frmSeated_Cable_Rows.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmSeated_Dumbbell_Curls Is Nothing Then
            'The form hasn't been created yet
            formTracker.frmSeated_Dumbbell_Curls = New Seated_Dumbbell_Curls
            'The form exists, so just give it focus
        End If
        formTracker.frmSeated_Dumbbell_Curls.Show()
    End Sub

    ''' <summary>
    ''' PictureBox2 sits in the Standing Barbell Curls row (y 113, beside its button at 112), so it
    ''' opens that exercise's sheet. If either control moves to another row, this handler has to be
    ''' swapped too.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmStanding_Barbell_Curls_Sheet Is Nothing Then
            'The form hasn't been created yet
            formTracker.frmStanding_Barbell_Curls_Sheet = New Standing_Barbell_Curls_Sheet
            'The form exists, so just give it focus
        End If
        formTracker.frmStanding_Barbell_Curls_Sheet.Show()
    End Sub

    ''' <summary>
    ''' PictureBox3 lines up with Seated Dumbbell Curls (y 145 against 144), so it opens that
    ''' exercise's sheet.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If formTracker.frmSeated_Dumbbell_Curls_Sheet Is Nothing Then
            'The form hasn't been created yet
            formTracker.frmSeated_Dumbbell_Curls_Sheet = New Seated_Dumbbell_Curls_Sheet
            'The form exists, so just give it focus
        End If
        formTracker.frmSeated_Dumbbell_Curls_Sheet.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmbicep_exercises_all Is Nothing Then
            'The form hasn't been created yet
            formTracker.frmbicep_exercises_all = New bicep_exercises_all
            'The form exists, so just give it focus
        End If
        formTracker.frmbicep_exercises_all.Show()
    End Sub

    ''' <summary>
    ''' The help form follows the same rule: it is made on the first tap and reused after that.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If formTracker.frmhelp_supersets Is Nothing Then
            'The form hasn't been created yet
            formTracker.frmhelp_supersets = New help_supersets
            'The form exists, so just give it focus
        End If
        formTracker.frmhelp_supersets.Show()
    End Sub
End Class
