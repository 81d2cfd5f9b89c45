''' <summary>
''' German Volume Training list for the quadriceps: Squats at 10 sets of 10, then Leg Extensions at
''' 3 sets of 12-15. Every target is kept in formTracker and shown again on later taps.
''' </summary>
Partial Public Class gmv_quad_exercises

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#Region " MainMenu Items "
    ''' <summary>
    ''' Home always closes any existing WorkoutWizard and builds a new one, unlike the other
    ''' handlers, which reuse their form. A closed form is disposed and cannot be shown again, so
    ''' the reference is replaced before Show.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        End If
        formTracker.frmWorkoutWizard.Show()

    End Sub
#End Region

#Region " Exercises "
    ''' <summary>
    ''' Button140 is the Squats row (y 112) and Button138 the Leg Extensions row (y 144); the sheet
    ''' icons PictureBox2 and PictureBox3 sit beside them at the same heights.
    ''' </summary>
    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click

        ' Squats
        If formTracker.frmSquats Is Nothing Then
            formTracker.frmSquats = New Squats()
        End If
        formTracker.frmSquats.Show()

    End Sub
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click

        ' Leg Extensions
        If formTracker.frmLeg_Extensions Is Nothing Then
            formTracker.frmLeg_Extensions = New Leg_Extensions()
        End If
        formTracker.frmLeg_Extensions.Show()

    End Sub

    ''' <summary>
    ''' PictureBox2 shares the Squats row with Button140 and opens that exercise's worksheet.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        If formTracker.frmSquats_Sheet Is Nothing Then
            formTracker.frmSquats_Sheet = New Squats_Sheet()
        End If
        formTracker.frmSquats_Sheet.Show()

    End Sub
    ''' <summary>
    ''' PictureBox3 shares the Leg Extensions row with Button138 and opens that exercise's worksheet.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

        If formTracker.frmLeg_Extensions_Sheet Is Nothing Then
            formTracker.frmLeg_Extensions_Sheet = New Leg_Extensions_Sheet()
        End If
        formTracker.frmLeg_Extensions_Sheet.Show()

    End Sub

#End Region

#Region " buttons "
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If formTracker.frmquad_exercises_all Is Nothing Then
            formTracker.frmquad_exercises_all = New quad_exercises_all()
        End If
        formTracker.frmquad_exercises_all.Show()

    End Sub
    ''' <summary>
    ''' Button2 is the "?" button, which opens help for this routine.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If formTracker.frmhelp_gmv Is Nothing Then
            formTracker.frmhelp_gmv = New help_gmv()
        End If
        formTracker.frmhelp_gmv.Show()

    End Sub
#End Region

End Class
