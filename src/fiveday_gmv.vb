' A Windows Forms screen that opens other forms from menu items and buttons and switches between
' two panels that share one spot on the form. Most handlers create their form the first time and
' show that same instance on later clicks. The wizard handler and gotoRoutine instead close any
' earlier instance and show a new one. On load, loadRoutines fills cmbRoutines, and each later
' change of selection goes through gotoRoutine to open the routine form that matches the chosen
' text.
Option Explicit On 
Option Strict On

Public Class fiveday_gmv

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Closing the old wizard before making a new one means each click shows a fresh wizard, so
    ''' nothing entered in an earlier one is carried over.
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
    ''' Unlike MenuItem1, this creates the form only when the variable is Nothing, so later calls
    ''' show the same instance with its state kept.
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
    ''' Both panels sit in the same place, so bringing one to the front hides the other;
    ''' PictureBox26 does the reverse.
    ''' </summary>
    Private Sub PictureBox25_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox25.Click
        panel_fiveday2_musclegain.BringToFront()
    End Sub
    Private Sub PictureBox26_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox26.Click
        panel_fiveday_musclegain.BringToFront()
    End Sub
    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        If frmgmv_chest_exercises Is Nothing Then
            frmgmv_chest_exercises = New gmv_chest_exercises
        End If

        frmgmv_chest_exercises.Show()

    End Sub
    Private Sub Button47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button47.Click
        If frmgmv_Shoulder_exercises Is Nothing Then
            frmgmv_Shoulder_exercises = New gmv_Shoulder_exercises
        End If

        frmgmv_Shoulder_exercises.Show()

    End Sub
    ''' <summary>
    ''' Button50 and Button66 share frmgmv_calf_exercises, so either button shows the same calf form
    ''' instance.
    ''' </summary>
    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        If frmgmv_calf_exercises Is Nothing Then
            frmgmv_calf_exercises = New gmv_calf_exercises
        End If

        frmgmv_calf_exercises.Show()

    End Sub
    Private Sub Button59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button59.Click
        If frmgmv_quad_exercises Is Nothing Then
            frmgmv_quad_exercises = New gmv_quad_exercises
        End If

        frmgmv_quad_exercises.Show()

    End Sub
    Private Sub Button66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button66.Click
        If frmgmv_calf_exercises Is Nothing Then
            frmgmv_calf_exercises = New gmv_calf_exercises
        End If

        frmgmv_calf_exercises.Show()

    End Sub
    Private Sub Button67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button67.Click
        If frmgmv_Hamstring_Exercises Is Nothing Then
            frmgmv_Hamstring_Exercises = New gmv_Hamstring_Exercises
        End If

        frmgmv_Hamstring_Exercises.Show()

    End Sub
    Private Sub Button58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button58.Click
        If frmgmv_ab_exercises Is Nothing Then
            frmgmv_ab_exercises = New gmv_ab_exercises
        End If

        frmgmv_ab_exercises.Show()

    End Sub
    ''' <summary>
    ''' Button46 and Button58 share frmgmv_ab_exercises, so whichever is clicked first creates the
    ''' form and the other shows that same instance.
    ''' </summary>
    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
        If frmgmv_ab_exercises Is Nothing Then
            frmgmv_ab_exercises = New gmv_ab_exercises
        End If

        frmgmv_ab_exercises.Show()

    End Sub
    Private Sub Button48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button48.Click
        If frmgmv_Back_exercises Is Nothing Then
            frmgmv_Back_exercises = New gmv_Back_exercises
        End If

        frmgmv_Back_exercises.Show()

    End Sub
    Private Sub Button63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button63.Click
        If frmgmv_Bicep_Exercises Is Nothing Then
            frmgmv_Bicep_Exercises = New gmv_Bicep_Exercises
        End If

        frmgmv_Bicep_Exercises.Show()

    End Sub
    Private Sub Button62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button62.Click
        If frmgmv_Tricep_Exercises Is Nothing Then
            frmgmv_Tricep_Exercises = New gmv_Tricep_Exercises
        End If

        frmgmv_Tricep_Exercises.Show()

    End Sub
    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click
        If frmgmv_Forearm_Exercises Is Nothing Then
            frmgmv_Forearm_Exercises = New gmv_Forearm_Exercises
        End If

        frmgmv_Forearm_Exercises.Show()


    End Sub

    Private Sub routineOverviewBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles routineOverviewBtn.Click

        If frmroutine_overview Is Nothing Then
            frmroutine_overview = New routine_overview
        End If

        frmroutine_overview.Show()
    End Sub

    ''' <summary>
    ''' Filling the combo box here means its SelectedIndexChanged handler first runs during load.
    ''' </summary>
    Private Sub fiveday_gmv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadRoutines()
    End Sub

    ''' <summary>
    ''' Items are appended, not replaced, so each extra call adds three more entries. Index 0 is a
    ''' placeholder, so the list never opens a routine just by being filled.
    ''' </summary>
    Public Sub loadRoutines()


        cmbRoutines.Items.Add("--Change Routine--")
        cmbRoutines.Items.Add("Basic Routine")
        cmbRoutines.Items.Add("Supersets")

        ' Setting index 0 raises SelectedIndexChanged, which calls gotoRoutine. The text "--Change
        ' Routine--" matches no branch there, so loading opens nothing.
        cmbRoutines.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' This event fires only when the index actually changes, so picking the item that is already
    ''' selected does not reopen its form.
    ''' </summary>
    Private Sub cmbRoutines_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRoutines.SelectedIndexChanged
        gotoRoutine()
    End Sub
    ''' <summary>
    ''' Chooses the form by comparing cmbRoutines.Text with fixed strings, so these strings must
    ''' match the items added in loadRoutines exactly. For example, choosing "Supersets" (index 2)
    ''' fails the first three tests and reaches the last branch.
    ''' </summary>
    Public Sub gotoRoutine()

        If cmbRoutines.Text = "Basic Routine" Then
            ' Any earlier instance is closed first, so each selection of "Basic Routine" shows a
            ' new form rather than one left over from before.
            If frmfiveday_musclegain Is Nothing Then
                frmfiveday_musclegain = New fiveday_musclegain
            Else
                frmfiveday_musclegain.Close()
                frmfiveday_musclegain = New fiveday_musclegain
            End If

            frmfiveday_musclegain.Show()
        End If

        If cmbRoutines.Text = "Drop Sets" Then

        End If

        If cmbRoutines.Text = "Rest-Pause" Then

        End If

        ' This uses the same close-and-recreate order as the Basic Routine branch, so at most one
        ' instance is held in frmfiveday_supersets at a time.
        If cmbRoutines.Text = "Supersets" Then
            If frmfiveday_supersets Is Nothing Then
                frmfiveday_supersets = New fiveday_supersets
            Else
                frmfiveday_supersets.Close()
                frmfiveday_supersets = New fiveday_supersets
            End If

            frmfiveday_supersets.Show()
        End If

    End Sub

End Class
