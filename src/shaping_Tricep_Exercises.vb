''' <summary>
''' A form that acts as a hub, opening other forms from its menu items, buttons and picture boxes.
''' Each handler keeps one instance per target form in a frm-prefixed variable declared outside this
''' class. It creates that instance only when the variable is Nothing, then calls Show, so later
''' clicks bring up the same object. The workout wizard handler is the exception: it always replaces
''' its instance.
''' </summary>
Public Class shaping_Tricep_Exercises

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' The wizard is never reused. Any existing instance is closed and a new one is assigned,
        ' so each click starts from a freshly constructed wizard.
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The instance is created only while the variable is Nothing. A second click skips the New
        ' and shows the form already stored, so no duplicate copy is opened.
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
    ''' Buttons open individual exercise forms, using the same create-once-then-show rule as the
    ''' menu handlers.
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
    ''' The picture boxes open the _Sheet forms, which are kept in variables separate from the forms
    ''' the buttons open.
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
    ''' Tricep_Exercises_All is likewise created once and reused on later clicks.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If frmTricep_Exercises_All Is Nothing Then
            frmTricep_Exercises_All = New Tricep_Exercises_All
        End If
        frmTricep_Exercises_All.Show()
    End Sub
End Class
