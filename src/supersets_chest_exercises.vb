''' <summary>
''' Serves as a hub for chest superset exercises, where each click handler opens another form
''' through a shared formTracker object that holds one reference per target form. Most handlers
''' create the target form only when its formTracker slot is Nothing and then call Show on whatever
''' the slot holds, so repeated clicks reuse one instance instead of stacking copies. The workout
''' wizard handler differs: it closes any existing wizard and stores a new one before showing it.
''' </summary>
Public Class supersets_chest_exercises

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' An existing wizard is not reused; it is closed and then replaced in its slot, so
            ' each click shows a new WorkoutWizard.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' The shaping form is built on first use, and later calls only show the instance already
    ''' stored in formTracker, so whatever state it holds carries over between clicks.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        Else
            'Else form already exists.
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        Else
            'Else form already exists
        End If
        formTracker.frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        Else
            'Else form elready Exists
        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        Else
            'Else forms already exists
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        Else
            'Else form already exists
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        Else
            'Form exists already. 
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' This uses the same create-once, show-always pattern, applied to the bench press form; a
    ''' second click brings back the stored instance.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If formTracker.frmbenchPress Is Nothing Then
            formTracker.frmbenchPress = New benchPress
        Else
            'Else form already exists
        End If
        formTracker.frmbenchPress.Show()
    End Sub

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click
        If formTracker.frmflyes Is Nothing Then
            formTracker.frmflyes = New flyes
        Else
            'Else form already exists
        End If
        formTracker.frmflyes.Show()
    End Sub

    ''' <summary>
    ''' The picture box opens the bench press sheet through its own slot, kept apart from
    ''' frmbenchPress, so the sheet and the exercise form can both be open.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmBench_Press_Sheet Is Nothing Then
            formTracker.frmBench_Press_Sheet = New Bench_Press_Sheet
        Else
            'Form exists
        End If
        formTracker.frmBench_Press_Sheet.Show()
    End Sub

    ''' <summary>
    ''' The flyes sheet likewise has its own slot, separate from frmflyes.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        If formTracker.frmDumbbell_Flyes_Sheet Is Nothing Then
            formTracker.frmDumbbell_Flyes_Sheet = New Dumbbell_Flyes_Sheet
        Else
            'Form exists
        End If
        formTracker.frmDumbbell_Flyes_Sheet.Show()
    End Sub

    ''' <summary>
    ''' This opens the combined chest exercise list, reusing a stored instance if there is one.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmchest_exercises_all Is Nothing Then
            formTracker.frmchest_exercises_all = New chest_exercises_all
        Else
            'Exercise form exists
        End If
        formTracker.frmchest_exercises_all.Show()
    End Sub

    ''' <summary>
    ''' The empty Else branch only marks the case where the stored help form is reused before Show.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If formTracker.frmhelp_supersets Is Nothing Then
            formTracker.frmhelp_supersets = New help_supersets
        Else
            'Else form already exists
        End If
        formTracker.frmhelp_supersets.Show()
    End Sub

End Class
