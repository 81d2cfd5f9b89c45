Imports System.Data.SqlClient
Partial Public Class quad_exercises

    ''' <summary>
    ''' Handlers below attach through Handles clauses on WithEvents fields, so they only take effect
    ''' once InitializeComponent has assigned those controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Home is the only handler here that replaces an existing form instead of reusing it.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        If frmWorkoutWizard Is Nothing Then '//turn on the form if it hasn't been created
            frmWorkoutWizard = New WorkoutWizard
        Else
            ' Close disposes the old home form, so it cannot be shown again. A new instance is
            ' built each time, giving a fresh home screen on every tap.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard

        End If
        frmWorkoutWizard.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then '//turn on the form if it hasn't been created
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then '//turn on the form if it hasn't been created
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then '//turn on the form if it hasn't been created
            frmwts = New wts
        End If
        frmwts.Show()
    End Sub


    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then '//turn on the form if it hasn't been created
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then '//turn on the form if it hasn't been created
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then '//turn on the form if it hasn't been created
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' Each exercise button shows one shared form instance held in a shared variable. Whatever that
    ''' screen holds stays between taps.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If frmSquats Is Nothing Then '//turn on the form if it hasn't been created
            frmSquats = New Squats
        End If
        frmSquats.Show()
    End Sub
    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If frmLeg_Press Is Nothing Then '//turn on the form if it hasn't been created
            frmLeg_Press = New Leg_Press
        End If
        frmLeg_Press.Show()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If frmLunges Is Nothing Then '//turn on the form if it hasn't been created
            frmLunges = New Lunges
        End If
        frmLunges.Show()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If frmLeg_Extensions Is Nothing Then '//turn on the form if it hasn't been created
            frmLeg_Extensions = New Leg_Extensions
        End If
        frmLeg_Extensions.Show()
    End Sub
    ''' <summary>
    ''' Worksheet icons sit on the same rows as the exercise buttons (y 94 to 190, 32 apart). Each
    ''' one opens the journal form for its row's exercise.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If frmSquats_Sheet Is Nothing Then '//turn on the form if it hasn't been created
            frmSquats_Sheet = New Squats_Sheet
        End If
        frmSquats_Sheet.Show()
    End Sub
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If frmLeg_Press_Sheet Is Nothing Then '//turn on the form if it hasn't been created
            frmLeg_Press_Sheet = New Leg_Press_Sheet
        End If
        frmLeg_Press_Sheet.Show()
    End Sub
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If frmLunges_Sheet Is Nothing Then '//turn on the form if it hasn't been created
            frmLunges_Sheet = New Lunges_Sheet
        End If
        frmLunges_Sheet.Show()
    End Sub
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        If frmLeg_Extensions_Sheet Is Nothing Then '//turn on the form if it hasn't been created
            frmLeg_Extensions_Sheet = New Leg_Extensions_Sheet
        End If
        frmLeg_Extensions_Sheet.Show()
    End Sub

    ''' <summary>
    ''' Lists every quadriceps exercise, beyond the four shown on this screen. Like the others, it
    ''' is created once and then reused.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If frmquad_exercises_all Is Nothing Then '//turn on the form if it hasn't been created
            frmquad_exercises_all = New quad_exercises_all
        End If
        frmquad_exercises_all.Show()
    End Sub
End Class
