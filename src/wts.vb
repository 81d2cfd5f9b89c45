''' <summary>
''' The training journal's entry screen: each button opens one journal screen, created on first
''' use and kept in its formTracker slot.
''' </summary>
Public Class wts

    ''' <summary>
    ''' No journal screen is built here; each one is created on the first tap of its button.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Menu item 1 always brings up a newly built start screen rather than showing an existing one
    ''' again. The new screen is stored in the same formTracker slot.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing = True Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' The old start screen is closed before its slot is overwritten, so only the new one
            ' stays open.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Each button below keeps one journal screen in its own formTracker slot. The first tap builds
    ''' it, and later taps show that same instance again, so pressing a button many times adds no
    ''' further screens.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmjournal_dates Is Nothing Then formTracker.frmjournal_dates = New journal_dates
        formTracker.frmjournal_dates.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If formTracker.frmjournal_exercises Is Nothing Then formTracker.frmjournal_exercises = New journal_exercises
        formTracker.frmjournal_exercises.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If formTracker.frmjournal_addnotes Is Nothing Then formTracker.frmjournal_addnotes = New journal_addnotes
        formTracker.frmjournal_addnotes.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If formTracker.frmjournal_viewnotes Is Nothing Then formTracker.frmjournal_viewnotes = New journal_viewnotes
        formTracker.frmjournal_viewnotes.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If formTracker.frmjournal_erase_entry Is Nothing Then formTracker.frmjournal_erase_entry = New journal_erase_entry
        formTracker.frmjournal_erase_entry.Show()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If formTracker.frmjournal_erase_exercise Is Nothing Then formTracker.frmjournal_erase_exercise = New journal_erase_exercise
        formTracker.frmjournal_erase_exercise.Show()
    End Sub

End Class
