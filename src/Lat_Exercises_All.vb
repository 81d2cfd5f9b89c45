''' <summary>
''' First of two pages of lat exercises. Each row pairs a demonstration button with a journal
''' worksheet icon.
''' </summary>
Partial Public Class Lat_Exercises_All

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
        If formTracker.frmChins Is Nothing Then
            formTracker.frmChins = New Chins
        End If
        formTracker.frmChins.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmWide_Grip_Chins Is Nothing Then
            formTracker.frmWide_Grip_Chins = New Wide_Grip_Chins
        End If
        formTracker.frmWide_Grip_Chins.Show()
    End Sub

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click
        If formTracker.frmClose_Grip_Chins Is Nothing Then
            formTracker.frmClose_Grip_Chins = New Close_Grip_Chins
        End If
        formTracker.frmClose_Grip_Chins.Show()
    End Sub

    Private Sub Button143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button143.Click
        If formTracker.frmReverse_Grip_Barbell_Rows Is Nothing Then
            formTracker.frmReverse_Grip_Barbell_Rows = New Reverse_Grip_Barbell_Rows
        End If
        formTracker.frmReverse_Grip_Barbell_Rows.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmOne_Arm_Dumbbell_Rows Is Nothing Then
            formTracker.frmOne_Arm_Dumbbell_Rows = New One_Arm_Dumbbell_Rows
        End If
        formTracker.frmOne_Arm_Dumbbell_Rows.Show()
    End Sub

    ''' <summary>
    ''' PictureBox2 is the arrow beside the "(page 1 of 2)" label and opens the second page.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmLat_Exercises_Allp2 Is Nothing Then
            formTracker.frmLat_Exercises_Allp2 = New Lat_Exercises_Allp2
        End If
        formTracker.frmLat_Exercises_Allp2.Show()
        formTracker.frmLat_Exercises_Allp2.BringToFront()
    End Sub

    ''' <summary>
    ''' Each worksheet icon sits on the row of its exercise button; keep the icon, its handler
    ''' and its row paired when reordering.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If formTracker.frmChins_Sheet Is Nothing Then
            formTracker.frmChins_Sheet = New Chins_Sheet
        End If
        formTracker.frmChins_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If formTracker.frmWide_Grip_Chins_Sheet Is Nothing Then
            formTracker.frmWide_Grip_Chins_Sheet = New Wide_Grip_Chins_Sheet
        End If
        formTracker.frmWide_Grip_Chins_Sheet.Show()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If formTracker.frmClose_Grip_Chins_Sheet Is Nothing Then
            formTracker.frmClose_Grip_Chins_Sheet = New Close_Grip_Chins_Sheet
        End If
        formTracker.frmClose_Grip_Chins_Sheet.Show()
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        If formTracker.frmReverse_Grip_Barbell_Rows_Sheet Is Nothing Then
            formTracker.frmReverse_Grip_Barbell_Rows_Sheet = New Reverse_Grip_Barbell_Rows_Sheet
        End If
        formTracker.frmReverse_Grip_Barbell_Rows_Sheet.Show()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        If formTracker.frmOne_Arm_Dumbbell_Rows_Sheet Is Nothing Then
            formTracker.frmOne_Arm_Dumbbell_Rows_Sheet = New One_Arm_Dumbbell_Rows_Sheet
        End If
        formTracker.frmOne_Arm_Dumbbell_Rows_Sheet.Show()
    End Sub

End Class
