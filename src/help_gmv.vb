''' <summary>
''' Help form: its menu item restarts the tracked WorkoutWizard, and its image hides the form.
''' </summary>
Public Class help_gmv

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

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hiding keeps the instance stored in formTracker.frmhelp_gmv alive, so the next Show
        ' reuses it.
        Me.Hide()
    End Sub
End Class
