''' <summary>
''' Second of two pages of lat exercises. Each row has a button that opens its demonstration and
''' an icon beside it that opens its journal sheet.
''' </summary>
Public Class Lat_Exercises_Allp2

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
        If formTracker.frmMachine_Pullovers Is Nothing Then
            formTracker.frmMachine_Pullovers = New Machine_Pullovers
        End If
        formTracker.frmMachine_Pullovers.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmDumbbell_Pullovers Is Nothing Then
            formTracker.frmDumbbell_Pullovers = New Dumbbell_Pullovers
        End If
        formTracker.frmDumbbell_Pullovers.Show()
    End Sub

    ''' <summary>
    ''' PictureBox2 is the arrow beside the "(page 2 of 2)" label and opens the first page.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmLat_Exercises_All Is Nothing Then
            formTracker.frmLat_Exercises_All = New Lat_Exercises_All
        End If
        formTracker.frmLat_Exercises_All.Show()
        formTracker.frmLat_Exercises_All.BringToFront()
    End Sub

    ''' <summary>
    ''' Each worksheet icon sits on the row of its exercise button; keep the icon, its handler
    ''' and its row paired when reordering.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If formTracker.frmMachine_Pullovers_Sheet Is Nothing Then
            formTracker.frmMachine_Pullovers_Sheet = New Machine_Pullovers_Sheet
        End If
        formTracker.frmMachine_Pullovers_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If formTracker.frmDumbbell_Pullovers_Sheet Is Nothing Then
            formTracker.frmDumbbell_Pullovers_Sheet = New Dumbbell_Pullovers_Sheet
        End If
        formTracker.frmDumbbell_Pullovers_Sheet.Show()
    End Sub

End Class
