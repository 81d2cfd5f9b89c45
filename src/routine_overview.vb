' Provides a form that pages through stacked overview panels and opens other program forms from
' its menu. Each menu handler keeps its form in a shared variable and builds it only when that
' variable is Nothing. Later clicks then show the stored instance again. Panel navigation brings
' one panel in front of the others, so the visible page depends only on the last button clicked.
Option Explicit On 

Partial Public Class routine_overview

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Unlike the other menu items, an existing wizard is closed and replaced, so each click
        ' starts a fresh wizard instead of returning to the old one.
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The form is built on the first click only; later clicks just call Show on the stored
        ' instance.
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

    'switch panels
    Private Sub next_btn_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles next_btn.Click
        ' Puts panel1b on top; back_btn also targets panel1b, so both buttons land on the same
        ' page.
        routine_overview_panel1b.BringToFront()
    End Sub
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        ' PictureBox9 is the only handler that returns to the base routine_overview_panel.
        routine_overview_panel.BringToFront()
    End Sub
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        ' PictureBox6 also shows panel2, giving two ways onto that page.
        routine_overview_panel2.BringToFront()
    End Sub
    Private Sub back_btn_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles back_btn.Click
        routine_overview_panel1b.BringToFront()
    End Sub
    Private Sub next_btn2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles next_btn2.Click
        ' PictureBox8 also shows panel3.
        routine_overview_panel3.BringToFront()
    End Sub
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        routine_overview_panel2.BringToFront()
    End Sub
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' PictureBox5 is the only handler here that reaches panel4.
        routine_overview_panel4.BringToFront()
    End Sub
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        routine_overview_panel3.BringToFront()
    End Sub
End Class
