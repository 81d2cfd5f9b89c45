' Serves as the calf-exercise menu screen, where each click handler opens another screen of the
' program. Form instances live in shared fields of formTracker. Most handlers check their field
' for Nothing, create the form only in that case, and then show the stored instance, so repeated
' clicks bring back one window instead of opening duplicates. The home menu item is the exception:
' it always replaces the WorkoutWizard with a new one. The two buttons open the standing and
' seated calf raise screens, and the picture boxes open their matching worksheets.
Partial Public Class shaping_calf_exercises

    ''' <summary>
    ''' Builds the designer-made controls, including the buttons, picture boxes and menu items whose
    ''' Click events the Handles clauses below attach to.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        'go back to home form
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' The old wizard is closed before the field is overwritten, so it does not stay open
            ' beside the new one. Each click therefore shows a freshly built wizard with none of
            ' its earlier state.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()

    End Sub

    ''' <summary>
    ''' Unlike the home item, this reuses the stored shaping form, so a second call shows the same
    ''' instance again.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'check if form already exist
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()

    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()

    End Sub

    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        'show the all the stand calf raise exercises

        If formTracker.frmStanding_Calf_Raises Is Nothing Then
            formTracker.frmStanding_Calf_Raises = New Standing_Calf_Raises
        End If
        formTracker.frmStanding_Calf_Raises.Show()

    End Sub

    ''' <summary>
    ''' This uses the same lazy create-then-show pattern as Button138, but with its own formTracker
    ''' field, so the standing and seated screens stay independent.
    ''' </summary>
    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmSeated_Calf_Raises Is Nothing Then
            formTracker.frmSeated_Calf_Raises = New Seated_Calf_Raises
        End If
        formTracker.frmSeated_Calf_Raises.Show()
    End Sub

    ''' <summary>
    ''' Opens the worksheet form, which is a separate screen and cache field from the
    ''' Standing_Calf_Raises form that Button138 opens.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        'show worksheet
        If formTracker.frmStanding_Calf_Raises_Sheet Is Nothing Then
            formTracker.frmStanding_Calf_Raises_Sheet = New Standing_Calf_Raises_Sheet
        End If
        formTracker.frmStanding_Calf_Raises_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        'show worksheet
        If formTracker.frmSeated_Calf_Raises_Sheet Is Nothing Then
            formTracker.frmSeated_Calf_Raises_Sheet = New Seated_Calf_Raises_Sheet
        End If
        formTracker.frmSeated_Calf_Raises_Sheet.Show()
    End Sub

    ''' <summary>
    ''' Opens the combined list of calf exercises rather than one raise type.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'show all the exercises for calfs
        If formTracker.frmcalf_exercises_all Is Nothing Then
            formTracker.frmcalf_exercises_all = New calf_exercises_all
        End If
        formTracker.frmcalf_exercises_all.Show()

    End Sub
End Class
