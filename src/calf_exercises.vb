' Opens the program's other forms from menu items, buttons and picture boxes on this calf-exercise
' form. Each handler keeps one instance per target form in a frm-prefixed variable that is not
' declared in this class, so those references outlive this form. A handler creates the target form
' only when its variable is Nothing, then shows it, so repeated clicks reuse the same instance.
' The workout wizard is the exception: it is closed and rebuilt on every click.
Partial Public Class calf_exercises

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one never reuses a wizard: an existing instance is closed
    ''' before a new one is built, so each click starts with a fresh wizard. Both branches end in
    ''' Exit Sub, so nothing runs after the If.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
            frmWorkoutWizard.Show()
            Exit Sub
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
            frmWorkoutWizard.Show()
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Lazy single instance: a new form is built only on the first click (variable still Nothing),
    ''' and later clicks call Show on that same object.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then
            frmwts = New wts
        End If
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub


    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()
    End Sub


    ''' <summary>
    ''' The standing and seated buttons open exercise forms, while the matching picture boxes below
    ''' open the separate sheet forms.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If frmStanding_Calf_Raises Is Nothing Then
            frmStanding_Calf_Raises = New Standing_Calf_Raises
        End If
        frmStanding_Calf_Raises.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If frmSeated_Calf_Raises Is Nothing Then
            frmSeated_Calf_Raises = New Seated_Calf_Raises
        End If
        frmSeated_Calf_Raises.Show()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If frmStanding_Calf_Raises_Sheet Is Nothing Then
            frmStanding_Calf_Raises_Sheet = New Standing_Calf_Raises_Sheet
        End If
        frmStanding_Calf_Raises_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If frmSeated_Calf_Raises_Sheet Is Nothing Then
            frmSeated_Calf_Raises_Sheet = New Seated_Calf_Raises_Sheet
        End If
        frmSeated_Calf_Raises_Sheet.Show()
    End Sub

    ''' <summary>
    ''' Follows the same reuse rule as the others.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If frmcalf_exercises_all Is Nothing Then
            frmcalf_exercises_all = New calf_exercises_all
        End If
        frmcalf_exercises_all.Show()
    End Sub

End Class
