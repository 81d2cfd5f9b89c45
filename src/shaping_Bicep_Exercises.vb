''' <summary>
''' Lets the user open the program's other forms from this form's menu items, buttons and pictures.
''' Most handlers create their target form only when its variable, which is declared outside this
''' class, is still Nothing, and then call Show, so later clicks reuse and re-show that same
''' instance. The workout wizard item instead closes any existing wizard and shows a new one.
''' Handlers that have no Handles clause are never subscribed to an event by this class.
''' </summary>
Public Class shaping_Bicep_Exercises
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Building a new WorkoutWizard on every click means each click starts a wizard with fresh
    ''' state. Replacing the instance also matters because a modeless form that has been closed is
    ''' disposed and cannot be shown again.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard()
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard()
        End If
        frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' With no Handles clause, this method does nothing until some code attaches it to an event,
    ''' for example with AddHandler.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then frmshaping = New shaping
        frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then frmanatomy = New anatomy
        frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then frmwts = New wts
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then frmtraininglogs = New traininglogs
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then frmexDemos = New exDemos
        frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then frmMuscleGain = New musclegain
        frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' The curls form is created on the first click only. Later clicks call Show on the same
    ''' instance, so any state it holds carries over between clicks.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button138.Click
        If frmStanding_Barbell_Curls Is Nothing Then
            frmStanding_Barbell_Curls = New Standing_Barbell_Curls()
        End If
        frmStanding_Barbell_Curls.Show()
    End Sub

    Private Sub Button143_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmChins Is Nothing Then
            frmChins = New Chins()
        End If
        frmChins.Show()
    End Sub

    Private Sub Button142_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmSeated_Cable_Rows Is Nothing Then
            frmSeated_Cable_Rows = New Seated_Cable_Rows()
        End If
        frmSeated_Cable_Rows.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button140.Click
        If frmSeated_Dumbbell_Curls Is Nothing Then
            frmSeated_Dumbbell_Curls = New Seated_Dumbbell_Curls()
        End If
        frmSeated_Dumbbell_Curls.Show()
    End Sub

    ''' <summary>
    ''' The picture opens the matching sheet form. It is kept in its own variable, so the sheet and
    ''' the exercise window can be open at the same time.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If frmStanding_Barbell_Curls_Sheet Is Nothing Then
            frmStanding_Barbell_Curls_Sheet = New Standing_Barbell_Curls_Sheet()
        End If
        frmStanding_Barbell_Curls_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If frmSeated_Dumbbell_Curls_Sheet Is Nothing Then
            frmSeated_Dumbbell_Curls_Sheet = New Seated_Dumbbell_Curls_Sheet
        End If
        frmSeated_Dumbbell_Curls_Sheet.Show()
    End Sub

    ''' <summary>
    ''' This follows the same create-once-then-Show rule for the form that lists all the bicep
    ''' exercises.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If frmbicep_exercises_all Is Nothing Then
            frmbicep_exercises_all = New bicep_exercises_all
        End If
        frmbicep_exercises_all.Show()
    End Sub
End Class
