' A Windows form that serves as a menu of back exercises and opens other forms when its controls
' are clicked. Each button or picture box handler keeps one instance of its target form in a
' form-level variable, creates it only while that variable is Nothing, and then shows it. The menu
' item instead replaces any existing wizard form with a fresh one.
Imports System.Data.SqlServerCe

Public Class Back_exercises
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handlers below depend on the controls and menu items that InitializeComponent creates.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one gives a new WorkoutWizard on every click rather than
    ''' reusing the stored instance.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
            frmWorkoutWizard.Show()
            Exit Sub
        End If

        ' The old wizard is closed before its reference is overwritten, so at most one wizard
        ' opened from here stays visible.
        frmWorkoutWizard.Close()

        frmWorkoutWizard = New WorkoutWizard
        frmWorkoutWizard.Show()

    End Sub

    ''' <summary>
    ''' A later click shows the same stored instance again, so whatever that form holds stays as it
    ''' was between openings.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click

        If frmMachine_Pullovers Is Nothing Then
            frmMachine_Pullovers = New Machine_Pullovers
        End If
        frmMachine_Pullovers.Show()

    End Sub

    Private Sub Button143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button143.Click

        If frmChins Is Nothing Then
            frmChins = New Chins
        End If
        frmChins.Show()

    End Sub

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click

        If frmSeated_Cable_Rows Is Nothing Then
            frmSeated_Cable_Rows = New Seated_Cable_Rows
        End If
        frmSeated_Cable_Rows.Show()

    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click

        If frmReverse_Grip_Barbell_Rows Is Nothing Then
            frmReverse_Grip_Barbell_Rows = New Reverse_Grip_Barbell_Rows
        End If
        frmReverse_Grip_Barbell_Rows.Show()

    End Sub

    ''' <summary>
    ''' The picture boxes follow the same create-once-then-show pattern, each opening the sheet form
    ''' for one exercise.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

        If (frmMachine_Pullovers_Sheet Is Nothing) Then
            frmMachine_Pullovers_Sheet = New Machine_Pullovers_Sheet

        End If

        frmMachine_Pullovers_Sheet.Show()

    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click

        If (frmReverse_Grip_Barbell_Rows_Sheet Is Nothing) Then
            frmReverse_Grip_Barbell_Rows_Sheet = New Reverse_Grip_Barbell_Rows_Sheet

        End If

        frmReverse_Grip_Barbell_Rows_Sheet.Show()

    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click

        If (frmSeated_Cable_Rows_Sheet Is Nothing) Then
            frmSeated_Cable_Rows_Sheet = New Seated_Cable_Rows_Sheet

        End If

        frmSeated_Cable_Rows_Sheet.Show()

    End Sub


    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click

        If (frmChins_Sheet Is Nothing) Then
            frmChins_Sheet = New Chins_Sheet

        End If

        frmChins_Sheet.Show()

    End Sub

    ''' <summary>
    ''' Button1 and Button2 open the forms for all lat exercises and all midback exercises, reusing
    ''' them in the same way.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If (frmLat_Exercises_All Is Nothing) Then
            frmLat_Exercises_All = New Lat_Exercises_All

        End If

        frmLat_Exercises_All.Show()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If (frmMidback_Exercises_All Is Nothing) Then
            frmMidback_Exercises_All = New Midback_Exercises_All

        End If

        frmMidback_Exercises_All.Show()

    End Sub

End Class
