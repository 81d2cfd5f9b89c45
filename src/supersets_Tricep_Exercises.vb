''' <summary>
''' Opens other forms of the program on demand from menu items, buttons and picture boxes. Each
''' handler checks a form variable that this class does not declare itself, creates the form only
''' when that variable is Nothing, and then calls Show. Repeated clicks therefore reuse one instance
''' and leave its state as the user left it. The workout wizard item is the exception: it closes any
''' existing wizard and always builds a new one. The handlers are independent, so no call order
''' between them is needed.
''' </summary>
Public Class supersets_Tricep_Exercises

    ''' <summary>
    ''' The handlers rely on InitializeComponent having created their controls before any click can
    ''' arrive.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' The wizard is closed and replaced rather than reused, so each click starts it from a
        ' fresh state.
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub


    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' On the first call the form is created; on later calls only Show runs on the existing
        ' instance.
        If frmshaping Is Nothing Then frmshaping = New shaping
        frmshaping.Show()
    End Sub


    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then frmanatomy = New anatomy
        frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then frmwts = New wts
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then frmtraininglogs = New traininglogs
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then frmexDemos = New exDemos
        frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then frmMuscleGain = New musclegain
        frmMuscleGain.Show()
    End Sub
    ''' <summary>
    ''' The buttons and picture boxes use the same create-once pattern, with each control tied to
    ''' its own form variable and form type.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button138.Click

        If frmCable_Pull_Downs Is Nothing Then
            frmCable_Pull_Downs = New Cable_Pull_Downs
        End If
        frmCable_Pull_Downs.Show()

    End Sub
    Private Sub Button140_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button140.Click

        If frmBarbell_Extensions Is Nothing Then
            frmBarbell_Extensions = New Barbell_Extensions
        End If
        frmBarbell_Extensions.Show()
    End Sub
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If frmReverse_Grip_Pull_Downs_Sheet Is Nothing Then
            frmReverse_Grip_Pull_Downs_Sheet = New Reverse_Grip_Pull_Downs_Sheet
        End If
        frmReverse_Grip_Pull_Downs_Sheet.Show()
    End Sub
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If frmBarbell_Extensions_Sheet Is Nothing Then
            frmBarbell_Extensions_Sheet = New Barbell_Extensions_Sheet
        End If
        frmBarbell_Extensions_Sheet.Show()
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If frmTricep_Exercises_All Is Nothing Then frmTricep_Exercises_All = New Tricep_Exercises_All
        frmTricep_Exercises_All.Show()
    End Sub

    ''' <summary>
    ''' The superset help form is also built only on first use and then shown again on later clicks.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If frmhelp_supersets Is Nothing Then
            frmhelp_supersets = New help_supersets
        End If
        frmhelp_supersets.Show()

    End Sub
End Class
