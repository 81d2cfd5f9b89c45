''' <summary>
''' Muscle Gain hub: each day button opens that split. German Volume Training and Supersets are
''' reached from a split's routine box, not from here.
''' </summary>
Partial Public Class musclegain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Home never reuses the cached home form. Any existing instance is closed and a new one is
    ''' built and shown, so the user always lands on a fresh home screen.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing = True Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmthreeday_musclegain Is Nothing Then formTracker.frmthreeday_musclegain = New threeday_musclegain
        formTracker.frmthreeday_musclegain.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If formTracker.frmfourday_musclegain Is Nothing Then formTracker.frmfourday_musclegain = New fourday_musclegain
        formTracker.frmfourday_musclegain.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If formTracker.frmfiveday_musclegain Is Nothing Then formTracker.frmfiveday_musclegain = New fiveday_musclegain
        formTracker.frmfiveday_musclegain.Show()
    End Sub

End Class
