''' <summary>
''' Supersets list for the quadriceps: Squats at 2 sets of 6, then Leg Extensions at 2 sets of 12.
''' Every tap shows a form kept in formTracker, so each target exists once and is shared with any
''' other screen using the same field.
''' </summary>
Public Class supersets_quad_exercises


    ''' <summary>
    ''' Home is the one target rebuilt on each tap: an existing WorkoutWizard is closed and
    ''' replaced, so the user always gets a new instance rather than the earlier one.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If

        formTracker.frmWorkoutWizard.Show()

    End Sub

    ''' <summary>
    ''' Button140 is the Squats row and Button138 the Leg Extensions row; the sheet icons
    ''' PictureBox2 and PictureBox3 sit beside them at the same heights.
    ''' </summary>
    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        ' Created only on the first tap; later taps show the same instance again.
        If formTracker.frmSquats Is Nothing Then
            formTracker.frmSquats = New Squats
        End If
        formTracker.frmSquats.Show()

    End Sub

    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If formTracker.frmLeg_Extensions Is Nothing Then
            formTracker.frmLeg_Extensions = New Leg_Extensions
        End If
        formTracker.frmLeg_Extensions.Show()

    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmSquats_Sheet Is Nothing Then
            formTracker.frmSquats_Sheet = New Squats_Sheet
        End If
        formTracker.frmSquats_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If formTracker.frmLeg_Extensions_Sheet Is Nothing Then
            formTracker.frmLeg_Extensions_Sheet = New Leg_Extensions_Sheet
        End If
        formTracker.frmLeg_Extensions_Sheet.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmquad_exercises_all Is Nothing Then
            formTracker.frmquad_exercises_all = New quad_exercises_all
        End If
        formTracker.frmquad_exercises_all.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If formTracker.frmhelp_supersets Is Nothing Then
            formTracker.frmhelp_supersets = New help_supersets
        End If
        formTracker.frmhelp_supersets.Show()
    End Sub
End Class
