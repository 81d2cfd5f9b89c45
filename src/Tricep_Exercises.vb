' Acts as a hub form: its buttons, picture boxes and menu items each open another form. Each
' opened form is held in an frm-prefixed variable, so later requests reuse that variable. The
' handlers create a form only when its variable is Nothing, then call Show on it. The workout
' wizard is the exception: it is closed and rebuilt on every request.
Partial Public Class Tricep_Exercises

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Any earlier wizard is closed and replaced, so each click shows a newly built wizard instead
    ''' of bringing back the one the user left.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            ' Closing before reassigning keeps the old wizard from staying open next to the new
            ' one once its reference is dropped.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' The first call creates the form, and any later call finds the variable set and only shows
    ''' the same instance again, keeping whatever it held.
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
    ''' This follows the same create-once-then-show pattern, so two clicks give one Cable_Pull_Downs
    ''' window, not two.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If frmCable_Pull_Downs Is Nothing Then
            frmCable_Pull_Downs = New Cable_Pull_Downs
        End If
        frmCable_Pull_Downs.Show()
    End Sub


    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If frmBarbell_Extensions Is Nothing Then
            frmBarbell_Extensions = New Barbell_Extensions
        End If
        frmBarbell_Extensions.Show()
    End Sub

    ''' <summary>
    ''' The picture boxes open sheet forms in the same reuse pattern as the buttons.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If frmReverse_Grip_Pull_Downs_Sheet Is Nothing Then
            frmReverse_Grip_Pull_Downs_Sheet = New Reverse_Grip_Pull_Downs_Sheet
        End If
        frmReverse_Grip_Pull_Downs_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If frmBarbell_Extensions_Sheet Is Nothing Then
            frmBarbell_Extensions_Sheet = New Barbell_Extensions_Sheet
        End If
        frmBarbell_Extensions_Sheet.Show()
    End Sub

    ''' <summary>
    ''' Button1 reuses the stored Tricep_Exercises_All form after its first creation.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If frmTricep_Exercises_All Is Nothing Then
            frmTricep_Exercises_All = New Tricep_Exercises_All
        End If
        frmTricep_Exercises_All.Show()
    End Sub
End Class
