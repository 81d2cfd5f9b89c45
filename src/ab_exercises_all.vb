''' <summary>
''' First of two pages of abdominal exercises. Each row pairs a demonstration button with a journal
''' worksheet icon.
''' </summary>
Partial Public Class ab_exercises_all

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Home always builds a fresh WorkoutWizard: any open one is closed first, so only one is open
    ''' and it starts from its initial state.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Each demonstration and worksheet is created on the first tap and kept in formTracker, so
    ''' later taps show that same form again.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If formTracker.frmFloor_Crunches Is Nothing Then
            formTracker.frmFloor_Crunches = New Floor_Crunches
        End If
        formTracker.frmFloor_Crunches.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmRope_Crunches Is Nothing Then
            formTracker.frmRope_Crunches = New Rope_Crunches
        End If
        formTracker.frmRope_Crunches.Show()
    End Sub

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click
        If formTracker.frmLeg_Raises Is Nothing Then
            formTracker.frmLeg_Raises = New Leg_Raises
        End If
        formTracker.frmLeg_Raises.Show()
    End Sub

    Private Sub Button143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button143.Click
        If formTracker.frmVertical_Leg_Raises Is Nothing Then
            formTracker.frmVertical_Leg_Raises = New Vertical_Leg_Raises
        End If
        formTracker.frmVertical_Leg_Raises.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmSeated_Leg_Tucks Is Nothing Then
            formTracker.frmSeated_Leg_Tucks = New Seated_Leg_Tucks
        End If
        formTracker.frmSeated_Leg_Tucks.Show()
    End Sub

    ''' <summary>
    ''' PictureBox2 is the arrow beside the "(page 1 of 2)" label and opens the second page.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmab_exercises_allp2 Is Nothing Then
            formTracker.frmab_exercises_allp2 = New ab_exercises_allp2
        End If
        formTracker.frmab_exercises_allp2.Show()
        formTracker.frmab_exercises_allp2.BringToFront()
    End Sub

    ''' <summary>
    ''' Each worksheet icon sits on the row of its exercise button; keep the icon, its handler
    ''' and its row paired when reordering.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If formTracker.frmFloor_Crunches_Sheet Is Nothing Then
            formTracker.frmFloor_Crunches_Sheet = New Floor_Crunches_Sheet
        End If
        formTracker.frmFloor_Crunches_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If formTracker.frmRope_Crunches_Sheet Is Nothing Then
            formTracker.frmRope_Crunches_Sheet = New Rope_Crunches_Sheet
        End If
        formTracker.frmRope_Crunches_Sheet.Show()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If formTracker.frmLying_Leg_Raises_Sheet Is Nothing Then
            formTracker.frmLying_Leg_Raises_Sheet = New Lying_Leg_Raises_Sheet
        End If
        formTracker.frmLying_Leg_Raises_Sheet.Show()
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        If formTracker.frmVertical_Leg_Raises_Sheet Is Nothing Then
            formTracker.frmVertical_Leg_Raises_Sheet = New Vertical_Leg_Raises_Sheet
        End If
        formTracker.frmVertical_Leg_Raises_Sheet.Show()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        If formTracker.frmSeated_Leg_Tucks_Sheet Is Nothing Then
            formTracker.frmSeated_Leg_Tucks_Sheet = New Seated_Leg_Tucks_Sheet
        End If
        formTracker.frmSeated_Leg_Tucks_Sheet.Show()
    End Sub

End Class
