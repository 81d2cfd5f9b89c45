' A menu of calf exercises in which each handler opens another form through a frm-prefixed
' variable. For every form except the wizard, that variable is set only when it is Nothing, so the
' first click creates the form and later clicks show the same instance again. The wizard handler
' is the exception: it always discards the current wizard and builds a new one. The handlers share
' nothing but these form variables.
Partial Public Class supersets_calf_exercises

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one never reuses an existing instance. Any current wizard is
    ''' closed and replaced, so each click shows a WorkoutWizard built fresh by its constructor.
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
    ''' The shaping form is created on the first call only. Later calls only call Show on that same
    ''' instance, so whatever state it holds carries over between openings.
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
    ''' The button handlers and picture-box handlers open different forms for each exercise.
    ''' Button138 opens Standing_Calf_Raises, while PictureBox2 opens its separate _Sheet form.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If frmStanding_Calf_Raises Is Nothing Then
            frmStanding_Calf_Raises = New Standing_Calf_Raises
        End If
        frmStanding_Calf_Raises.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If frmSeated_Calf_Raises Is Nothing Then
            frmSeated_Calf_Raises = New Seated_Calf_Raises
        End If
        frmSeated_Calf_Raises.Show()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If frmStanding_Calf_Raises_Sheet Is Nothing Then
            frmStanding_Calf_Raises_Sheet = New Standing_Calf_Raises_Sheet
        End If
        frmStanding_Calf_Raises_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If frmSeated_Calf_Raises_Sheet Is Nothing Then
            frmSeated_Calf_Raises_Sheet = New Seated_Calf_Raises_Sheet
        End If
        frmSeated_Calf_Raises_Sheet.Show()
    End Sub

    ''' <summary>
    ''' Opens the calf_exercises_all form, using the same create-once pattern as the other handlers.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If frmcalf_exercises_all Is Nothing Then
            frmcalf_exercises_all = New calf_exercises_all
        End If
        frmcalf_exercises_all.Show()
    End Sub

    ''' <summary>
    ''' Opens the supersets help form. It is created on the first click and reused after that.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If frmhelp_supersets Is Nothing Then
            frmhelp_supersets = New help_supersets()
        End If
        frmhelp_supersets.Show()
    End Sub

End Class
