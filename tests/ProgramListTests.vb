''' <summary>
''' Opens Incline Bench Press from the chest list, taps its view and play items, and hides it with
''' PictureBox1. Tapping the chest button again must show that same instance from
''' frmInclineBenchPress.
''' </summary>
Public Class ProgramListTests
    Inherits ProgramTest

    <Fact>
    Public Sub InclineBenchPressChangesViewAndHidesBehindItsBackPicture()
        Dim chest = Opened(New chest_exercises)
        Tap(chest.Button140)
        Dim demo = formTracker.frmInclineBenchPress
        Tap(demo.menuItem5a)
        Tap(demo.menuItem1a)
        Tap(demo.menuItem5a)
        Assert.True(demo.Visible)
        Tap(demo.PictureBox1)
        Assert.False(demo.Visible)
        Tap(chest.Button140)
        Assert.Same(demo, formTracker.frmInclineBenchPress)
        Assert.True(demo.Visible)
    End Sub

End Class
