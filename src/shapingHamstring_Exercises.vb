' Acts as a hub form for hamstring exercises, where each click opens another form held in a
' variable shared with the rest of the program. Most handlers create their form only the first
' time they run and then call Show on that same instance, so repeated clicks reuse one window. The
' Workout Wizard handler differs: it closes any existing wizard and shows a freshly built one each
' time.
Option Strict Off
Option Explicit On
Public Class shapingHamstring_Exercises
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	''' <summary>
	''' The Handles clauses below take effect on the controls that InitializeComponent builds, so it
	''' must run during construction.
	''' </summary>
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
#End Region
#Region "Private Sub Events"
	Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
		'  Workout Wizard button
		If frmWorkoutWizard Is Nothing Then
			frmWorkoutWizard = New WorkoutWizard
		Else
			' The old wizard is closed before the variable is overwritten, so each click leaves
			' one wizard window with its state reset.
			frmWorkoutWizard.Close()
			frmWorkoutWizard = New WorkoutWizard
		End If
		frmWorkoutWizard.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        '  Techniques
        If frmshaping Is Nothing Then
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()

    End Sub

    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then
            frmwts = New wts
        End If
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Muscle Gain
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' Exercise buttons open the technique forms, while the picture boxes in Worksheets open their
    ''' matching sheet forms.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button138.Click
        'leg curls  138
        If frmLeg_Curls Is Nothing Then
            frmLeg_Curls = New Leg_Curls
        End If
        frmLeg_Curls.Show()

    End Sub

    Private Sub Button140_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button140.Click
        'stiff_leg deadlift
        If frmStiff_Legged_Deadlifts Is Nothing Then
            frmStiff_Legged_Deadlifts = New Stiff_Legged_Deadlifts
        End If
        frmStiff_Legged_Deadlifts.Show()

    End Sub

#Region "Worksheets"

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        If frmStiff_Legged_Deadlifts_Sheet Is Nothing Then
            frmStiff_Legged_Deadlifts_Sheet = New Stiff_Legged_Deadlifts_Sheet
        End If
        frmStiff_Legged_Deadlifts_Sheet.Show()

    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If frmLeg_Curls_Sheet Is Nothing Then
            frmLeg_Curls_Sheet = New Leg_Curls_Sheet
        End If
        frmLeg_Curls_Sheet.Show()
    End Sub
#End Region

    ''' <summary>
    ''' Opens the form listing all hamstring exercises, using the same create-once-then-Show
    ''' pattern.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

        If frmHamstrings_Exercises_All Is Nothing Then
            frmHamstrings_Exercises_All = New Hamstring_Exercises_All
        End If
        frmHamstrings_Exercises_All.Show()
    End Sub
#End Region
End Class
