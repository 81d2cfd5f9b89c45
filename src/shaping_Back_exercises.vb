''' <summary>
''' Back-shaping exercise list. Every form it opens is kept in a shared formTracker field, so each
''' target form has one tracked instance no matter which screen opened it.
''' </summary>
Public Class shaping_Back_exercises
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Home is the only item added to MainMenu1. Unlike the other handlers, it never reuses the
    ''' cached form.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        'my custom code added to "New Forms" template**************************************************
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' The old home form is closed before the field is overwritten, so the tracker never
            ' holds a second instance next to it.
            formTracker.frmWorkoutWizard.Close()
            ' A fresh instance means home always opens in its initial state.
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
        '**************************************************
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'my custom code added to "New Forms" template**************************************************
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
        '**************************************************
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'my custom code added to "New Forms" template**************************************************
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
        '**************************************************
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'my custom code added to "New Forms" template**************************************************
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
        '**************************************************
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'my custom code added to "New Forms" template**************************************************
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
        '**************************************************
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'my custom code added to "New Forms" template**************************************************
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
        '**************************************************
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'my custom code added to "New Forms" template**************************************************
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
        '**************************************************
    End Sub

    ''' <summary>
    ''' Button138 is the Machine Pullovers row at y=85. Button numbers do not follow screen order:
    ''' 138, 140, 142 and 143 run top to bottom.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        'my custom code added to "New Forms" template**************************************************
        If formTracker.frmMachine_Pullovers Is Nothing Then
            formTracker.frmMachine_Pullovers = New Machine_Pullovers
        End If
        formTracker.frmMachine_Pullovers.Show()
        '**************************************************
    End Sub

    Private Sub Button143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button143.Click
        'my custom code added to "New Forms" template**************************************************
        If formTracker.frmChins Is Nothing Then
            formTracker.frmChins = New Chins
        End If
        formTracker.frmChins.Show()
        '**************************************************
    End Sub

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click
        'my custom code added to "New Forms" template**************************************************
        If formTracker.frmSeated_Cable_Rows Is Nothing Then
            formTracker.frmSeated_Cable_Rows = New Seated_Cable_Rows
        End If
        formTracker.frmSeated_Cable_Rows.Show()
        '**************************************************
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        'my custom code added to "New Forms" template**************************************************
        If formTracker.frmReverse_Grip_Barbell_Rows Is Nothing Then
            formTracker.frmReverse_Grip_Barbell_Rows = New Reverse_Grip_Barbell_Rows
        End If
        formTracker.frmReverse_Grip_Barbell_Rows.Show()
        '**************************************************
    End Sub

    ''' <summary>
    ''' PictureBox3 sits at y=84 in the Machine Pullovers row, so it opens that exercise's
    ''' worksheet. Rows are 28 pixels apart: PictureBox4 pairs with Reverse-Grip Barbell Rows, 5
    ''' with Seated Cable Rows and 6 with Chins. Moving a row means moving its button, icon and
    ''' sets/reps labels together.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        'my custom code added to "New Forms" template**************************************************
        If formTracker.frmMachine_Pullovers_Sheet Is Nothing Then
            formTracker.frmMachine_Pullovers_Sheet = New Machine_Pullovers_Sheet
        End If
        formTracker.frmMachine_Pullovers_Sheet.Show()
        '**************************************************
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        'my custom code added to "New Forms" template**************************************************
        If formTracker.frmReverse_Grip_Barbell_Rows_Sheet Is Nothing Then
            formTracker.frmReverse_Grip_Barbell_Rows_Sheet = New Reverse_Grip_Barbell_Rows_Sheet
        End If
        formTracker.frmReverse_Grip_Barbell_Rows_Sheet.Show()
        '**************************************************
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        'my custom code added to "New Forms" template**************************************************
        If formTracker.frmSeated_Cable_Rows_Sheet Is Nothing Then
            formTracker.frmSeated_Cable_Rows_Sheet = New Seated_Cable_Rows_Sheet
        End If
        formTracker.frmSeated_Cable_Rows_Sheet.Show()
        '**************************************************
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        'my custom code added to "New Forms" template**************************************************
        If formTracker.frmChins_Sheet Is Nothing Then
            formTracker.frmChins_Sheet = New Chins_Sheet
        End If
        formTracker.frmChins_Sheet.Show()
        '**************************************************
    End Sub

    ''' <summary>
    ''' Button1 sits below the Chins row. It opens the full lat list, not only the four exercises
    ''' shown here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'my custom code added to "New Forms" template**************************************************
        If formTracker.frmLat_Exercises_All Is Nothing Then
            formTracker.frmLat_Exercises_All = New Lat_Exercises_All
        End If
        formTracker.frmLat_Exercises_All.Show()
        '**************************************************
    End Sub

    ''' <summary>
    ''' Button2 is the midback counterpart of Button1 and reuses its tracked form the same way.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'my custom code added to "New Forms" template**************************************************
        If formTracker.frmMidback_Exercises_All Is Nothing Then
            formTracker.frmMidback_Exercises_All = New Midback_Exercises_All
        End If
        formTracker.frmMidback_Exercises_All.Show()
        '**************************************************
    End Sub
End Class
