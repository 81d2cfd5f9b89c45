''' <summary>
''' Lists two thigh shaping exercises, each at 3 sets of 12-15 reps, with one "Show All" button for
''' the outer thigh and one for the inner thigh; every handler opens another form and leaves this
''' one open.
''' </summary>
Public Class shaping_thigh_exercises
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
#End Region
#Region "Private Sub Events"
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        '  Workout Wizard button
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' Any existing home form is closed and replaced rather than reused, so Home always
            ' shows a new instance. Closing a shown form disposes it, so calling Show on the old
            ' reference would fail.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button140.Click
        'cable abductors
        If formTracker.frmCable_Abductors Is Nothing Then
            ' The demo form is created on the first tap and reused on later taps.
            formTracker.frmCable_Abductors = New Cable_Abductors
        End If
        formTracker.frmCable_Abductors.Show()

    End Sub

    Private Sub Button138_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button138.Click
        'cable adductors
        If formTracker.frmCable_Adductors Is Nothing Then
            formTracker.frmCable_Adductors = New Cable_Adductors
        End If
        formTracker.frmCable_Adductors.Show()

    End Sub

#Region "Worksheets"

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        ' This icon sits on the Cable Abductors row (y 112), so it opens that worksheet;
        ' keep the pairing if the rows move.
        If formTracker.frmCable_Abductors_Sheet Is Nothing Then
            formTracker.frmCable_Abductors_Sheet = New Cable_Abductors_Sheet
        End If
        formTracker.frmCable_Abductors_Sheet.Show()

    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' This icon sits on the Cable Adductors row (y 144).
        If formTracker.frmCable_Adductors_Sheet Is Nothing Then
            formTracker.frmCable_Adductors_Sheet = New Cable_Adductors_Sheet
        End If
        formTracker.frmCable_Adductors_Sheet.Show()
    End Sub
#End Region

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

        If formTracker.frmOuter_Thigh_Exercises_All Is Nothing Then
            formTracker.frmOuter_Thigh_Exercises_All = New Outer_Thigh_Exercises_All
        End If
        formTracker.frmOuter_Thigh_Exercises_All.Show()
    End Sub

    ''' <summary>
    ''' Button2 is the inner thigh counterpart of Button1 and reuses its tracked form the same way.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click

        If formTracker.frmInner_Thigh_Exercises_All Is Nothing Then
            formTracker.frmInner_Thigh_Exercises_All = New Inner_Thigh_Exercises_All
        End If
        formTracker.frmInner_Thigh_Exercises_All.Show()
    End Sub
#End Region
End Class
