''' <summary>
''' First of two pages of bicep exercises. Each row pairs a demonstration button with a journal
''' worksheet icon.
''' </summary>
Partial Public Class bicep_exercises_all

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Home always builds a fresh WorkoutWizard: any open one is closed first, so only one is open
    ''' and it starts from its initial state.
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
    ''' Each demonstration and worksheet is created on the first tap and kept in formTracker, so
    ''' later taps show that same form again.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If formTracker.frmStanding_Barbell_Curls Is Nothing Then
            formTracker.frmStanding_Barbell_Curls = New Standing_Barbell_Curls
        End If
        formTracker.frmStanding_Barbell_Curls.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmSeated_Dumbbell_Curls Is Nothing Then
            formTracker.frmSeated_Dumbbell_Curls = New Seated_Dumbbell_Curls
        End If
        formTracker.frmSeated_Dumbbell_Curls.Show()
    End Sub

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click
        If formTracker.frmDumbbell_Concentration_Curls Is Nothing Then
            formTracker.frmDumbbell_Concentration_Curls = New Dumbbell_Concentration_Curls
        End If
        formTracker.frmDumbbell_Concentration_Curls.Show()
    End Sub

    Private Sub Button143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button143.Click
        If formTracker.frmLying_Dumbbell_Curls Is Nothing Then
            formTracker.frmLying_Dumbbell_Curls = New Lying_Dumbbell_Curls
        End If
        formTracker.frmLying_Dumbbell_Curls.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmPreacher_Curls Is Nothing Then
            formTracker.frmPreacher_Curls = New Preacher_Curls
        End If
        formTracker.frmPreacher_Curls.Show()
    End Sub

    ''' <summary>
    ''' PictureBox2 is the arrow beside the "(page 1 of 2)" label and opens the second page.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmbicep_exercises_all_p2 Is Nothing Then
            formTracker.frmbicep_exercises_all_p2 = New bicep_exercises_all_p2
        End If
        formTracker.frmbicep_exercises_all_p2.Show()
        formTracker.frmbicep_exercises_all_p2.BringToFront()
    End Sub

    ''' <summary>
    ''' Each worksheet icon sits on the row of its exercise button; keep the icon, its handler
    ''' and its row paired when reordering.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If formTracker.frmStanding_Barbell_Curls_Sheet Is Nothing Then
            formTracker.frmStanding_Barbell_Curls_Sheet = New Standing_Barbell_Curls_Sheet
        End If
        formTracker.frmStanding_Barbell_Curls_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If formTracker.frmSeated_Dumbbell_Curls_Sheet Is Nothing Then
            formTracker.frmSeated_Dumbbell_Curls_Sheet = New Seated_Dumbbell_Curls_Sheet
        End If
        formTracker.frmSeated_Dumbbell_Curls_Sheet.Show()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If formTracker.frmDumbbell_Concentration_Curls_Sheet Is Nothing Then
            formTracker.frmDumbbell_Concentration_Curls_Sheet = New Dumbbell_Concentration_Curls_Sheet
        End If
        formTracker.frmDumbbell_Concentration_Curls_Sheet.Show()
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        If formTracker.frmLying_Dumbbell_Curls_Sheet Is Nothing Then
            formTracker.frmLying_Dumbbell_Curls_Sheet = New Lying_Dumbbell_Curls_Sheet
        End If
        formTracker.frmLying_Dumbbell_Curls_Sheet.Show()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        If formTracker.frmPreacher_Curls_Sheet Is Nothing Then
            formTracker.frmPreacher_Curls_Sheet = New Preacher_Curls_Sheet
        End If
        formTracker.frmPreacher_Curls_Sheet.Show()
    End Sub

End Class
