' Lets the user open related forms from this one: the workout wizard, two exercise forms, two
' sheet forms, an all-exercises form and a help form. Each form instance is kept in a field of
' formTracker, so every handler reads and writes that shared state rather than holding its own
' reference. Most handlers create a form only when its field is Nothing and then show it.
Option Strict Off
Option Explicit On
Public Class gmv_ab_exercises

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' The wizard is handled differently: an existing wizard is closed and replaced, so each
        ' click shows a freshly built wizard instead of the one already open.
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard  'Create new instance
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard 'Create new instance
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub


    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        ' A form is created only when formTracker holds none; otherwise the same instance is shown
        ' again, keeping whatever state it already had.
        If formTracker.frmFloor_Crunches Is Nothing Then formTracker.frmFloor_Crunches = New Floor_Crunches  'Create new instance
        formTracker.frmFloor_Crunches.Show()

    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmLeg_Raises Is Nothing Then formTracker.frmLeg_Raises = New Leg_Raises  'Create new instance
        formTracker.frmLeg_Raises.Show()

    End Sub

    ''' <summary>
    ''' The picture boxes open sheet forms using the same create-once-then-show pattern as the
    ''' buttons.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmFloor_Crunches_Sheet Is Nothing Then
            formTracker.frmFloor_Crunches_Sheet = New Floor_Crunches_Sheet
        End If
        formTracker.frmFloor_Crunches_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If formTracker.frmLying_Leg_Raises_Sheet Is Nothing Then
            formTracker.frmLying_Leg_Raises_Sheet = New Lying_Leg_Raises_Sheet
        End If
        formTracker.frmLying_Leg_Raises_Sheet.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmab_exercises_all Is Nothing Then
            formTracker.frmab_exercises_all = New ab_exercises_all
        End If
        formTracker.frmab_exercises_all.Show()
    End Sub

    ''' <summary>
    ''' The help form also follows that pattern, so repeated clicks reuse one instance.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If formTracker.frmhelp_gmv Is Nothing Then
            formTracker.frmhelp_gmv = New help_gmv
        End If
        formTracker.frmhelp_gmv.Show()
    End Sub
End Class
