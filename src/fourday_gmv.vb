''' <summary>
''' A Windows form acting as the hub of a four-day muscle-gain plan: clicks either swap which of two
''' panels sits on top or open other forms such as exercise lists, a wizard and a routine overview.
''' Each opened form is kept in a shared variable that is created on first use and reused by later
''' clicks, so a repeated click shows the same window again. On load a combo box is filled with
''' routine names. Picking one runs gotoRoutine, which closes any earlier copy of that routine's
''' form and shows a new one.
''' </summary>
Public Class fourday_gmv
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The wizard is always rebuilt. An existing instance is closed and replaced before Show, so
    ''' the wizard opens in its starting state rather than where the user left it.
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
    ''' This handler and the other MenuItem handlers below use a create-once pattern. A form is
    ''' built only while its variable is Nothing, and every later call shows that same object.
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
    ''' BringToFront moves a panel to the top of its container's z-order. The panel brought forward
    ''' most recently covers the other one, so these two pictures switch between the two panels.
    ''' </summary>
    Private Sub PictureBox21_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox21.Click
        Me.panel_fourday_musclegainB.BringToFront()
    End Sub

    Private Sub PictureBox22_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox22.Click
        Me.panel_fourday_musclegain.BringToFront()
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        If frmgmv_chest_exercises Is Nothing Then
            frmgmv_chest_exercises = New gmv_chest_exercises
        End If
        frmgmv_chest_exercises.Show()
    End Sub

    ''' <summary>
    ''' Each exercise button follows the same rule: build the form on first click, then show that
    ''' instance.
    ''' </summary>
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        If frmgmv_Shoulder_exercises Is Nothing Then
            frmgmv_Shoulder_exercises = New gmv_Shoulder_exercises
        End If
        frmgmv_Shoulder_exercises.Show()
    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        If frmgmv_calf_exercises Is Nothing Then
            frmgmv_calf_exercises = New gmv_calf_exercises
        End If
        frmgmv_calf_exercises.Show()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        If frmgmv_quad_exercises Is Nothing Then
            frmgmv_quad_exercises = New gmv_quad_exercises
        End If
        frmgmv_quad_exercises.Show()
    End Sub

    ''' <summary>
    ''' Button25 and Button30 share frmgmv_calf_exercises, so either button brings up the same calf
    ''' window.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        If frmgmv_calf_exercises Is Nothing Then
            frmgmv_calf_exercises = New gmv_calf_exercises
        End If
        frmgmv_calf_exercises.Show()
    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        If frmgmv_Hamstring_Exercises Is Nothing Then
            frmgmv_Hamstring_Exercises = New gmv_Hamstring_Exercises
        End If
        frmgmv_Hamstring_Exercises.Show()
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        If frmgmv_ab_exercises Is Nothing Then
            frmgmv_ab_exercises = New gmv_ab_exercises
        End If
        frmgmv_ab_exercises.Show()
    End Sub

    ''' <summary>
    ''' Button31 and Button24 share frmgmv_ab_exercises in the same way.
    ''' </summary>
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        If frmgmv_ab_exercises Is Nothing Then
            frmgmv_ab_exercises = New gmv_ab_exercises
        End If
        frmgmv_ab_exercises.Show()
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        If frmgmv_Back_exercises Is Nothing Then
            frmgmv_Back_exercises = New gmv_Back_exercises
        End If
        frmgmv_Back_exercises.Show()
    End Sub

    Private Sub Button54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button54.Click
        If frmgmv_Bicep_Exercises Is Nothing Then
            frmgmv_Bicep_Exercises = New gmv_Bicep_Exercises
        End If
        frmgmv_Bicep_Exercises.Show()
    End Sub

    Private Sub Button53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button53.Click
        If frmgmv_Tricep_Exercises Is Nothing Then
            frmgmv_Tricep_Exercises = New gmv_Tricep_Exercises
        End If
        frmgmv_Tricep_Exercises.Show()
    End Sub

    Private Sub routineOverviewBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles routineOverviewBtn.Click
        If frmroutine_overview Is Nothing Then
            frmroutine_overview = New routine_overview
        End If
        frmroutine_overview.Show()
    End Sub

    Private Sub fourday_gmv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo box is filled here, before the user can see or pick from it.
        loadRoutines()
    End Sub

    Public Sub loadRoutines()
        ' Entry 0 is a placeholder that matches no branch in gotoRoutine. Items are appended
        ' rather than replaced, so each call to loadRoutines adds all three entries again.
        cmbRoutines.Items.Add("--Change Routine--")
        cmbRoutines.Items.Add("Basic Routine")
        cmbRoutines.Items.Add("Supersets")
        ' Moving the selection from -1 to 0 raises SelectedIndexChanged. gotoRoutine then runs
        ' with the text "--Change Routine--", matches nothing, and no routine form opens at load.
        cmbRoutines.SelectedIndex = 0
    End Sub

    Private Sub cmbRoutines_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRoutines.SelectedIndexChanged
        gotoRoutine()
    End Sub

    ''' <summary>
    ''' The routine is chosen by the combo's displayed text, not its index. Only the "Basic Routine"
    ''' and "Supersets" branches have bodies. For example, selecting index 2 gives the text
    ''' "Supersets", which closes any open supersets form and shows a new one.
    ''' </summary>
    Public Sub gotoRoutine()
        If cmbRoutines.Text = "Basic Routine" Then
            ' An earlier routine form is closed before a new one is made, so reselecting a routine
            ' never leaves two copies open.
            If Not frmfourday_musclegain Is Nothing Then
                frmfourday_musclegain.Close()
                frmfourday_musclegain = New fourday_musclegain
            Else
                frmfourday_musclegain = New fourday_musclegain
            End If
            frmfourday_musclegain.Show()
        End If

        ' These three names are not among the items loadRoutines adds, and their branches are
        ' empty.
        If cmbRoutines.Text = "Drop Sets" Then
        End If

        If cmbRoutines.Text = "German Volume Training" Then
        End If

        If cmbRoutines.Text = "Rest-Pause" Then
        End If

        If cmbRoutines.Text = "Supersets" Then
            If Not frmfourday_supersets Is Nothing Then
                frmfourday_supersets.Close()
                frmfourday_supersets = New fourday_supersets
            Else
                frmfourday_supersets = New fourday_supersets
            End If
            frmfourday_supersets.Show()
        End If
    End Sub

End Class
