' Navigation form for forearm exercises: each click handler opens another form and keeps that
' instance in its own shared field on formTracker. Other code that uses formTracker sees the same
' instances. Most handlers create the form only when its field is Nothing and then show it, so
' repeated clicks bring back the same window. The workout wizard handler is the exception: it
' closes any existing wizard and always builds a fresh one.
Option Strict Off
Option Explicit On
Public Class Shaping_Forearm_Exercises
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls named in the Handles clauses below exist only after InitializeComponent runs,
    ''' so it must stay in the constructor before any event can fire.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Unlike the other handlers, an existing wizard is replaced rather than reused, so each
        ' click starts from a new instance without the previous one's state.
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' Closing first leaves only one wizard on screen, because the old reference is about
            ' to be overwritten by the new instance.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The form is created on the first click only; later clicks show the same instance with
        ' whatever state it already holds.
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()

    End Sub
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()

    End Sub
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
    End Sub
    ''' <summary>
    ''' The buttons open the exercise forms, and the picture boxes below open the matching sheet
    ''' forms, each tracked in a separate formTracker field.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If formTracker.frmWrist_Curls Is Nothing Then
            formTracker.frmWrist_Curls = New Wrist_Curls
        End If
        formTracker.frmWrist_Curls.Show()
    End Sub
    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmHammer_Curls Is Nothing Then
            formTracker.frmHammer_Curls = New Hammer_Curls
        End If
        formTracker.frmHammer_Curls.Show()
    End Sub
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmBarbell_Wrist_Curls_Sheet Is Nothing Then
            formTracker.frmBarbell_Wrist_Curls_Sheet = New Barbell_Wrist_Curls_Sheet
        End If
        formTracker.frmBarbell_Wrist_Curls_Sheet.Show()

    End Sub
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If formTracker.frmHammer_Curls_Sheet Is Nothing Then
            formTracker.frmHammer_Curls_Sheet = New Hammer_Curls_Sheet
        End If
        formTracker.frmHammer_Curls_Sheet.Show()

    End Sub
    ''' <summary>
    ''' This handler follows the same create-once, then show pattern for the Forearm_Exercises_All
    ''' form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmForearm_Exercises_All Is Nothing Then
            formTracker.frmForearm_Exercises_All = New Forearm_Exercises_All
        End If
        formTracker.frmForearm_Exercises_All.Show()

    End Sub
End Class
