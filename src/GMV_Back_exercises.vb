''' <summary>
''' Opens the back-exercise forms from click handlers, keeping one instance of each in a formTracker
''' field so that later clicks reuse it rather than build another window. Most handlers create their
''' target form only when its formTracker field is Nothing, then show it. The menu handler differs:
''' it closes any existing WorkoutWizard and replaces it with a new one each time. State is shared
''' only through formTracker, so whatever sets those fields to Nothing decides when a fresh form
''' gets built.
''' </summary>
Public Class gmv_Back_exercises

    Public Sub New()
        ' The base Form constructor must run before the designer code creates and attaches the
        ' controls.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' The wizard is always rebuilt, so the user gets a fresh wizard with nothing carried over
        ' from an earlier run, and the old window is closed rather than left open beside the new
        ' one.
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        ' Show is non-modal, so this handler returns at once and both forms stay usable.
        formTracker.frmWorkoutWizard.Show()
    End Sub

    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Created only on first use; the stored instance is shown again on later calls, so
        ' repeated clicks do not stack duplicate windows.
        If formTracker.frmMachine_Pullovers Is Nothing Then
            formTracker.frmMachine_Pullovers = New Machine_Pullovers
        End If
        formTracker.frmMachine_Pullovers.Show()
    End Sub

    Private Sub Button143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button143.Click
        If formTracker.frmChins Is Nothing Then
            formTracker.frmChins = New Chins
        End If
        formTracker.frmChins.Show()
    End Sub

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click
        If formTracker.frmSeated_Cable_Rows Is Nothing Then
            formTracker.frmSeated_Cable_Rows = New Seated_Cable_Rows
        End If
        formTracker.frmSeated_Cable_Rows.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmReverse_Grip_Barbell_Rows Is Nothing Then
            formTracker.frmReverse_Grip_Barbell_Rows = New Reverse_Grip_Barbell_Rows
        End If
        formTracker.frmReverse_Grip_Barbell_Rows.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The Sheet forms are tracked in their own formTracker fields, apart from the matching
        ' exercise forms, so both can be open at once.
        If formTracker.frmMachine_Pullovers_Sheet Is Nothing Then
            formTracker.frmMachine_Pullovers_Sheet = New Machine_Pullovers_Sheet
        End If
        formTracker.frmMachine_Pullovers_Sheet.Show()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmReverse_Grip_Barbell_Rows_Sheet Is Nothing Then
            formTracker.frmReverse_Grip_Barbell_Rows_Sheet = New Reverse_Grip_Barbell_Rows_Sheet
        End If
        formTracker.frmReverse_Grip_Barbell_Rows_Sheet.Show()
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        If formTracker.frmSeated_Cable_Rows_Sheet Is Nothing Then
            formTracker.frmSeated_Cable_Rows_Sheet = New Seated_Cable_Rows_Sheet
        End If
        formTracker.frmSeated_Cable_Rows_Sheet.Show()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        If formTracker.frmChins_Sheet Is Nothing Then
            formTracker.frmChins_Sheet = New Chins_Sheet
        End If
        formTracker.frmChins_Sheet.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Button1 and Button2 open the Lat and Midback listings through the same
        ' create-once-then-reuse pattern.
        If formTracker.frmLat_Exercises_All Is Nothing Then
            formTracker.frmLat_Exercises_All = New Lat_Exercises_All
        End If
        formTracker.frmLat_Exercises_All.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If formTracker.frmMidback_Exercises_All Is Nothing Then
            formTracker.frmMidback_Exercises_All = New Midback_Exercises_All
        End If
        formTracker.frmMidback_Exercises_All.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The help form is created once and reused like the others.
        If formTracker.frmhelp_gmv Is Nothing Then
            formTracker.frmhelp_gmv = New help_gmv
        End If
        formTracker.frmhelp_gmv.Show()
    End Sub

End Class
