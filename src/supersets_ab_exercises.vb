''' <summary>
''' Superset screen pairing two ab exercises, each with a demo button and a worksheet icon.
''' </summary>
Public Class supersets_ab_exercises

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        If formTracker.frmWorkoutWizard Is Nothing Then ' if page has not been loaded then load since it is nonexistant
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' Home is the only target that is closed and rebuilt, so it always opens as a fresh
            ' form and the old one is not left open behind it.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard ' create new object
        End If
        formTracker.frmWorkoutWizard.Show()  'navigate

    End Sub

    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click

        ' Forms are kept in formTracker and reused, so tapping again brings back the same instance
        ' with whatever it showed before.
        If formTracker.frmFloor_Crunches Is Nothing Then ' if page has not been loaded then load since it is nonexistant
            formTracker.frmFloor_Crunches = New Floor_Crunches
        End If
        formTracker.frmFloor_Crunches.Show()  'navigate

    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click

        If formTracker.frmLeg_Raises Is Nothing Then ' if page has not been loaded then load since it is nonexistant
            formTracker.frmLeg_Raises = New Leg_Raises
        End If
        formTracker.frmLeg_Raises.Show()  'navigate

    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        ' This icon sits on the Floor Crunches row (2 sets of 6), so it opens that exercise's
        ' worksheet.
        If formTracker.frmFloor_Crunches_Sheet Is Nothing Then ' if page has not been loaded then load since it is nonexistant
            formTracker.frmFloor_Crunches_Sheet = New Floor_Crunches_Sheet
        End If
        formTracker.frmFloor_Crunches_Sheet.Show()  'navigate

    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

        ' This icon sits on the Lying Leg Raises row (2 sets of 12).
        If formTracker.frmLying_Leg_Raises_Sheet Is Nothing Then ' if page has not been loaded then load since it is nonexistant
            formTracker.frmLying_Leg_Raises_Sheet = New Lying_Leg_Raises_Sheet
        End If
        formTracker.frmLying_Leg_Raises_Sheet.Show()  'navigate

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If formTracker.frmab_exercises_all Is Nothing Then ' if page has not been loaded then load since it is nonexistant
            formTracker.frmab_exercises_all = New ab_exercises_all
        End If
        formTracker.frmab_exercises_all.Show()  'navigate

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If formTracker.frmhelp_supersets Is Nothing Then ' if page has not been loaded then load since it is nonexistant
            formTracker.frmhelp_supersets = New help_supersets
        End If
        formTracker.frmhelp_supersets.Show()  'navigate

    End Sub
End Class
