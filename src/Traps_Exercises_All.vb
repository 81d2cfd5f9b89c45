' Serves as a navigation form: each menu item, button and picture box opens one other form, held
' in a shared frm-prefixed variable declared outside this class part. Most handlers create their
' form only when that variable is Nothing and otherwise show the instance already stored, so one
' window per target is reused across clicks. The first menu handler instead always replaces its
' form with a new one, and the PictureBox2 handler also brings its form to the front.
Partial Public Class Traps_Exercises_All
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls exist only after InitializeComponent has run, so any setup that touches them
    ''' belongs after that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Unlike the other handlers, each click here starts a fresh WorkoutWizard, so it always opens
    ''' in its initial state rather than carrying over what an earlier instance held.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            ' The previous wizard is closed before its reference is overwritten, so repeated
            ' clicks leave one wizard open instead of stacking a new window each time.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Lazy creation: the first call builds the form, and later calls reuse the same instance, so
    ''' its contents persist between openings. This handler has no Handles clause, so something else
    ''' must attach it to an event before it runs.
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

    ''' <summary>
    ''' Each button opens the form for one exercise, following the same create-once-then-reuse rule.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If frmBarbell_Upright_Rows Is Nothing Then
            frmBarbell_Upright_Rows = New Barbell_Upright_Rows
        End If
        frmBarbell_Upright_Rows.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If frmBarbell_Shrugs Is Nothing Then
            frmBarbell_Shrugs = New Barbell_Shrugs
        End If
        frmBarbell_Shrugs.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If frmSmith_Upright_Rows Is Nothing Then
            frmSmith_Upright_Rows = New Smith_Upright_Rows
        End If
        frmSmith_Upright_Rows.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If frmDumbbell_Upright_Rows Is Nothing Then
            frmDumbbell_Upright_Rows = New Dumbbell_Upright_Rows
        End If
        frmDumbbell_Upright_Rows.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If frmSmith_Shrugs Is Nothing Then
            frmSmith_Shrugs = New Smith_Shrugs
        End If
        frmSmith_Shrugs.Show()
    End Sub

    ''' <summary>
    ''' Opens the second page of this exercise list.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If frmTraps_Exercises_Allp2 Is Nothing Then
            frmTraps_Exercises_Allp2 = New Traps_Exercises_Allp2
        End If
        frmTraps_Exercises_Allp2.Show()
        ' BringToFront raises the page above other windows even when it was already open and
        ' hidden behind them, which Show alone does not guarantee for a visible form.
        frmTraps_Exercises_Allp2.BringToFront()
    End Sub

    ''' <summary>
    ''' Picture boxes 1 and 3 to 6 each open the sheet form paired with one exercise button, created
    ''' once and reused like the exercise forms.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If frmBarbell_Upright_Rows_Sheet Is Nothing Then
            frmBarbell_Upright_Rows_Sheet = New Barbell_Upright_Rows_Sheet
        End If
        frmBarbell_Upright_Rows_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If frmSmith_Upright_Rows_Sheet Is Nothing Then
            frmSmith_Upright_Rows_Sheet = New Smith_Upright_Rows_Sheet
        End If
        frmSmith_Upright_Rows_Sheet.Show()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If frmDumbbell_Upright_Rows_Sheet Is Nothing Then
            frmDumbbell_Upright_Rows_Sheet = New Dumbbell_Upright_Rows_Sheet
        End If
        frmDumbbell_Upright_Rows_Sheet.Show()
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        If frmBarbell_Shrugs_Sheet Is Nothing Then
            frmBarbell_Shrugs_Sheet = New Barbell_Shrugs_Sheet
        End If
        frmBarbell_Shrugs_Sheet.Show()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        If frmSmith_Shrugs_Sheet Is Nothing Then
            frmSmith_Shrugs_Sheet = New Smith_Shrugs_Sheet
        End If
        frmSmith_Shrugs_Sheet.Show()
    End Sub
End Class
