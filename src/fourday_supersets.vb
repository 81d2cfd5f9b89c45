' A Windows form that works as a navigation hub: its menu items, picture boxes and buttons open
' other forms or switch panels. Most openers reuse the one instance held in a shared formTracker
' field and create it only when that field is Nothing, so formTracker is the only record of which
' object a button will show. On load, a combo box is filled with routine names. Picking one closes
' any open form for that routine and shows a new instance.
Imports System
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

Public Class fourday_supersets

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Unlike the other openers, this closes any existing wizard and stores a new instance in
    ''' formTracker. Each click therefore shows a freshly constructed wizard rather than restoring
    ''' the one shown before.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If (formTracker.frmWorkoutWizard Is Nothing) Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Creates the form only when formTracker.frmshaping is Nothing. Later calls show the same
    ''' object again, with whatever state it had left.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmshaping Is Nothing) Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmanatomy Is Nothing) Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmwts Is Nothing) Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmtraininglogs Is Nothing) Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmexDemos Is Nothing) Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmMuscleGain Is Nothing) Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' Brings panel_fourday_musclegainB to the front. Neither panel is hidden, so the two picture
    ''' boxes switch the view by changing which overlapping panel is on top.
    ''' </summary>
    Private Sub PictureBox21_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox21.Click
        panel_fourday_musclegainB.BringToFront()
    End Sub

    ''' <summary>
    ''' The counterpart of PictureBox21: it puts panel_fourday_musclegain back on top.
    ''' </summary>
    Private Sub PictureBox22_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox22.Click
        panel_fourday_musclegain.BringToFront()
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        If (formTracker.frmsupersets_chest_exercises Is Nothing) Then
            formTracker.frmsupersets_chest_exercises = New supersets_chest_exercises
        End If
        formTracker.frmsupersets_chest_exercises.Show()
    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        If (formTracker.frmsupersets_shoulder_exercises Is Nothing) Then
            formTracker.frmsupersets_shoulder_exercises = New supersets_shoulder_exercises
        End If
        formTracker.frmsupersets_shoulder_exercises.Show()
    End Sub

    ''' <summary>
    ''' Opens the same shared calf form as Button25. Both buttons show one instance, so changes made
    ''' through either button are visible through the other.
    ''' </summary>
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        If (formTracker.frmsupersets_calf_exercises Is Nothing) Then
            formTracker.frmsupersets_calf_exercises = New supersets_calf_exercises
        End If
        formTracker.frmsupersets_calf_exercises.Show()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If (formTracker.frmsupersets_quad_exercises Is Nothing) Then
            formTracker.frmsupersets_quad_exercises = New supersets_quad_exercises
        End If
        formTracker.frmsupersets_quad_exercises.Show()
    End Sub

    ''' <summary>
    ''' Shares formTracker.frmsupersets_calf_exercises with Button30, so whichever button is clicked
    ''' first creates the instance.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        If (formTracker.frmsupersets_calf_exercises Is Nothing) Then
            formTracker.frmsupersets_calf_exercises = New supersets_calf_exercises
        End If
        formTracker.frmsupersets_calf_exercises.Show()
    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        If (formTracker.frmsupersets_Hamstring_Exercises Is Nothing) Then
            formTracker.frmsupersets_Hamstring_Exercises = New supersets_Hamstring_Exercises
        End If
        formTracker.frmsupersets_Hamstring_Exercises.Show()
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        ' Uses the same formTracker.frmsupersets_ab_exercises instance as Button31.
        If (formTracker.frmsupersets_ab_exercises Is Nothing) Then
            formTracker.frmsupersets_ab_exercises = New supersets_ab_exercises
        End If
        formTracker.frmsupersets_ab_exercises.Show()
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        ' Uses the same formTracker.frmsupersets_ab_exercises instance as Button24, so the two
        ' buttons show one form.
        If (formTracker.frmsupersets_ab_exercises Is Nothing) Then
            formTracker.frmsupersets_ab_exercises = New supersets_ab_exercises
        End If
        formTracker.frmsupersets_ab_exercises.Show()
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        If (formTracker.frmsupersets_Back_exercises Is Nothing) Then
            formTracker.frmsupersets_Back_exercises = New supersets_Back_exercises
        End If
        formTracker.frmsupersets_Back_exercises.Show()
    End Sub

    Private Sub Button54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button54.Click
        If (formTracker.frmsupersets_Bicep_Exercises Is Nothing) Then
            formTracker.frmsupersets_Bicep_Exercises = New supersets_Bicep_Exercises
        End If
        formTracker.frmsupersets_Bicep_Exercises.Show()
    End Sub

    Private Sub Button53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button53.Click
        If (formTracker.frmsupersets_Tricep_Exercises Is Nothing) Then
            formTracker.frmsupersets_Tricep_Exercises = New supersets_Tricep_Exercises
        End If
        formTracker.frmsupersets_Tricep_Exercises.Show()
    End Sub

    Private Sub routineOverviewBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles routineOverviewBtn.Click
        If (formTracker.frmroutine_overview Is Nothing) Then
            formTracker.frmroutine_overview = New routine_overview
        End If
        formTracker.frmroutine_overview.Show()
    End Sub

    ''' <summary>
    ''' The combo box is filled here, after InitializeComponent has created cmbRoutines in the
    ''' constructor.
    ''' </summary>
    Private Sub fourday_supersets_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadRoutines()
    End Sub

    ''' <summary>
    ''' Index 0 is a prompt entry, not a routine. Setting SelectedIndex from -1 to 0 raises
    ''' SelectedIndexChanged, which calls gotoRoutine. Because "--Change Routine--" matches none of
    ''' its branches, nothing opens while the form loads. Calling this method again would add all
    ''' three entries a second time.
    ''' </summary>
    Sub loadRoutines()
        cmbRoutines.Items.Add("--Change Routine--")
        cmbRoutines.Items.Add("Basic Routine")
        cmbRoutines.Items.Add("German Volume Training")
        cmbRoutines.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Fires whenever the selection changes. This includes the programmatic selection made in
    ''' loadRoutines, not only user picks.
    ''' </summary>
    Private Sub cmbRoutines_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRoutines.SelectedIndexChanged
        gotoRoutine()
    End Sub

    ''' <summary>
    ''' Dispatches on the combo box's displayed text, so each entry added in loadRoutines must match
    ''' one of these literals exactly. For example, choosing index 2 gives "German Volume Training",
    ''' which closes any existing frmfourday_gmv, creates a new one and shows it.
    ''' </summary>
    Sub gotoRoutine()
        If cmbRoutines.Text = "Basic Routine" Then
            If (formTracker.frmfourday_musclegain Is Nothing) Then
                formTracker.frmfourday_musclegain = New fourday_musclegain
            Else
                ' Closes the previous instance before the field is overwritten. Otherwise the old
                ' form would stay open with no reference left in formTracker.
                formTracker.frmfourday_musclegain.Close()
                formTracker.frmfourday_musclegain = New fourday_musclegain
            End If
            formTracker.frmfourday_musclegain.Show()
        End If
        If cmbRoutines.Text = "Drop Sets" Then
        End If
        If cmbRoutines.Text = "German Volume Training" Then
            ' Same close-and-replace pattern as the Basic Routine branch. Re-selecting this entry
            ' always yields a fresh fourday_gmv form.
            If (formTracker.frmfourday_gmv Is Nothing) Then
                formTracker.frmfourday_gmv = New fourday_gmv
            Else
                formTracker.frmfourday_gmv.Close()
                formTracker.frmfourday_gmv = New fourday_gmv
            End If
            formTracker.frmfourday_gmv.Show()
        End If
        If cmbRoutines.Text = "Rest-Pause" Then
        End If
    End Sub


End Class
