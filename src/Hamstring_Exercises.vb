' Acts as a navigation window for hamstring exercises, where each click handler opens another form
' through fields on the shared formTracker. Most handlers create the target form only while its
' formTracker field is Nothing and then show it. Repeated clicks therefore bring back the same
' instance and whatever it holds. The workout wizard handler instead closes any existing wizard
' and replaces it. Buttons open exercise forms, picture boxes open the matching sheet forms, and
' Button1 opens the combined hamstring list.
Option Explicit On

Public Class Hamstring_Exercises

    Public Sub New()
        ' The base Form constructor runs first so the form exists before InitializeComponent adds
        ' its controls.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' Closing the old wizard before replacing the reference keeps it from staying open
            ' beside the new one, and the fresh instance starts with none of the old entries.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Same pattern as the other handlers: because formTracker keeps the reference, a second
        ' call shows the instance made by the first rather than opening a duplicate window.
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

    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click

        ' Created on the first click only, so later clicks reshow the same Leg_Curls form with its
        ' current contents.
        If formTracker.frmLeg_Curls Is Nothing Then
            formTracker.frmLeg_Curls = New Leg_Curls
        End If
        formTracker.frmLeg_Curls.Show()


    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click

        If formTracker.frmStiff_Legged_Deadlifts Is Nothing Then
            formTracker.frmStiff_Legged_Deadlifts = New Stiff_Legged_Deadlifts
        End If
        formTracker.frmStiff_Legged_Deadlifts.Show()


    End Sub


    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        ' PictureBox2 pairs with the stiff-legged deadlift sheet and PictureBox3 with the leg curl
        ' sheet, each kept as its own formTracker field apart from the exercise form.
        If formTracker.frmStiff_Legged_Deadlifts_Sheet Is Nothing Then
            formTracker.frmStiff_Legged_Deadlifts_Sheet = New Stiff_Legged_Deadlifts_Sheet
        End If
        formTracker.frmStiff_Legged_Deadlifts_Sheet.Show()

    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

        If formTracker.frmLeg_Curls_Sheet Is Nothing Then
            formTracker.frmLeg_Curls_Sheet = New Leg_Curls_Sheet
        End If
        formTracker.frmLeg_Curls_Sheet.Show()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens the combined hamstring list, reusing the instance stored in formTracker once it
        ' exists.
        If formTracker.frmHamstrings_Exercises_All Is Nothing Then
            formTracker.frmHamstrings_Exercises_All = New Hamstring_Exercises_All
        End If
        formTracker.frmHamstrings_Exercises_All.Show()
    End Sub

End Class
