''' <summary>
''' Acts as a navigation window: menu items, a button and a picture box each open another form held
''' in a shared variable declared outside this class. Most handlers create that form only when its
''' variable is Nothing and then call Show, so later clicks bring back the same instance. The wizard
''' handler is the exception and replaces its form on every click.
''' </summary>
Public Class Outer_Thigh_Exercises_All
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            ' An existing wizard is closed before the variable is replaced, so each click restarts
            ' the wizard with a fresh instance instead of leaving the old one open.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If

        frmWorkoutWizard.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Creating only on Nothing means the first click builds the form and every later click
        ' shows that same object again.
        If frmshaping Is Nothing Then
            frmshaping = New shaping()
        End If
        frmshaping.Show()

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy()
        End If
        frmanatomy.Show()

    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then
            frmwts = New wts()
        End If
        frmwts.Show()

    End Sub


    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs()
        End If
        frmtraininglogs.Show()

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos()
        End If
        frmexDemos.Show()

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain()
        End If
        frmMuscleGain.Show()

    End Sub


    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If frmCable_Abductors Is Nothing Then
            frmCable_Abductors = New Cable_Abductors()
        End If
        frmCable_Abductors.Show()

    End Sub


    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' The picture box opens the sheet form while Button138 opens the exercise form, and each
        ' form is kept in its own variable.
        If frmCable_Abductors_Sheet Is Nothing Then
            frmCable_Abductors_Sheet = New Cable_Abductors_Sheet()
        End If
        frmCable_Abductors_Sheet.Show()

    End Sub

End Class
