''' <summary>
''' Opens other forms from this one: the click handlers for the buttons, picture boxes and menu
''' items each show a different form. Most handlers create their target form only when its form
''' variable is Nothing, then call Show, so repeat clicks reuse the same instance. The first menu
''' handler is the exception: it replaces its form on every click. No state is shared between
''' handlers beyond each one's own form variable.
''' </summary>
Public Class shaping_quad_exercises

    ''' <summary>
    ''' Runs the designer setup first, so the controls and their Handles-bound click events exist
    ''' before the form is used.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Never reuses an existing wizard: any current one is closed and a fresh instance is built, so
    ''' each click starts from a new form state.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Uses the same create-once-then-show rule as the button handlers: the variable keeps its
    ''' instance between calls, so a second call shows the same form rather than making another.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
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
    ''' Each button handler below builds its form only on first use, then calls Show on whatever
    ''' instance the variable holds.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click

        If frmSquats Is Nothing Then
            frmSquats = New Squats
        End If
        frmSquats.Show()

    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If frmLeg_Press Is Nothing Then
            frmLeg_Press = New Leg_Press
        End If
        frmLeg_Press.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If frmLunges Is Nothing Then
            frmLunges = New Lunges
        End If
        frmLunges.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If frmLeg_Extensions Is Nothing Then
            frmLeg_Extensions = New Leg_Extensions
        End If
        frmLeg_Extensions.Show()
    End Sub
    ''' <summary>
    ''' Picture-box clicks open different forms from the buttons, each kept in its own variable, so
    ''' a button's form and a picture box's form can be open at the same time.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If frmSquats_Sheet Is Nothing Then
            frmSquats_Sheet = New Squats_Sheet
        End If
        frmSquats_Sheet.Show()
    End Sub
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If frmLeg_Press_Sheet Is Nothing Then
            frmLeg_Press_Sheet = New Leg_Press_Sheet
        End If
        frmLeg_Press_Sheet.Show()
    End Sub
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If frmLunges_Sheet Is Nothing Then
            frmLunges_Sheet = New Lunges_Sheet
        End If
        frmLunges_Sheet.Show()
    End Sub
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        If frmLeg_Extensions_Sheet Is Nothing Then
            frmLeg_Extensions_Sheet = New Leg_Extensions_Sheet
        End If
        frmLeg_Extensions_Sheet.Show()
    End Sub

    ''' <summary>
    ''' Opens one more form under the same lazy rule; nothing in this class sets any form variable
    ''' back to Nothing.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If frmquad_exercises_all Is Nothing Then
            frmquad_exercises_all = New quad_exercises_all
        End If
        frmquad_exercises_all.Show()
    End Sub
End Class
