' Opens other forms, or swaps submenu panels, when the user clicks a menu item, picture box or
' button on this form. Most routines here use a shared form variable: they create the form only
' when that variable is Nothing and then show it, so later clicks reuse the same window instead of
' opening duplicates. MenuItem1 is the exception: it throws away any existing wizard and always
' shows a new one. The two picture-box handlers only change which panel sits on top.
Option Explicit On 

Partial Public Class lower_abs
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Unlike the other routines, an existing wizard is closed before its reference is
        ' replaced. This leaves one wizard window open, and each click starts from a freshly
        ' constructed wizard.
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Creates the form lazily on the first call. Later calls only call Show on the stored
    ''' instance.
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

#Region "submenus"
    ''' <summary>
    ''' BringToFront raises this panel to the top of its container's z-order, so it covers any
    ''' sibling controls it overlaps. PictureBox45 does the same for the other panel, and clicking
    ''' the two boxes toggles between them.
    ''' </summary>
    Private Sub PictureBox43_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox43.Click
        lower_absB_Panel.BringToFront()
    End Sub
    Private Sub PictureBox45_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox45.Click
        lower_abs_Panel.BringToFront()
    End Sub
    Private Sub Button126_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button126.Click
        If frmshaping_quad_exercises Is Nothing Then
            frmshaping_quad_exercises = New shaping_quad_exercises
        End If
        frmshaping_quad_exercises.Show()
    End Sub
    Private Sub Button128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button128.Click
        If frmshapingHamstring_Exercises Is Nothing Then
            frmshapingHamstring_Exercises = New shapingHamstring_Exercises
        End If
        frmshapingHamstring_Exercises.Show()
    End Sub
    ''' <summary>
    ''' Button134 and Button127 share the frmshaping_ab_exercises variable. Whichever button is
    ''' clicked first creates the form, and both then show that same instance.
    ''' </summary>
    Private Sub Button134_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button134.Click
        If frmshaping_ab_exercises Is Nothing Then
            frmshaping_ab_exercises = New shaping_ab_exercises
        End If
        frmshaping_ab_exercises.Show()
    End Sub
    ''' <summary>
    ''' Same handling as Button134, so both buttons lead to one shared window.
    ''' </summary>
    Private Sub Button127_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button127.Click
        If frmshaping_ab_exercises Is Nothing Then
            frmshaping_ab_exercises = New shaping_ab_exercises
        End If
        frmshaping_ab_exercises.Show()
    End Sub
    Private Sub Button136_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button136.Click
        If frmshaping_thigh_exercises Is Nothing Then
            frmshaping_thigh_exercises = New shaping_thigh_exercises
        End If
        frmshaping_thigh_exercises.Show()
    End Sub
    Private Sub Button137_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button137.Click
        If frmshaping_calf_exercises Is Nothing Then
            frmshaping_calf_exercises = New shaping_calf_exercises
        End If
        frmshaping_calf_exercises.Show()
    End Sub
#End Region

#Region "routine_overview"
    ''' <summary>
    ''' Follows the same create-once-then-show pattern, using the shared frmroutine_overview
    ''' reference.
    ''' </summary>
    Private Sub routineOverviewBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles routineOverviewBtn.Click
        If frmroutine_overview Is Nothing Then
            frmroutine_overview = New routine_overview
        End If
        frmroutine_overview.Show()
    End Sub
#End Region
End Class
