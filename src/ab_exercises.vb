' A form whose click handlers each open another form, keeping that form's instance in a field
' reached through formTracker. Most handlers create the instance only when the field is Nothing
' and show the stored one on later clicks. The wizard menu item instead closes any existing wizard
' and stores a newly created one.
Option Strict Off
Option Explicit On

Partial Public Class ab_exercises

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        ' The wizard is recreated on every click, so each click shows a new instance.
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        Else
            ' The old wizard is closed before its reference is overwritten, so the tracked form is
            ' the only one left open.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        End If
        formTracker.frmWorkoutWizard.Show()

    End Sub

    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        ' The form is created only on the first click; later clicks call Show on the same stored
        ' instance.
        If formTracker.frmFloor_Crunches Is Nothing Then
            formTracker.frmFloor_Crunches = New Floor_Crunches
        End If
        formTracker.frmFloor_Crunches.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmLeg_Raises Is Nothing Then
            formTracker.frmLeg_Raises = New Leg_Raises
        End If
        formTracker.frmLeg_Raises.Show()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmFloor_Crunches_Sheet Is Nothing Then
            formTracker.frmFloor_Crunches_Sheet = New Floor_Crunches_Sheet()
        End If
        formTracker.frmFloor_Crunches_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If formTracker.frmLying_Leg_Raises_Sheet Is Nothing Then
            formTracker.frmLying_Leg_Raises_Sheet = New Lying_Leg_Raises_Sheet()
        End If
        formTracker.frmLying_Leg_Raises_Sheet.Show()
    End Sub

    ''' <summary>
    ''' This handler follows the same create-once, then-show pattern as the exercise buttons.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmab_exercises_all Is Nothing Then
            formTracker.frmab_exercises_all = New ab_exercises_all
        End If
        formTracker.frmab_exercises_all.Show()
    End Sub

End Class
