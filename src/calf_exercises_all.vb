Partial Public Class calf_exercises_all

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

  End Sub

  ''' <summary>
  ''' Home always builds a fresh WorkoutWizard: any open one is closed first, so only one is open
  ''' and it starts from its initial state.
  ''' </summary>
  Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
    If formTracker.frmWorkoutWizard Is Nothing Then
      formTracker.frmWorkoutWizard = New WorkoutWizard
    Else
      formTracker.frmWorkoutWizard.Close()
      formTracker.frmWorkoutWizard = New WorkoutWizard
    End If
    formTracker.frmWorkoutWizard.Show()
  End Sub

  ''' <summary>
  ''' Each demonstration and worksheet is created on the first tap and kept in formTracker, so
  ''' later taps show that same form again.
  ''' </summary>
  Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
    If formTracker.frmStanding_Calf_Raises Is Nothing Then
      formTracker.frmStanding_Calf_Raises = New Standing_Calf_Raises
    End If
    formTracker.frmStanding_Calf_Raises.Show()
  End Sub

  Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
    If formTracker.frmSeated_Calf_Raises Is Nothing Then
      formTracker.frmSeated_Calf_Raises = New Seated_Calf_Raises
    End If
    formTracker.frmSeated_Calf_Raises.Show()
  End Sub

  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    If formTracker.frmOne_leg_Dumbbell_Calf_Raises Is Nothing Then
      formTracker.frmOne_leg_Dumbbell_Calf_Raises = New One_leg_Dumbbell_Calf_Raises
    End If
    formTracker.frmOne_leg_Dumbbell_Calf_Raises.Show()
  End Sub

  ''' <summary>
  ''' Each worksheet icon sits on the row of its exercise button; keep the icon, its handler
  ''' and its row paired when reordering.
  ''' </summary>
  Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
    If formTracker.frmStanding_Calf_Raises_Sheet Is Nothing Then
      formTracker.frmStanding_Calf_Raises_Sheet = New Standing_Calf_Raises_Sheet
    End If
    formTracker.frmStanding_Calf_Raises_Sheet.Show()
  End Sub

  Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
    If formTracker.frmSeated_Calf_Raises_Sheet Is Nothing Then
      formTracker.frmSeated_Calf_Raises_Sheet = New Seated_Calf_Raises_Sheet
    End If
    formTracker.frmSeated_Calf_Raises_Sheet.Show()
  End Sub

  Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
    If formTracker.frmOne_leg_Dumbbell_Calf_Raises_Sheet Is Nothing Then
      formTracker.frmOne_leg_Dumbbell_Calf_Raises_Sheet = New One_leg_Dumbbell_Calf_Raises_Sheet
    End If
    formTracker.frmOne_leg_Dumbbell_Calf_Raises_Sheet.Show()
  End Sub

End Class
