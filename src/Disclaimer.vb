' Shows a disclaimer as stacked panels, moving between them by bringing one panel to the front:
' next_btn shows page 2, back_btn page 1, PictureBox1 page 3 and PictureBox2 back to page 2. The
' menu handlers open other forms through form variables that this class reads and assigns.
' MenuItem1 always closes any existing WorkoutWizard and shows a new one, so each click starts the
' wizard fresh. The other menu handlers create their form only when its variable is Nothing and
' otherwise show the same instance again. The constructor must call InitializeComponent before the
' panels and buttons exist for these handlers.
Partial Public Class Disclaimer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard()
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard()
        End If
        frmWorkoutWizard.Show()

    End Sub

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
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()

    End Sub

    Private Sub next_btn_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles next_btn.Click

        Me.disclaimerp2.BringToFront()

    End Sub

    Private Sub back_btn_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles back_btn.Click

        Me.disclaimerp1.BringToFront()

    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        Me.disclaimerp3.BringToFront()

    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        Me.disclaimerp2.BringToFront()

    End Sub

End Class
