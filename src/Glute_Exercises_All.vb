''' <summary>
''' Lists glute exercises. Each button opens a demonstration form, and the icon beside it
''' opens that exercise's journal sheet.
''' </summary>
Public Class Glute_Exercises_All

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
        If formTracker.frmBench_Kickbacks Is Nothing Then
            formTracker.frmBench_Kickbacks = New Bench_Kickbacks
        End If
        formTracker.frmBench_Kickbacks.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmRear_Leg_Scissors Is Nothing Then
            formTracker.frmRear_Leg_Scissors = New Rear_Leg_Scissors
        End If
        formTracker.frmRear_Leg_Scissors.Show()
    End Sub

    ''' <summary>
    ''' Each worksheet icon sits on the row of its exercise button; keep the icon, its handler
    ''' and its row paired when reordering.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If formTracker.frmBench_Kickbacks_Sheets Is Nothing Then
            formTracker.frmBench_Kickbacks_Sheets = New Bench_Kickbacks_Sheets
        End If
        formTracker.frmBench_Kickbacks_Sheets.Show()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmRear_Leg_Scissors_Sheet Is Nothing Then
            formTracker.frmRear_Leg_Scissors_Sheet = New Rear_Leg_Scissors_Sheet
        End If
        formTracker.frmRear_Leg_Scissors_Sheet.Show()
    End Sub

End Class
