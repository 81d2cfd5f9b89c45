' Opens the program's other forms from this form's menu items, buttons and pictures. Each handler
' keeps one shared variable per target form: it creates the form only when that variable is
' Nothing, then shows it, so repeated clicks reuse the same instance. The wizard handler instead
' replaces its form every time.
Option Explicit On 
Option Strict On

Imports System.Data.SqlServerCe


Partial Public Class supersets_shoulder_exercises
    Inherits System.Windows.Forms.Form


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one never reuses an existing wizard, so the wizard always
    ''' reopens in its freshly constructed state.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        If frmWorkoutWizard Is Nothing Then

            frmWorkoutWizard = New WorkoutWizard
            frmWorkoutWizard.Show()

        Else

            ' Closing before reassigning keeps the previous wizard window from staying open beside
            ' the new one.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
            frmWorkoutWizard.Show()

        End If

    End Sub
   
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The same instance is shown on every later call, because the variable is only assigned
        ' while it is Nothing.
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
    ''' The exercise buttons use the same create-once-then-show pattern as the menu handlers.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click

        If frmbarbellPress Is Nothing Then frmbarbellPress = New barbellPress
        frmbarbellPress.Show()

    End Sub

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click

        If frmside_lat_raises Is Nothing Then frmside_lat_raises = New side_lat_raises
        frmside_lat_raises.Show()

    End Sub

    ''' <summary>
    ''' The picture boxes act as buttons, each opening the sheet form for its exercise.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        If frmBarbell_Press_Sheet Is Nothing Then frmBarbell_Press_Sheet = New Barbell_Press_Sheet
        frmBarbell_Press_Sheet.Show()

    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click

        If frmSide_Dumbbell_Raises_Sheet Is Nothing Then frmSide_Dumbbell_Raises_Sheet = New Side_Dumbbell_Raises_Sheet
        frmSide_Dumbbell_Raises_Sheet.Show()

    End Sub

    ''' <summary>
    ''' Opens the form for all shoulder exercises, reusing the instance held in its shared variable.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If frmshoulder_exercises_all Is Nothing Then frmshoulder_exercises_all = New shoulder_exercises_all
        frmshoulder_exercises_all.Show()

    End Sub

    ''' <summary>
    ''' Opens the supersets help form, again creating it only on the first click.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If frmhelp_supersets Is Nothing Then frmhelp_supersets = New help_supersets
        frmhelp_supersets.Show()

    End Sub

End Class
