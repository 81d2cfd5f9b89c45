' Back-exercise superset screen whose handlers open other forms in response to clicks. Most
' handlers follow one pattern: if the form's variable is Nothing they construct that form, then
' they call Show, so later clicks show the object already held in the variable. The menu handler
' instead closes any existing wizard and always builds a new one. Nothing here resets these
' variables to Nothing, so once a form is created this class keeps reusing it.
Partial Public Class supersets_Back_exercises

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Unlike the other handlers, every click here yields a freshly constructed wizard rather
        ' than reusing the old one.
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            ' Close runs before the variable is overwritten, so the previous wizard is not left
            ' open beside the new one.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub

    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only the first click constructs the form, and later clicks show that same object with
        ' whatever state it still holds.
        If frmMachine_Pullovers Is Nothing Then
            frmMachine_Pullovers = New Machine_Pullovers
        End If
        frmMachine_Pullovers.Show()
    End Sub

    Private Sub Button143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button143.Click
        If frmChins Is Nothing Then
            frmChins = New Chins
        End If
        frmChins.Show()
    End Sub

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click
        If frmSeated_Cable_Rows Is Nothing Then
            frmSeated_Cable_Rows = New Seated_Cable_Rows
        End If
        frmSeated_Cable_Rows.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmReverse_Grip_Barbell_Rows Is Nothing Then
            frmReverse_Grip_Barbell_Rows = New Reverse_Grip_Barbell_Rows
        End If
        frmReverse_Grip_Barbell_Rows.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Each sheet form is a separate type with its own variable, so an exercise's sheet and its
        ' exercise form can be open at the same time.
        If frmMachine_Pullovers_Sheet Is Nothing Then
            frmMachine_Pullovers_Sheet = New Machine_Pullovers_Sheet
        End If
        frmMachine_Pullovers_Sheet.Show()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmReverse_Grip_Barbell_Rows_Sheet Is Nothing Then
            frmReverse_Grip_Barbell_Rows_Sheet = New Reverse_Grip_Barbell_Rows_Sheet
        End If
        frmReverse_Grip_Barbell_Rows_Sheet.Show()
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        If frmSeated_Cable_Rows_Sheet Is Nothing Then
            frmSeated_Cable_Rows_Sheet = New Seated_Cable_Rows_Sheet
        End If
        frmSeated_Cable_Rows_Sheet.Show()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        If frmChins_Sheet Is Nothing Then
            frmChins_Sheet = New Chins_Sheet
        End If
        frmChins_Sheet.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' This opens a list form for the lat exercise group and uses the same reuse-if-created
        ' rule as the single-exercise handlers.
        If frmLat_Exercises_All Is Nothing Then
            frmLat_Exercises_All = New Lat_Exercises_All
        End If
        frmLat_Exercises_All.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If frmMidback_Exercises_All Is Nothing Then
            frmMidback_Exercises_All = New Midback_Exercises_All

        End If
        frmMidback_Exercises_All.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The help form is also created once and reused on later clicks.
        If frmhelp_supersets Is Nothing Then
            frmhelp_supersets = New help_supersets
        End If
        frmhelp_supersets.Show()
    End Sub

End Class
