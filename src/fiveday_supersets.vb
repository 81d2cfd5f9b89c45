''' <summary>
''' Serves as a navigation hub: its click handlers open other forms whose instances are kept in
''' shared formTracker fields, so every screen that uses the same field reuses or replaces the same
''' window. Most handlers create a form only when its field is Nothing and then Show whatever
''' instance the field holds. The wizard and routine handlers instead close any instance already
''' stored and put a fresh one in its place. On Load, cmbRoutines is filled with a placeholder and
''' two routine names, and each later selection change runs gotoRoutine, which picks the form to
''' open by comparing the combo's text.
''' </summary>
Public Class fiveday_supersets
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handlers below refer to controls such as cmbRoutines and rely on their Handles wiring,
    ''' and the standard designer pattern sets these up inside InitializeComponent, so any setup
    ''' that touches them belongs after that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Unlike the lazy handlers, this one never reuses the stored wizard. If the field already
    ''' holds one, it is closed and replaced, so the user always gets a new WorkoutWizard with fresh
    ''' state. Closing a form that was opened with Show also disposes it, which is why a new
    ''' instance is built instead of showing the old one again.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
            formTracker.frmWorkoutWizard.Show()
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
            formTracker.frmWorkoutWizard.Show()
        End If
    End Sub

    ''' <summary>
    ''' This is the lazy single-instance pattern that the later handlers repeat. The form is created
    ''' only on first use and stored in formTracker, and Show is called every time, so repeated
    ''' clicks show the same instance instead of stacking copies.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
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
    ''' BringToFront only moves the panel to the top of its parent's z-order. Nothing is hidden or
    ''' removed, so whichever panel was raised last is drawn over any panel it overlaps.
    ''' </summary>
    Private Sub PictureBox25_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox25.Click
        panel_fiveday2_musclegain.BringToFront()
    End Sub
    ''' <summary>
    ''' This is the counterpart of PictureBox25_Clicked and raises the other panel in the same way.
    ''' </summary>
    Private Sub PictureBox26_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox26.Click
        panel_fiveday_musclegain.BringToFront()
    End Sub
    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        If formTracker.frmsupersets_chest_exercises Is Nothing Then
            formTracker.frmsupersets_chest_exercises = New supersets_chest_exercises
        End If
        formTracker.frmsupersets_chest_exercises.Show()
    End Sub
    Private Sub Button47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button47.Click
        If formTracker.frmsupersets_shoulder_exercises Is Nothing Then
            formTracker.frmsupersets_shoulder_exercises = New supersets_shoulder_exercises
        End If
        formTracker.frmsupersets_shoulder_exercises.Show()
    End Sub
    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        If formTracker.frmsupersets_calf_exercises Is Nothing Then
            formTracker.frmsupersets_calf_exercises = New supersets_calf_exercises
        End If
        formTracker.frmsupersets_calf_exercises.Show()
    End Sub
    Private Sub Button59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button59.Click
        If formTracker.frmsupersets_quad_exercises Is Nothing Then
            formTracker.frmsupersets_quad_exercises = New supersets_quad_exercises
        End If
        formTracker.frmsupersets_quad_exercises.Show()
    End Sub
    ''' <summary>
    ''' This uses the same formTracker field as Button50, so both buttons show one shared calf
    ''' window rather than two.
    ''' </summary>
    Private Sub Button66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button66.Click
        If formTracker.frmsupersets_calf_exercises Is Nothing Then
            formTracker.frmsupersets_calf_exercises = New supersets_calf_exercises
        End If
        formTracker.frmsupersets_calf_exercises.Show()
    End Sub
    Private Sub Button67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button67.Click
        If formTracker.frmsupersets_Hamstring_Exercises Is Nothing Then
            formTracker.frmsupersets_Hamstring_Exercises = New supersets_Hamstring_Exercises
        End If
        formTracker.frmsupersets_Hamstring_Exercises.Show()
    End Sub
    Private Sub Button58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button58.Click
        If formTracker.frmsupersets_ab_exercises Is Nothing Then
            formTracker.frmsupersets_ab_exercises = New supersets_ab_exercises
        End If
        formTracker.frmsupersets_ab_exercises.Show()
    End Sub
    ''' <summary>
    ''' This shares frmsupersets_ab_exercises with Button58, so either button brings up the same
    ''' instance.
    ''' </summary>
    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
        If formTracker.frmsupersets_ab_exercises Is Nothing Then
            formTracker.frmsupersets_ab_exercises = New supersets_ab_exercises
        End If
        formTracker.frmsupersets_ab_exercises.Show()
    End Sub
    Private Sub Button48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button48.Click
        If formTracker.frmsupersets_Back_exercises Is Nothing Then
            formTracker.frmsupersets_Back_exercises = New supersets_Back_exercises
        End If
        formTracker.frmsupersets_Back_exercises.Show()
    End Sub
    Private Sub Button63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button63.Click
        If formTracker.frmsupersets_Bicep_Exercises Is Nothing Then
            formTracker.frmsupersets_Bicep_Exercises = New supersets_Bicep_Exercises
        End If
        formTracker.frmsupersets_Bicep_Exercises.Show()
    End Sub
    Private Sub Button62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button62.Click
        If formTracker.frmsupersets_Tricep_Exercises Is Nothing Then
            formTracker.frmsupersets_Tricep_Exercises = New supersets_Tricep_Exercises
        End If
        formTracker.frmsupersets_Tricep_Exercises.Show()
    End Sub
    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click
        If formTracker.frmsupersets_Forearm_Exercises Is Nothing Then
            formTracker.frmsupersets_Forearm_Exercises = New supersets_Forearm_Exercises
        End If
        formTracker.frmsupersets_Forearm_Exercises.Show()
    End Sub
    Private Sub routineOverviewBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles routineOverviewBtn.Click
        If formTracker.frmroutine_overview Is Nothing Then
            formTracker.frmroutine_overview = New routine_overview
        End If
        formTracker.frmroutine_overview.Show()
    End Sub
    ''' <summary>
    ''' loadRoutines runs from Load, which comes after the constructor, so the combo is filled only
    ''' once its control exists.
    ''' </summary>
    Private Sub fiveday_supersets_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadRoutines()
    End Sub
    ''' <summary>
    ''' Each call appends the three entries without clearing Items first, so calling it a second
    ''' time would list every entry twice. Index 0 is a placeholder that no branch in gotoRoutine
    ''' matches.
    ''' </summary>
    Public Sub loadRoutines()
        cmbRoutines.Items.Add("--Change Routine--")
        cmbRoutines.Items.Add("Basic Routine")
        cmbRoutines.Items.Add("German Volume Training")
        ' Changing SelectedIndex from its empty state raises SelectedIndexChanged, so gotoRoutine
        ' runs right here with the placeholder text and opens nothing. That holds only while the
        ' placeholder stays first.
        cmbRoutines.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Every selection change is sent straight to gotoRoutine. Picking the entry that is already
    ''' selected does not raise this event, so it will not reopen the routine.
    ''' </summary>
    Private Sub cmbRoutines_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRoutines.SelectedIndexChanged
        gotoRoutine()
    End Sub
    ''' <summary>
    ''' The choice is made by comparing cmbRoutines.Text against literals, so these strings must
    ''' match the ones added in loadRoutines exactly. Renaming an entry there without changing it
    ''' here makes that choice do nothing. For example, picking "Basic Routine" while a
    ''' fiveday_musclegain window is open closes that window and shows a freshly built one.
    ''' </summary>
    Public Sub gotoRoutine()
        If cmbRoutines.Text = "Basic Routine" Then
            If formTracker.frmfiveday_musclegain Is Nothing Then
                formTracker.frmfiveday_musclegain = New fiveday_musclegain
            Else
                formTracker.frmfiveday_musclegain.Close()
                formTracker.frmfiveday_musclegain = New fiveday_musclegain
            End If
            formTracker.frmfiveday_musclegain.Show()
        End If
        If cmbRoutines.Text = "Drop Sets" Then
        End If
        ' This follows the same close-and-replace steps as the Basic Routine branch but uses the
        ' separate frmfiveday_gmv field, so the two routine windows can be open at the same time.
        If cmbRoutines.Text = "German Volume Training" Then
            If formTracker.frmfiveday_gmv Is Nothing Then
                formTracker.frmfiveday_gmv = New fiveday_gmv()
            Else
                formTracker.frmfiveday_gmv.Close()
                formTracker.frmfiveday_gmv = New fiveday_gmv()
            End If
            formTracker.frmfiveday_gmv.Show()
        End If
        If cmbRoutines.Text = "Rest-Pause" Then
        End If
    End Sub
End Class
