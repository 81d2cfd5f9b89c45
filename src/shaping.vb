''' <summary>
''' Shaping and Toning hub: each button opens one of the three shaping routines.
''' </summary>
Partial Public Class shaping

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Home never reuses the cached home form. Any existing instance is closed and a new one is
    ''' built and shown, so the user always lands on a fresh home screen.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing = True Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmshaping_fullbody Is Nothing Then formTracker.frmshaping_fullbody = New shaping_fullbody
        formTracker.frmshaping_fullbody.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If formTracker.frmlower_body Is Nothing Then formTracker.frmlower_body = New lower_body
        formTracker.frmlower_body.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If formTracker.frmlower_abs Is Nothing Then formTracker.frmlower_abs = New lower_abs
        formTracker.frmlower_abs.Show()
    End Sub

End Class
