Public Class Saving_and_Viewing_Workouts

    ''' <summary>
    ''' A VB constructor must call MyBase.New first, so the base Form is set up before
    ''' InitializeComponent adds the designer's controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Unlike the other handlers, Home always gives a new Workout Wizard: any existing instance is
    ''' closed and replaced, so the wizard opens in its starting state rather than keeping earlier
    ''' input.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        'Frome clicking on Home, go to form Workout Wizard
        If frmWorkoutWizard Is Nothing = True Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            ' The old wizard is closed before its reference is overwritten, so it does not stay on
            ' screen beside the new one.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If

        frmWorkoutWizard.Show()

    End Sub


    ''' <summary>
    ''' Each handler from here on follows one pattern: create the target form only while its
    ''' reference is Nothing, then Show it, so repeated clicks reuse one instance and keep its
    ''' state.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Frome clicking on anatomy, go to form anatomy 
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
        'Frome clicking on Training Logs, go to form Training Logs 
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
        If frmMuscleGain Is Nothing = True Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()

    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmGetting_Started Is Nothing Then
            frmGetting_Started = New Getting_Started
        End If
        frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmFaqs Is Nothing Then
            frmFaqs = New Faqs
        End If
        frmFaqs.Show()
    End Sub

    ''' <summary>
    ''' Opens this same form type through frmSaving_and_Viewing_Workouts; the instance held there
    ''' need not be the one running this handler.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmSaving_and_Viewing_Workouts Is Nothing Then
            frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        frmSaving_and_Viewing_Workouts.Show()
    End Sub

End Class
