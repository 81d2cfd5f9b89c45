' Each handler opens another form through a reference stored on formTracker, so the form is shared
' with the rest of the program rather than owned by this one. The handlers create that form only
' while its reference is Nothing, then show it, so later clicks show the stored instance again
' instead of building a new one. The MenuItem1 handler is the exception: it closes any existing
' WorkoutWizard and always shows a freshly built one. Only MenuItem1 and the three buttons are
' bound to events here through Handles clauses.
Partial Public Class shaping_fullbody

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Comparing "Is Nothing" to True gives the same result as the plain "Is Nothing" test.
        If formTracker.frmWorkoutWizard Is Nothing = True Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' Closing the old wizard before replacing the shared reference means a second click
            ' does not leave two wizards open. The user gets a new instance rather than the one
            ' already in progress.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Storing the new form in formTracker lets other forms find the same instance, so it is never
    ''' created twice while the reference is set.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing = True Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing = True Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing = True Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing = True Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing = True Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing = True Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' These button handlers follow the same create-once-then-show rule, each with its own
    ''' formTracker field.
    ''' </summary>
    Private Sub Button80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button80.Click
        If formTracker.frmsthreeday Is Nothing = True Then
            formTracker.frmsthreeday = New sthreeday
        End If
        formTracker.frmsthreeday.Show()
    End Sub

    Private Sub Button79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button79.Click
        If formTracker.frmsfourday Is Nothing = True Then
            formTracker.frmsfourday = New sfourday
        End If
        formTracker.frmsfourday.Show()
    End Sub

    Private Sub Button78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button78.Click
        If formTracker.frmsfiveday Is Nothing = True Then
            formTracker.frmsfiveday = New sfiveday
        End If
        formTracker.frmsfiveday.Show()
    End Sub
End Class
