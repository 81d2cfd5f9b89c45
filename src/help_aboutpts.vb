''' <summary>
''' Help form whose menu item replaces the WorkoutWizard kept in formTracker with a new instance,
''' closing the old one first, then shows it.
''' </summary>
Public Class help_aboutpts

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()

    End Sub
End Class
