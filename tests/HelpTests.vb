''' <summary>
''' Opens the help screens from the start screen's menu items and checks that each one becomes
''' visible in its formTracker slot, with its heading in Label86 for three of them. The German
''' Volume Training help is reached through that hub's Button42 and then the calf list's Button2,
''' and its PictureBox1 must hide it again.
''' </summary>
Public Class HelpTests
    Inherits ProgramTest

    <Fact>
    Public Sub HelpMenuItemsAndTheGermanVolumeTrainingQuestionMarkShowTheirScreens()
        Dim start = Opened(New WorkoutWizard)
        Tap(start.MenuItem12)
        Assert.True(formTracker.frmhelp_navigation.Visible)
        Assert.Equal("Moving Around The Program", formTracker.frmhelp_navigation.Label86.Text)
        Tap(start.MenuItem13)
        Assert.True(formTracker.frmhelp_savingwokouts.Visible)
        Assert.Equal("Saving Your Workouts", formTracker.frmhelp_savingwokouts.Label86.Text)
        Tap(start.MenuItem14)
        Assert.True(formTracker.frmhelp_viewingworkouts.Visible)
        Tap(start.MenuItem8)
        Assert.True(formTracker.frmhelp_aboutpts.Visible)
        Assert.Equal("About S.F.L.", formTracker.frmhelp_aboutpts.Label86.Text)

        Tap(Opened(New GermanVolumeTraining).Button42)
        Tap(formTracker.frmgmv_calf_exercises.Button2)
        Assert.True(formTracker.frmhelp_gmv.Visible)
        Assert.Equal("German Volume Training", formTracker.frmhelp_gmv.Label86.Text)
        Tap(formTracker.frmhelp_gmv.PictureBox1)
        Assert.False(formTracker.frmhelp_gmv.Visible)
    End Sub

End Class
