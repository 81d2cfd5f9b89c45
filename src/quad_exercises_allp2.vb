''' <summary>
''' Second of two pages of quadricep exercises. Each row has a button that opens its demonstration and
''' an icon beside it that opens its journal sheet.
''' </summary>
Public Class quad_exercises_allp2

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
        If formTracker.frmLeg_Press Is Nothing Then
            formTracker.frmLeg_Press = New Leg_Press
        End If
        formTracker.frmLeg_Press.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmLunges Is Nothing Then
            formTracker.frmLunges = New Lunges
        End If
        formTracker.frmLunges.Show()
    End Sub

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click
        If formTracker.frmLeg_Extensions Is Nothing Then
            formTracker.frmLeg_Extensions = New Leg_Extensions
        End If
        formTracker.frmLeg_Extensions.Show()
    End Sub

    ''' <summary>
    ''' PictureBox2 is the arrow beside the "(page 2 of 2)" label and opens the first page.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmquad_exercises_all Is Nothing Then
            formTracker.frmquad_exercises_all = New quad_exercises_all
        End If
        formTracker.frmquad_exercises_all.Show()
        formTracker.frmquad_exercises_all.BringToFront()
    End Sub

    ''' <summary>
    ''' Each worksheet icon sits on the row of its exercise button; keep the icon, its handler
    ''' and its row paired when reordering.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If formTracker.frmLeg_Press_Sheet Is Nothing Then
            formTracker.frmLeg_Press_Sheet = New Leg_Press_Sheet
        End If
        formTracker.frmLeg_Press_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If formTracker.frmLunges_Sheet Is Nothing Then
            formTracker.frmLunges_Sheet = New Lunges_Sheet
        End If
        formTracker.frmLunges_Sheet.Show()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If formTracker.frmLeg_Extensions_Sheet Is Nothing Then
            formTracker.frmLeg_Extensions_Sheet = New Leg_Extensions_Sheet
        End If
        formTracker.frmLeg_Extensions_Sheet.Show()
    End Sub

End Class
