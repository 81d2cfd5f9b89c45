''' <summary>
''' Navigation form for calf exercises: each button, picture box and menu handler opens another form
''' through a field on the shared formTracker object. Most handlers follow one pattern: create the
''' target form only when its formTracker field is Nothing, store it there, then call Show, so
''' repeated clicks bring up the same instance instead of a new window. The workout wizard handler
''' is the exception, closing any existing wizard and replacing it with a new one. The class keeps
''' no state of its own; every form reference it uses lives in formTracker.
''' </summary>
Public Class gmv_calf_exercises

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Unlike the other handlers, this one never reuses the stored wizard, so each click yields
        ' a new WorkoutWizard instance.
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' The old wizard is closed before its reference is overwritten, so it does not stay on
            ' screen once formTracker points at the new instance.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The form is built only on first request and kept in formTracker, so later calls just
        ' call Show on that same instance.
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
    ''' The two buttons open the standing and seated exercise forms, while the picture boxes below
    ''' open the matching sheet forms.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If formTracker.frmStanding_Calf_Raises Is Nothing Then
            formTracker.frmStanding_Calf_Raises = New Standing_Calf_Raises
        End If
        formTracker.frmStanding_Calf_Raises.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmSeated_Calf_Raises Is Nothing Then
            formTracker.frmSeated_Calf_Raises = New Seated_Calf_Raises
        End If
        formTracker.frmSeated_Calf_Raises.Show()
    End Sub
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmStanding_Calf_Raises_Sheet Is Nothing Then
            formTracker.frmStanding_Calf_Raises_Sheet = New Standing_Calf_Raises_Sheet
        End If
        formTracker.frmStanding_Calf_Raises_Sheet.Show()
    End Sub
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If formTracker.frmSeated_Calf_Raises_Sheet Is Nothing Then
            formTracker.frmSeated_Calf_Raises_Sheet = New Seated_Calf_Raises_Sheet
        End If
        formTracker.frmSeated_Calf_Raises_Sheet.Show()
    End Sub
    ''' <summary>
    ''' Opens the combined calf exercise form using the same create-once, then Show pattern.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmcalf_exercises_all Is Nothing Then
            formTracker.frmcalf_exercises_all = New calf_exercises_all
        End If
        formTracker.frmcalf_exercises_all.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If formTracker.frmhelp_gmv Is Nothing Then
            formTracker.frmhelp_gmv = New help_gmv
        End If
        formTracker.frmhelp_gmv.Show()
    End Sub

End Class
