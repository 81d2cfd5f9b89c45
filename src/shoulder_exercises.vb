' Acts as a navigation hub. Menu items, buttons and picture boxes each open another form, keeping
' it in a field that is created on the first click and reused on later clicks. The workout wizard
' entry is the exception: it closes any existing wizard and builds a new one each time. The
' constructor must build the controls before any of these click handlers can run.
Partial Public Class shoulder_exercises

    ''' <summary>
    ''' The controls named in the Handles clauses below are created inside InitializeComponent, so
    ''' no click can reach a handler until it has run.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " navigational menu "
    ''' <summary>
    ''' Unlike every other handler here, this one never reuses an earlier wizard, so each click
    ''' shows a wizard in its starting state.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        'action for frmWorkoutWizard
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard()
        Else
            ' Close runs before the field is overwritten so the previous wizard window does not
            ' stay open after this field stops referring to it.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard()
        End If
        frmWorkoutWizard.Show()
    End Sub
    ''' <summary>
    ''' Creates the form only while the field is Nothing. Later calls just Show the same instance,
    ''' so these handlers never make a second copy.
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
#End Region

    ''' <summary>
    ''' The exercise buttons 138, 140 and 142 each open their own exercise form, created once and
    ''' shown again on later clicks.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If frmbarbellPress Is Nothing Then
            frmbarbellPress = New barbellPress()
        End If
        frmbarbellPress.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If frmrear_dumbell_raises Is Nothing Then
            frmrear_dumbell_raises = New rear_dumbell_raises()
        End If
        frmrear_dumbell_raises.Show()
    End Sub

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click
        If frmside_lat_raises Is Nothing Then
            frmside_lat_raises = New side_lat_raises()
        End If
        frmside_lat_raises.Show()
    End Sub

    ''' <summary>
    ''' Each picture box opens the sheet form matching its exercise, using the same create-once rule
    ''' as the buttons.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If frmBarbell_Press_Sheet Is Nothing Then
            frmBarbell_Press_Sheet = New Barbell_Press_Sheet()
        End If
        frmBarbell_Press_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If frmRear_Dumbbell_Raises_Sheet Is Nothing Then
            frmRear_Dumbbell_Raises_Sheet = New Rear_Dumbbell_Raises_Sheet()
        End If
        frmRear_Dumbbell_Raises_Sheet.Show()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If frmSide_Dumbbell_Raises_Sheet Is Nothing Then
            frmSide_Dumbbell_Raises_Sheet = New Side_Dumbbell_Raises_Sheet()
        End If
        frmSide_Dumbbell_Raises_Sheet.Show()
    End Sub

    ''' <summary>
    ''' Opens the form listing all shoulder exercises, built on the first click and reused
    ''' afterwards.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If frmshoulder_exercises_all Is Nothing Then
            frmshoulder_exercises_all = New shoulder_exercises_all()
        End If
        frmshoulder_exercises_all.Show()
    End Sub

End Class
