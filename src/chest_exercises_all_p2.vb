''' <summary>
''' Second page of the chest exercise list. Each row pairs a demonstration button with a journal
''' worksheet icon.
''' </summary>
Public Class chest_exercises_all_p2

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
        If formTracker.frmChest_Dips Is Nothing Then
            formTracker.frmChest_Dips = New Chest_Dips
        End If
        formTracker.frmChest_Dips.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If formTracker.frmDumbbell_Bench_Press Is Nothing Then
            formTracker.frmDumbbell_Bench_Press = New Dumbbell_Bench_Press
        End If
        formTracker.frmDumbbell_Bench_Press.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmIncline_Dumbbell_Bench_Press Is Nothing Then
            formTracker.frmIncline_Dumbbell_Bench_Press = New Incline_Dumbbell_Bench_Press
        End If
        formTracker.frmIncline_Dumbbell_Bench_Press.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmSmith_Bench_Press Is Nothing Then
            formTracker.frmSmith_Bench_Press = New Smith_Bench_Press
        End If
        formTracker.frmSmith_Bench_Press.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If formTracker.frmSmith_Incline_Bench_Press Is Nothing Then
            formTracker.frmSmith_Incline_Bench_Press = New Smith_Incline_Bench_Press
        End If
        formTracker.frmSmith_Incline_Bench_Press.Show()
    End Sub

    ''' <summary>
    ''' PictureBox2 is the arrow beside the "(page 2 of 2)" label and opens the first page.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmchest_exercises_all Is Nothing Then
            formTracker.frmchest_exercises_all = New chest_exercises_all
        End If
        formTracker.frmchest_exercises_all.Show()
        formTracker.frmchest_exercises_all.BringToFront()
    End Sub

    ''' <summary>
    ''' Each worksheet icon sits on the row of its exercise button; keep the icon, its handler
    ''' and its row paired when reordering.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If formTracker.frmChest_Dips_Sheet Is Nothing Then
            formTracker.frmChest_Dips_Sheet = New Chest_Dips_Sheet
        End If
        formTracker.frmChest_Dips_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If formTracker.frmDumbbell_Bench_Press_Sheet Is Nothing Then
            formTracker.frmDumbbell_Bench_Press_Sheet = New Dumbbell_Bench_Press_Sheet
        End If
        formTracker.frmDumbbell_Bench_Press_Sheet.Show()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If formTracker.frmIncline_Dumbbell_Bench_Press_Sheet Is Nothing Then
            formTracker.frmIncline_Dumbbell_Bench_Press_Sheet = New Incline_Dumbbell_Bench_Press_Sheet
        End If
        formTracker.frmIncline_Dumbbell_Bench_Press_Sheet.Show()
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        If formTracker.frmSmith_Bench_Press_Sheet Is Nothing Then
            formTracker.frmSmith_Bench_Press_Sheet = New Smith_Bench_Press_Sheet
        End If
        formTracker.frmSmith_Bench_Press_Sheet.Show()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        If formTracker.frmSmith_Incline_Bench_Press_Sheet Is Nothing Then
            formTracker.frmSmith_Incline_Bench_Press_Sheet = New Smith_Incline_Bench_Press_Sheet
        End If
        formTracker.frmSmith_Incline_Bench_Press_Sheet.Show()
    End Sub

End Class
