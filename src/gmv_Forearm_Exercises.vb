' Acts as a navigation form whose menu items, buttons and picture boxes each open another form of
' the program. Every handler keeps its target form in a shared form reference, so the same window
' can be reached from this and other forms. Each handler but one creates its form on first use and
' then shows that one instance on later calls. The workout wizard handler instead closes any
' existing wizard and builds a new one every time. None of the handlers share state with one
' another beyond these references.
Partial Public Class gmv_Forearm_Exercises

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Closing the existing wizard before replacing it means that each click starts the wizard from
    ''' a fresh instance, and any progress in the old one is discarded.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' On the first call frmshaping is Nothing, so a form is created. Later calls reshow that same
    ''' instance and keep its state.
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
    ''' This button and the ones below use the same create-once pattern for the individual exercise
    ''' pages.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If frmWrist_Curls Is Nothing Then
            frmWrist_Curls = New Wrist_Curls
        End If
        frmWrist_Curls.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If frmHammer_Curls Is Nothing Then
            frmHammer_Curls = New Hammer_Curls
        End If
        frmHammer_Curls.Show()
    End Sub

    ''' <summary>
    ''' Picture clicks open the printable sheet forms, reusing the instance once it exists.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If frmBarbell_Wrist_Curls_Sheet Is Nothing Then
            frmBarbell_Wrist_Curls_Sheet = New Barbell_Wrist_Curls_Sheet
        End If
        frmBarbell_Wrist_Curls_Sheet.Show()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If frmHammer_Curls_Sheet Is Nothing Then
            frmHammer_Curls_Sheet = New Hammer_Curls_Sheet
        End If
        frmHammer_Curls_Sheet.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If frmForearm_Exercises_All Is Nothing Then
            frmForearm_Exercises_All = New Forearm_Exercises_All
        End If
        frmForearm_Exercises_All.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If frmhelp_gmv Is Nothing Then
            frmhelp_gmv = New help_gmv
        End If
        frmhelp_gmv.Show()
    End Sub
End Class
