''' <summary>
''' Acts as a menu page that opens exercise screens and their companion sheets when clicked. Each
''' button opens one exercise form, and each picture box except PictureBox2 opens the matching sheet
''' form. PictureBox2 returns to the ab_exercises_all form, and MenuItem1 launches the workout
''' wizard. The handlers keep one instance per target in its frm variable: they create a form only
''' when that variable is Nothing and otherwise show the existing one, so repeat clicks do not stack
''' duplicate windows. The wizard is the exception and is rebuilt on every click.
''' </summary>
Public Class ab_exercises_allp2

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

''' <summary>
''' The wizard is always replaced. Any existing instance is closed and a new one is shown, so each
''' click starts the wizard from its initial state rather than resuming the earlier one.
''' </summary>
Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard()
            frmWorkoutWizard.Show()
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard()
            frmWorkoutWizard.Show()
        End If
  
  End Sub

''' <summary>
''' The form is created only on the first click. Later clicks show the same Bent_Knee_Leg_Raises
''' object, so it keeps whatever state it held before.
''' </summary>
Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
  If frmBent_Knee_Leg_Raises Is Nothing Then
            frmBent_Knee_Leg_Raises = New Bent_Knee_Leg_Raises()
        End If
        frmBent_Knee_Leg_Raises.Show()
    End Sub

Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
   If frmSide_Leg_Raises Is Nothing Then
            frmSide_Leg_Raises = New Side_Leg_Raises()
        End If
        frmSide_Leg_Raises.Show()
End Sub

Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
  If frmBent_Knee_Side_Leg_Raises Is Nothing Then
            frmBent_Knee_Side_Leg_Raises = New Bent_Knee_Side_Leg_Raises()
        End If
        frmBent_Knee_Side_Leg_Raises.Show()
End Sub

Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
   If frmReverse_Crunches Is Nothing Then
            frmReverse_Crunches = New Reverse_Crunches()
        End If
        frmReverse_Crunches.Show()
  
  End Sub

Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
  If frmTwisting_Floor_Crunches Is Nothing Then
            frmTwisting_Floor_Crunches = New Twisting_Floor_Crunches()
        End If
        frmTwisting_Floor_Crunches.Show()
End Sub


 ''' <summary>
 ''' Unlike the other handlers, this one also calls BringToFront, so the ab_exercises_all form is
 ''' raised above other windows when it is already open.
 ''' </summary>
 Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If frmab_exercises_all Is Nothing Then
            frmab_exercises_all = New ab_exercises_all()
        End If
        frmab_exercises_all.Show()
        frmab_exercises_all.BringToFront()
End Sub

''' <summary>
''' The sheet forms use the same create-once pattern. PictureBox1, 3, 4, 5 and 6 each open the sheet
''' named after one of the exercises the buttons open.
''' </summary>
Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
  If frmBent_Knee_Leg_Raises_Sheet Is Nothing Then
            frmBent_Knee_Leg_Raises_Sheet = New Bent_Knee_Leg_Raises_Sheet()
        End If
        frmBent_Knee_Leg_Raises_Sheet.Show()
End Sub

Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
  If frmReverse_Crunches_Sheet Is Nothing Then
            frmReverse_Crunches_Sheet = New Reverse_Crunches_Sheet()
        End If
        frmReverse_Crunches_Sheet.Show()
End Sub

Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
  If frmSide_Leg_Raises_Sheet Is Nothing Then
            frmSide_Leg_Raises_Sheet = New Side_Leg_Raises_Sheet()
        End If
        frmSide_Leg_Raises_Sheet.Show()
End Sub

Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
  If frmBent_Knee_Side_Leg_Raises_Sheet Is Nothing Then
            frmBent_Knee_Side_Leg_Raises_Sheet = New Bent_Knee_Side_Leg_Raises_Sheet()
        End If
        frmBent_Knee_Side_Leg_Raises_Sheet.Show()
End Sub

Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
  If frmTwisting_Floor_Crunches_Sheet Is Nothing Then
            frmTwisting_Floor_Crunches_Sheet = New Twisting_Floor_Crunches_Sheet()
        End If
        frmTwisting_Floor_Crunches_Sheet.Show()
End Sub


End Class
