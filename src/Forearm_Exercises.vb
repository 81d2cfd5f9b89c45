''' <summary>
''' Acts as a navigation form whose click handlers each open another form. Each handler checks a
''' form reference that outlives the click, creates the form only when that reference is Nothing,
''' and then shows it. Later clicks show that same instance again rather than building a new one.
''' The WorkoutWizard handler is the one exception: it closes any existing wizard and replaces it
''' with a fresh instance each time. The only shared state is these form references, so the handlers
''' can run in any order.
''' </summary>
Public Class Forearm_Exercises

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' On the first click the wizard is simply created. After that, the old instance is closed
        ' before a new one is assigned, so the reference only ever points at one live wizard,
        ' which always opens in its initial state.
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard()
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard()
        End If
        frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' The form is created only while its reference is Nothing, so a second call shows the same
    ''' instance and keeps whatever state it already holds.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then
            frmshaping = New shaping()
        End If
        frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy()
        End If
        frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then
            frmwts = New wts()
        End If
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs()
        End If
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos()
        End If
        frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New muscleGain()
        End If
        frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' Same create-once, then show pattern, keyed on its own reference so each target form is
    ''' independent of the others.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If frmWrist_Curls Is Nothing Then
            frmWrist_Curls = New Wrist_Curls()
        End If
        frmWrist_Curls.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If frmHammer_Curls Is Nothing Then
            frmHammer_Curls = New Hammer_Curls()
        End If
        frmHammer_Curls.Show()
    End Sub

    ''' <summary>
    ''' Picture box clicks use the same reuse rule as the buttons.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If frmBarbell_Wrist_Curls_Sheet Is Nothing Then
            frmBarbell_Wrist_Curls_Sheet = New Barbell_Wrist_Curls_Sheet()
        End If
        frmBarbell_Wrist_Curls_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If frmHammer_Curls_Sheet Is Nothing Then
            frmHammer_Curls_Sheet = New Hammer_Curls_Sheet()
        End If
        frmHammer_Curls_Sheet.Show()
    End Sub

    ''' <summary>
    ''' Calling Show on an instance that is already open only displays it again and does not open a
    ''' duplicate window.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If frmForearm_Exercises_All Is Nothing Then
            frmForearm_Exercises_All = New Forearm_Exercises_All()
        End If
        frmForearm_Exercises_All.Show()
    End Sub
End Class
