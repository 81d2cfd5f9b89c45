' Acts as a navigation form: its menu items, buttons and picture boxes each open another form of
' the program. Each target form is held in its own frm-prefixed variable that this class reads and
' assigns but does not declare. Most handlers create that form on first use and call Show on the
' same instance afterwards. The wizard menu item instead closes and replaces its form on every
' click.
Option Strict Off
Option Explicit On 
Public Class gmv_Tricep_Exercises

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one never reuses the wizard: if one already exists it is
    ''' closed and a new one is created, so each click starts a fresh wizard. frmWorkoutWizard is
    ''' never set back to Nothing here, so every click after the first takes the Else branch.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
            frmWorkoutWizard.Show()
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
            frmWorkoutWizard.Show()
        End If
    End Sub

    ''' <summary>
    ''' The form is created only while its variable is Nothing, and the same instance is then shown
    ''' on every later call; each handler below follows this create-once pattern with its own
    ''' variable.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()
    End Sub


    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then
            frmwts = New wts
        End If
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' The exercise buttons use the same create-once-then-Show pattern as the menu handlers above.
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
    ''' Clicking a picture opens the matching sheet form, created on the first click and shown again
    ''' on later clicks.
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

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If frmTricep_Exercises_All Is Nothing Then
            frmTricep_Exercises_All = New Tricep_Exercises_All
        End If
        frmTricep_Exercises_All.Show()
    End Sub

    ''' <summary>
    ''' The help form is created on the first click and the same instance is shown on later clicks.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If frmhelp_gmv Is Nothing Then
            frmhelp_gmv = New help_gmv
        End If
        frmhelp_gmv.Show()
    End Sub
End Class
