''' <summary>
''' First of two pages of quadricep exercises. Each row pairs a demonstration button with a journal
''' worksheet icon.
''' </summary>
Partial Public Class quad_exercises_all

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
        If formTracker.frmSquats Is Nothing Then
            formTracker.frmSquats = New Squats
        End If
        formTracker.frmSquats.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmSmith_Squats Is Nothing Then
            formTracker.frmSmith_Squats = New Smith_Squats
        End If
        formTracker.frmSmith_Squats.Show()
    End Sub

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click
        If formTracker.frmDumbbell_Squats Is Nothing Then
            formTracker.frmDumbbell_Squats = New Dumbbell_Squats
        End If
        formTracker.frmDumbbell_Squats.Show()
    End Sub

    Private Sub Button143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button143.Click
        If formTracker.frmFront_Squats Is Nothing Then
            formTracker.frmFront_Squats = New Front_Squats
        End If
        formTracker.frmFront_Squats.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmHack_Squats Is Nothing Then
            formTracker.frmHack_Squats = New Hack_Squats
        End If
        formTracker.frmHack_Squats.Show()
    End Sub

    ''' <summary>
    ''' PictureBox2 is the arrow beside the "(page 1 of 2)" label and opens the second page.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmquad_exercises_allp2 Is Nothing Then
            formTracker.frmquad_exercises_allp2 = New quad_exercises_allp2
        End If
        formTracker.frmquad_exercises_allp2.Show()
        formTracker.frmquad_exercises_allp2.BringToFront()
    End Sub

    ''' <summary>
    ''' Each worksheet icon sits on the row of its exercise button; keep the icon, its handler
    ''' and its row paired when reordering.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If formTracker.frmSquats_Sheet Is Nothing Then
            formTracker.frmSquats_Sheet = New Squats_Sheet
        End If
        formTracker.frmSquats_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If formTracker.frmSmith_Squats_Sheet Is Nothing Then
            formTracker.frmSmith_Squats_Sheet = New Smith_Squats_Sheet
        End If
        formTracker.frmSmith_Squats_Sheet.Show()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If formTracker.frmDumbbell_Squats_Sheet Is Nothing Then
            formTracker.frmDumbbell_Squats_Sheet = New Dumbbell_Squats_Sheet
        End If
        formTracker.frmDumbbell_Squats_Sheet.Show()
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        If formTracker.frmFront_Squats_Sheet Is Nothing Then
            formTracker.frmFront_Squats_Sheet = New Front_Squats_Sheet
        End If
        formTracker.frmFront_Squats_Sheet.Show()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        If formTracker.frmHack_Squats_Sheet Is Nothing Then
            formTracker.frmHack_Squats_Sheet = New Hack_Squats_Sheet
        End If
        formTracker.frmHack_Squats_Sheet.Show()
    End Sub

End Class
