Partial Public Class Midback_Exercises_All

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
    If formTracker.frmSeated_Cable_Rows Is Nothing Then
      formTracker.frmSeated_Cable_Rows = New Seated_Cable_Rows
    End If
    formTracker.frmSeated_Cable_Rows.Show()
  End Sub

  Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
    If formTracker.frmBent_Over_Barbell_Rows Is Nothing Then
      formTracker.frmBent_Over_Barbell_Rows = New Bent_Over_Barbell_Rows
    End If
    formTracker.frmBent_Over_Barbell_Rows.Show()
  End Sub

  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    If formTracker.frmT_Bar_Rows Is Nothing Then
      formTracker.frmT_Bar_Rows = New T_Bar_Rows
    End If
    formTracker.frmT_Bar_Rows.Show()
  End Sub

  ''' <summary>
  ''' Each worksheet icon sits on the row of its exercise button; keep the icon, its handler
  ''' and its row paired when reordering.
  ''' </summary>
  Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
    If formTracker.frmSeated_Cable_Rows_Sheet Is Nothing Then
      formTracker.frmSeated_Cable_Rows_Sheet = New Seated_Cable_Rows_Sheet
    End If
    formTracker.frmSeated_Cable_Rows_Sheet.Show()
  End Sub

  Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
    If formTracker.frmBent_Over_Barbell_Rows_Sheet Is Nothing Then
      formTracker.frmBent_Over_Barbell_Rows_Sheet = New Bent_Over_Barbell_Rows_Sheet
    End If
    formTracker.frmBent_Over_Barbell_Rows_Sheet.Show()
  End Sub

  Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
    If formTracker.frmT_Bar_Rows_Sheet Is Nothing Then
      formTracker.frmT_Bar_Rows_Sheet = New T_Bar_Rows_Sheet
    End If
    formTracker.frmT_Bar_Rows_Sheet.Show()
  End Sub

End Class
