' Drives a screen whose menu items and buttons open other forms, and which switches between two
' shaping panels. Each open handler checks its frm-prefixed variable, creates the form only when
' that variable is Nothing, and then calls Show. Repeated clicks therefore bring up the same
' instance instead of stacking duplicates. The workout wizard handler is the exception: it closes
' any existing wizard and builds a fresh one each time. Some buttons share one form instance
' because they test and show the same variable.
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Partial Public Class sfiveday

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Unlike the other open handlers, a second click here throws away the previous wizard. Close
    ''' is called on it first and a new WorkoutWizard replaces the reference, so the wizard starts
    ''' from its constructor's initial state on every click.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If (frmWorkoutWizard Is Nothing) Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If

        frmWorkoutWizard.Show()

    End Sub

    ''' <summary>
    ''' The shaping form is built on first use, and later calls show that same object, so any state
    ''' it holds carries over between openings.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmshaping Is Nothing) Then
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmanatomy Is Nothing) Then
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()
    End Sub

    ''' <summary>
    ''' The create-once pattern again, keyed on frmwts. After the first call, the wts constructor
    ''' does not run again as long as the variable stays set.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmwts Is Nothing) Then
            frmwts = New wts
        End If
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmtraininglogs Is Nothing) Then
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmexDemos Is Nothing) Then
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub

    ''' <summary>
    ''' The variable is frmMuscleGain but the type is musclegain. The check and the Show call both
    ''' use that one variable, so only one instance is made.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmMuscleGain Is Nothing) Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' Moves the B variant of the five-day shaping panel to the front of its container's z-order,
    ''' so it is drawn over the sibling controls it overlaps. PictureBox39 undoes this.
    ''' </summary>
    Private Sub PictureBox36_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox36.Click
        Me.panel_fiveday_shapingB.BringToFront()
    End Sub
    ''' <summary>
    ''' Brings the first shaping panel back to the front. Neither picture-box handler hides a panel;
    ''' they only change which one is on top.
    ''' </summary>
    Private Sub PictureBox39_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox39.Click
        Me.panel_fiveday_shaping.BringToFront()
    End Sub

    Private Sub Button100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button100.Click
        If (frmshaping_chest_exercises Is Nothing) Then
            frmshaping_chest_exercises = New shaping_chest_exercises
        End If

        frmshaping_chest_exercises.Show()

    End Sub

    Private Sub Button97_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button97.Click
        If (frmshaping_shoulder_exercises Is Nothing) Then
            frmshaping_shoulder_exercises = New shaping_shoulder_exercises
        End If

        frmshaping_shoulder_exercises.Show()
    End Sub

    ''' <summary>
    ''' Button93 and Button109 both test and show frmshaping_calf_exercises. Whichever is clicked
    ''' first creates the form, and the other one shows that same instance.
    ''' </summary>
    Private Sub Button93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button93.Click
        If (frmshaping_calf_exercises Is Nothing) Then
            frmshaping_calf_exercises = New shaping_calf_exercises
        End If

        frmshaping_calf_exercises.Show()
    End Sub

    Private Sub Button107_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button107.Click
        If (frmshaping_quad_exercises Is Nothing) Then
            frmshaping_quad_exercises = New shaping_quad_exercises
        End If

        frmshaping_quad_exercises.Show()
    End Sub

    Private Sub Button109_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button109.Click
        If (frmshaping_calf_exercises Is Nothing) Then
            frmshaping_calf_exercises = New shaping_calf_exercises
        End If

        frmshaping_calf_exercises.Show()
    End Sub

    Private Sub Button117_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button117.Click
        If (frmshapingHamstring_Exercises Is Nothing) Then
            frmshapingHamstring_Exercises = New shapingHamstring_Exercises
        End If

        frmshapingHamstring_Exercises.Show()
    End Sub

    ''' <summary>
    ''' Button106 and Button96 share frmshaping_ab_exercises in the same way, so both buttons open
    ''' one ab exercises form.
    ''' </summary>
    Private Sub Button106_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button106.Click
        If (frmshaping_ab_exercises Is Nothing) Then
            frmshaping_ab_exercises = New shaping_ab_exercises
        End If

        frmshaping_ab_exercises.Show()
    End Sub

    Private Sub Button96_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button96.Click
        If (frmshaping_ab_exercises Is Nothing) Then
            frmshaping_ab_exercises = New shaping_ab_exercises
        End If

        frmshaping_ab_exercises.Show()
    End Sub

    Private Sub Button98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button98.Click
        If (frmshaping_Back_exercises Is Nothing) Then
            frmshaping_Back_exercises = New shaping_Back_exercises
        End If

        frmshaping_Back_exercises.Show()
    End Sub

    Private Sub Button113_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button113.Click
        If (frmshaping_Bicep_Exercises Is Nothing) Then
            frmshaping_Bicep_Exercises = New shaping_Bicep_Exercises
        End If

        frmshaping_Bicep_Exercises.Show()
    End Sub

    Private Sub Button99_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button99.Click
        If (frmshaping_Tricep_Exercises Is Nothing) Then
            frmshaping_Tricep_Exercises = New shaping_Tricep_Exercises
        End If

        frmshaping_Tricep_Exercises.Show()
    End Sub

    ''' <summary>
    ''' The variable starts with a capital (frmShaping_Forearm_Exercises). It is a different name
    ''' from the lowercase shaping variables, so this form does not share an instance with them.
    ''' </summary>
    Private Sub Button110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button110.Click
        If (frmShaping_Forearm_Exercises Is Nothing) Then
            frmShaping_Forearm_Exercises = New Shaping_Forearm_Exercises
        End If

        frmShaping_Forearm_Exercises.Show()

    End Sub
    Private Sub Button95_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button95.Click
        If (frmshaping_thigh_exercises Is Nothing) Then
            frmshaping_thigh_exercises = New shaping_thigh_exercises
        End If

        frmshaping_thigh_exercises.Show()
    End Sub

    ''' <summary>
    ''' The routine overview follows the same create-once rule. Reopening it shows the existing form
    ''' as it was left rather than a newly constructed one.
    ''' </summary>
    Private Sub routineOverviewBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles routineOverviewBtn.Click
        If (frmroutine_overview Is Nothing) Then
            frmroutine_overview = New routine_overview
        End If

        frmroutine_overview.Show()
    End Sub


End Class
