' Form whose click handlers each open another screen of the program, keeping one instance per
' screen in shared form variables that outlive this form. Most handlers create the target form
' only when its variable is Nothing and otherwise show the existing instance, so repeated clicks
' reuse one window; the workout wizard alone is rebuilt on every click.
Imports system.Data.SqlServerCe
Imports system.Drawing.Printing

Public Class Traps_Exercises_Allp2

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Any wizard already held is closed and replaced, so each click starts from a new
    ''' WorkoutWizard instead of resuming the earlier instance's state.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard()
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard()
        End If
        frmWorkoutWizard.Show()
    End Sub
    ''' <summary>
    ''' Same lazy pattern as the other screens: the form is built on first use and the one instance
    ''' is shown again afterwards.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then
            frmshaping = New shaping()
        End If
        frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy()
        End If
        frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then
            frmwts = New wts()
        End If
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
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

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain()
        End If
        frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' The first click builds the shrugs form; later clicks call Show on that same object rather
    ''' than making another.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If frmDumbbell_Shrugs Is Nothing Then
            frmDumbbell_Shrugs = New Dumbbell_Shrugs()
        End If
        frmDumbbell_Shrugs.Show()
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this also calls BringToFront, so an instance already open behind
    ''' other windows is raised to the top.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If frmTraps_Exercises_All Is Nothing Then
            frmTraps_Exercises_All = New Traps_Exercises_All()
        End If
        frmTraps_Exercises_All.Show()
        frmTraps_Exercises_All.BringToFront()
    End Sub

    ''' <summary>
    ''' Reuses a single sheet instance, created only while the variable is still Nothing.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If frmDumbbell_Shrugs_Sheet Is Nothing Then
            frmDumbbell_Shrugs_Sheet = New Dumbbell_Shrugs_Sheet()
        End If
        frmDumbbell_Shrugs_Sheet.Show()
    End Sub
End Class
