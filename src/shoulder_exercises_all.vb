' Acts as a navigation hub for shoulder exercises, where each button, picture box or menu item
' opens another form. All handlers share state through formTracker, whose fields hold one instance
' per target form. A handler creates its form only when that field is Nothing and otherwise shows
' the stored instance, so repeated clicks reuse the same window and keep its state. MenuItem1 is
' the exception: it closes any existing WorkoutWizard and always shows a fresh one. Only the
' PictureBox2 handler also brings its form to the front; the rest just call Show.
Partial Public Class shoulder_exercises_all

    Public Sub New()
        ' The base Form constructor runs before InitializeComponent, so the controls are built on
        ' a fully constructed form, and the Handles clauses below attach once InitializeComponent
        ' assigns those controls.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one never reuses the stored wizard: any existing instance is
    ''' closed and replaced, so each click starts from a new, unfilled wizard. Both branches leave
    ''' the field non-Nothing, which the Show call relies on.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then 'changed to frmWorkoutWizard from WorkoutWizard just to keep variable declarations straight
            formTracker.frmWorkoutWizard = New WorkoutWizard() 'frmWorkoutWizard represents a set of a form called WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        End If
        formTracker.frmWorkoutWizard.Show() 'frmWorkoutWizard represents a set of a form called WorkoutWizard
    End Sub

    ''' <summary>
    ''' Creates the shaping form on first use and stores it in formTracker, so later calls show that
    ''' same instance; the menu handlers that follow repeat this pattern for their own forms.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping()
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy()
        End If
        formTracker.frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts()
        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs()
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos()
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain()
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' Each Button handler opens the form for one exercise, creating it at most once per stored
    ''' reference; a second click on Button138 finds frmbarbellPress already set and only calls Show
    ''' again.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If formTracker.frmbarbellPress Is Nothing Then
            formTracker.frmbarbellPress = New barbellPress()
        End If
        formTracker.frmbarbellPress.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmrear_dumbell_raises Is Nothing Then
            formTracker.frmrear_dumbell_raises = New rear_dumbell_raises()
        End If
        formTracker.frmrear_dumbell_raises.Show()
    End Sub

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click
        If formTracker.frmside_lat_raises Is Nothing Then
            formTracker.frmside_lat_raises = New side_lat_raises()
        End If
        formTracker.frmside_lat_raises.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmDumbbell_Presses Is Nothing Then
            formTracker.frmDumbbell_Presses = New Dumbbell_Presses()
        End If
        formTracker.frmDumbbell_Presses.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If formTracker.frmFront_Dumbbell_Raises Is Nothing Then
            formTracker.frmFront_Dumbbell_Raises = New Front_Dumbbell_Raises()
        End If
        formTracker.frmFront_Dumbbell_Raises.Show()
    End Sub
    ''' <summary>
    ''' Opens the second page of shoulder exercises. Show on an instance that is already visible may
    ''' leave it behind this form, so BringToFront raises it on repeat clicks.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmshoulder_exercises_allp2 Is Nothing Then
            formTracker.frmshoulder_exercises_allp2 = New shoulder_exercises_allp2()
        End If
        formTracker.frmshoulder_exercises_allp2.Show()
        formTracker.frmshoulder_exercises_allp2.BringToFront()
    End Sub
    ''' <summary>
    ''' The PictureBox handlers open the sheet form for the matching exercise, following the same
    ''' create-once, show-again rule as the buttons.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If formTracker.frmBarbell_Press_Sheet Is Nothing Then
            formTracker.frmBarbell_Press_Sheet = New Barbell_Press_Sheet()
        End If
        formTracker.frmBarbell_Press_Sheet.Show()
    End Sub
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If formTracker.frmRear_Dumbbell_Raises_Sheet Is Nothing Then
            formTracker.frmRear_Dumbbell_Raises_Sheet = New Rear_Dumbbell_Raises_Sheet()
        End If
        formTracker.frmRear_Dumbbell_Raises_Sheet.Show()
    End Sub
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If formTracker.frmSide_Dumbbell_Raises_Sheet Is Nothing Then
            formTracker.frmSide_Dumbbell_Raises_Sheet = New Side_Dumbbell_Raises_Sheet()
        End If
        formTracker.frmSide_Dumbbell_Raises_Sheet.Show()
    End Sub
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        If formTracker.frmDumbbell_Presses_Sheet Is Nothing Then
            formTracker.frmDumbbell_Presses_Sheet = New Dumbbell_Presses_Sheet()
        End If
        formTracker.frmDumbbell_Presses_Sheet.Show()
    End Sub
    ''' <summary>
    ''' Nothing here resets frmFront_Dumbbell_Raises_Sheet, so the instance created on the first
    ''' click is the one shown on every later click.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        If formTracker.frmFront_Dumbbell_Raises_Sheet Is Nothing Then
            formTracker.frmFront_Dumbbell_Raises_Sheet = New Front_Dumbbell_Raises_Sheet()
        End If
        formTracker.frmFront_Dumbbell_Raises_Sheet.Show()
    End Sub

End Class
