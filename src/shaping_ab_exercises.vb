' Acts as a navigation form whose menu items, buttons and picture boxes each open another form.
' Each handler keeps its target form in a reference variable and checks it for Nothing, so at most
' one instance per variable is created and later clicks show that same instance again. The workout
' wizard handler is the one exception: it discards any existing wizard and builds a new one on
' every click.
Partial Public Class shaping_ab_exercises
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' When a wizard already exists, it is closed before its variable is overwritten, so the
        ' old window does not stay open alongside the new one and each click starts the wizard
        ' from its initial state.
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard

        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard

        End If
        frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' From here on, a form is constructed only on the first call, while its variable is still
    ''' Nothing; later calls skip construction and call Show on the stored instance. This handler
    ''' has no Handles clause, so a click reaches it only if it is attached some other way.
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

    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        ' Button handlers follow the same create-once, then show pattern as the menu handlers
        ' above.
        If frmFloor_Crunches Is Nothing Then
            frmFloor_Crunches = New Floor_Crunches
        End If
        frmFloor_Crunches.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If frmLeg_Raises Is Nothing Then
            frmLeg_Raises = New Leg_Raises
        End If
        frmLeg_Raises.Show()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Clicking a picture opens the sheet form that matches it.
        If frmFloor_Crunches_Sheet Is Nothing Then
            frmFloor_Crunches_Sheet = New Floor_Crunches_Sheet
        End If
        frmFloor_Crunches_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If frmLying_Leg_Raises_Sheet Is Nothing Then
            frmLying_Leg_Raises_Sheet = New Lying_Leg_Raises_Sheet
        End If
        frmLying_Leg_Raises_Sheet.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Button1 opens the form listing every ab exercise, again reusing a single instance.
        If frmab_exercises_all Is Nothing Then
            frmab_exercises_all = New ab_exercises_all
        End If
        frmab_exercises_all.Show()
    End Sub
End Class
