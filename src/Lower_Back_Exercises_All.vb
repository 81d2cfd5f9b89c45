' A lower-back exercise menu form whose handlers each open another form and store that form's
' single instance in a shared field of formTracker, so that repeated clicks reuse one window
' instead of creating duplicates. Most handlers create the target form only when its field is
' Nothing and then call Show. The workout wizard handler is the exception: it always discards any
' existing instance and builds a new one. The fields of formTracker are the only state these
' handlers share.
Partial Public Class Lower_Back_Exercises_All

  ''' <summary>
  ''' The controls named in the Handles clauses below come from InitializeComponent, so it must run
  ''' in the constructor before any click can be handled.
  ''' </summary>
  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

  End Sub

  ''' <summary>
  ''' This handler differs from the others: it never reuses an existing wizard. Each click closes
  ''' any current instance and shows a freshly constructed one.
  ''' </summary>
  Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
    If formTracker.frmWorkoutWizard Is Nothing Then
      formTracker.frmWorkoutWizard = New WorkoutWizard
    Else
      ' The old wizard is closed before its field is overwritten, so it does not stay on screen
      ' after formTracker no longer refers to it.
      formTracker.frmWorkoutWizard.Close()
      formTracker.frmWorkoutWizard = New WorkoutWizard
    End If
    formTracker.frmWorkoutWizard.Show()
  End Sub

  ''' <summary>
  ''' This is the lazy reuse pattern. On the first call, frmshaping is Nothing, so a shaping form is
  ''' created and shown. On later calls the field is already set, so creation is skipped and Show is
  ''' called on that same instance.
  ''' </summary>
  Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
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

  ''' <summary>
  ''' The exercise buttons use the same create-once, show-every-time pattern, with one formTracker
  ''' field for each exercise form.
  ''' </summary>
  Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
    If formTracker.frmDeadlifts Is Nothing Then
      formTracker.frmDeadlifts = New Deadlifts
    End If
    formTracker.frmDeadlifts.Show()
  End Sub

  Private Sub Button143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If formTracker.frmChins Is Nothing Then
      formTracker.frmChins = New Chins
    End If
    formTracker.frmChins.Show()
  End Sub

  Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If formTracker.frmSeated_Cable_Rows Is Nothing Then
      formTracker.frmSeated_Cable_Rows = New Seated_Cable_Rows
    End If
    formTracker.frmSeated_Cable_Rows.Show()
  End Sub

  Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
    If formTracker.frmGood_Mornings Is Nothing Then
      formTracker.frmGood_Mornings = New Good_Mornings
    End If
    formTracker.frmGood_Mornings.Show()
  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If formTracker.frmStiff_Legged_Deadlifts Is Nothing Then
      formTracker.frmStiff_Legged_Deadlifts = New Stiff_Legged_Deadlifts
    End If
    formTracker.frmStiff_Legged_Deadlifts.Show()
  End Sub

  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    If formTracker.frmHyperextensions Is Nothing Then
      formTracker.frmHyperextensions = New Hyperextensions
    End If
    formTracker.frmHyperextensions.Show()
  End Sub

  Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If formTracker.frmDumbbell_Stiff_Legged_Deadlifts Is Nothing Then
      formTracker.frmDumbbell_Stiff_Legged_Deadlifts = New Dumbbell_Stiff_Legged_Deadlifts
    End If
    formTracker.frmDumbbell_Stiff_Legged_Deadlifts.Show()
  End Sub

  'journal entries--

  Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
    ' The journal sheets use fields separate from the exercise forms, so Deadlifts and
    ' Deadlifts_Sheet are two distinct instances and can be open at the same time.
    If formTracker.frmDeadlifts_Sheet Is Nothing Then
      formTracker.frmDeadlifts_Sheet = New Deadlifts_Sheet
    End If
    formTracker.frmDeadlifts_Sheet.Show()
  End Sub

  Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
    If formTracker.frmGood_Mornings_Sheet Is Nothing Then
      formTracker.frmGood_Mornings_Sheet = New Good_Mornings_Sheet
    End If
    formTracker.frmGood_Mornings_Sheet.Show()
  End Sub

  ''' <summary>
  ''' This follows the same pattern for the hyperextensions sheet. Its instance lives in
  ''' frmHyperextensions_Sheet, not in frmHyperextensions.
  ''' </summary>
  Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
    If formTracker.frmHyperextensions_Sheet Is Nothing Then
      formTracker.frmHyperextensions_Sheet = New Hyperextensions_Sheet
    End If
    formTracker.frmHyperextensions_Sheet.Show()
  End Sub
End Class
