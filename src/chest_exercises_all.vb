' Opens the related workout, reference and exercise forms from this page's menu items, buttons and
' pictures. Each form instance lives in its own field on formTracker, so every other page that
' uses the same field shares that window. Almost every handler follows one lazy pattern. On the
' first request it constructs the form and stores it, and every later request calls Show on the
' stored instance, so that window keeps its state between clicks. MenuItem1 is the exception,
' because it replaces the wizard instead of reusing it. PictureBox2 also raises its form to the
' top.
Partial Public Class chest_exercises_all

    ''' <summary>
    ''' The base Form must be constructed before InitializeComponent creates the controls, because
    ''' assigning those controls is what connects the Handles clauses below.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one always gives a fresh WorkoutWizard, so any progress in a
    ''' wizard that is already open is discarded.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If (formTracker.frmWorkoutWizard Is Nothing) Then
            formTracker.frmWorkoutWizard = New WorkoutWizard()
            formTracker.frmWorkoutWizard.Show()
        Else
            ' The old wizard is closed before the field is overwritten, so only one wizard window
            ' is left open and the field refers to the one that is visible.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard()
            formTracker.frmWorkoutWizard.Show()

        End If
    End Sub
    ''' <summary>
    ''' Shows the same pattern as the other handlers. The first click creates and stores the form,
    ''' and later clicks only call Show on the stored instance, so any data entered there is kept.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmshaping Is Nothing) Then
            formTracker.frmshaping = New shaping()
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmanatomy Is Nothing) Then
            formTracker.frmanatomy = New anatomy()
        End If
        formTracker.frmanatomy.Show()
    End Sub
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmwts Is Nothing) Then
            formTracker.frmwts = New wts()
        End If
        formTracker.frmwts.Show()
    End Sub
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmtraininglogs Is Nothing) Then
            formTracker.frmtraininglogs = New traininglogs()
        End If
        formTracker.frmtraininglogs.Show()
    End Sub
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmexDemos Is Nothing) Then
            formTracker.frmexDemos = New exDemos()
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmMuscleGain Is Nothing) Then
            formTracker.frmMuscleGain = New musclegain()
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' Each exercise button has its own formTracker field, so the different exercise forms can be
    ''' open side by side while each one has at most a single instance.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If (formTracker.frmbenchPress Is Nothing) Then
            formTracker.frmbenchPress = New benchPress()
        End If
        formTracker.frmbenchPress.Show()
    End Sub

    Private Sub Button143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button143.Click

        If (formTracker.frmdeclineBenchPress Is Nothing) Then
            formTracker.frmdeclineBenchPress = New declineBenchPress()
        End If
        formTracker.frmdeclineBenchPress.Show()
    End Sub

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click

        If (formTracker.frmflyes Is Nothing) Then
            formTracker.frmflyes = New flyes()
        End If
        formTracker.frmflyes.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If (formTracker.frmInclineBenchPress Is Nothing) Then
            formTracker.frmInclineBenchPress = New InclineBenchPress()
        End If
        formTracker.frmInclineBenchPress.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If (formTracker.frmCable_Crossovers Is Nothing) Then
            formTracker.frmCable_Crossovers = New Cable_Crossovers()
        End If
        formTracker.frmCable_Crossovers.Show()
    End Sub

    ''' <summary>
    ''' If this page is opened again after the form already exists, Show alone would leave it where
    ''' it sits behind other windows.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If (formTracker.frmchest_exercises_all_p2 Is Nothing) Then
            formTracker.frmchest_exercises_all_p2 = New chest_exercises_all_p2()
        End If
        formTracker.frmchest_exercises_all_p2.Show()
        ' BringToFront moves the second chest page above other windows, so the click visibly
        ' switches pages even when that form was already open.
        formTracker.frmchest_exercises_all_p2.BringToFront()

    End Sub
    ''' <summary>
    ''' The sheet forms use fields separate from the matching exercise forms. For example,
    ''' benchPress and Bench_Press_Sheet are independent windows that can both be open.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If (formTracker.frmBench_Press_Sheet Is Nothing) Then
            formTracker.frmBench_Press_Sheet = New Bench_Press_Sheet()
        End If
        formTracker.frmBench_Press_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If (formTracker.frmIncline_Bench_Press_Sheet Is Nothing) Then
            formTracker.frmIncline_Bench_Press_Sheet = New Incline_Bench_Press_Sheet()
        End If
        formTracker.frmIncline_Bench_Press_Sheet.Show()

    End Sub
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If (formTracker.frmDumbbell_Flyes_Sheet Is Nothing) Then
            formTracker.frmDumbbell_Flyes_Sheet = New Dumbbell_Flyes_Sheet()
        End If
        formTracker.frmDumbbell_Flyes_Sheet.Show()

    End Sub
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        If (formTracker.frmDecline_Bench_Press_Sheet Is Nothing) Then
            formTracker.frmDecline_Bench_Press_Sheet = New Decline_Bench_Press_Sheet()
        End If
        formTracker.frmDecline_Bench_Press_Sheet.Show()

    End Sub
    ''' <summary>
    ''' The last of the picture handlers creates the cable crossovers sheet on the first click and
    ''' reuses it after that, just like the handlers above.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        If (formTracker.frmCable_Crossovers_Sheet Is Nothing) Then
            formTracker.frmCable_Crossovers_Sheet = New Cable_Crossovers_Sheet()
        End If
        formTracker.frmCable_Crossovers_Sheet.Show()

    End Sub


End Class
