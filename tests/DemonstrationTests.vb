Imports System.Diagnostics

Public Class DemonstrationTests
    Inherits ProgramTest

    ''' <summary>
    ''' Three solid colours let Showing tell each frame of a test strip apart by a single pixel.
    ''' </summary>
    Private Shared ReadOnly Shades() As Color = {Color.Red, Color.Lime, Color.Blue}

    ''' <summary>A strip of one frame per shade, each frameWidth wide.</summary>
    Private Shared Function Strip(ByVal frameWidth As Integer, ByVal height As Integer) As Bitmap
        ' With frameWidth 235 the strip is 705 wide, and frame i covers x from i*235 to (i+1)*235.
        Dim result As New Bitmap(frameWidth * Shades.Length, height)
        Using g As Graphics = Graphics.FromImage(result)
            For i As Integer = 0 To Shades.Length - 1
                g.FillRectangle(New SolidBrush(Shades(i)), i * frameWidth, 0, frameWidth, height)
            Next
        End Using
        Return result
    End Function

    ''' <summary>The frame the control shows now, as the screen draws it (-1 for none of the strip's).</summary>
    Private Shared Function Showing(ByVal animation As AnimateCtl) As Integer
        Using shot As New Bitmap(animation.Width, animation.Height)
            animation.DrawToBitmap(shot, New Rectangle(Point.Empty, shot.Size))
            ' The colour at pixel (1,1) is looked up in Shades, and its index is the frame number.
            ' Any other colour, such as a picture that is not the strip, gives -1.
            Return Array.FindIndex(Shades, Function(c) c.ToArgb() = shot.GetPixel(1, 1).ToArgb())
        End Using
    End Function

    ''' <summary>Lets the screens run until the frame shown changes or limit ms pass; gives the ms waited.</summary>
    Private Shared Function NextFrame(ByVal animation As AnimateCtl, Optional ByVal limit As Integer = 3000) As Long
        Dim before As Integer = Showing(animation)
        Dim clock As Stopwatch = Stopwatch.StartNew()
        ' DoEvents lets the screens' timers and painting run while the test waits, and the 5 ms
        ' sleep keeps the loop from spinning.
        While Showing(animation) = before AndAlso clock.ElapsedMilliseconds < limit
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
        Return clock.ElapsedMilliseconds
    End Function

    <Fact>
    Public Sub SquatsPlaysPausesSlowsChangesViewAndShowsItsNotes()
        Tap(Opened(New quad_exercises).Button138)
        Dim squats As Squats = formTracker.frmSquats
        Dim animation As AnimateCtl = squats.Controls.OfType(Of AnimateCtl).Single()
        ' The demonstration's own pictures are replaced by a 235 by 129 colour strip so that
        ' Showing can read the frames; the size check at the end expects the control to keep this
        ' size.
        animation.Bitmap = Strip(235, 129)

        Tap(squats.menuItem1a)
        Dim seen As New List(Of Integer) From {Showing(animation)}
        ' Playing must show frames 0, 1 and 2 and then wrap to 0, with each change arriving within
        ' a second.
        For i As Integer = 1 To 3
            Assert.InRange(NextFrame(animation), 0, 1000)
            seen.Add(Showing(animation))
        Next
        Assert.Equal({0, 1, 2, 0}, seen)

        Tap(squats.menuItem3a)
        Dim paused As Integer = Showing(animation)
        ' While paused, no change may come for the whole 1000 ms limit.
        Assert.True(NextFrame(animation, 1000) >= 1000)
        Assert.Equal(paused, Showing(animation))

        Tap(squats.menuItem1a)
        ' After three taps on the slowing item, the first NextFrame waits for a frame change, so
        ' the second one times a whole gap, which must be at least 550 ms.
        For i As Integer = 1 To 3
            Tap(squats.menuItem4a)
        Next
        NextFrame(animation)
        Assert.InRange(NextFrame(animation), 550, 3000)

        ' Each view change puts in a bitmap that is not the test strip, and the second one is a
        ' different object again, yet the control keeps its 235 by 129 size.
        Tap(squats.menuItem5a)
        Dim second As Bitmap = animation.Bitmap
        Assert.Equal(-1, Showing(animation))
        Tap(squats.menuItem5a)
        Assert.NotSame(second, animation.Bitmap)
        Assert.Equal(-1, Showing(animation))
        Assert.Equal(New Size(235, 129), animation.Size)

        Dim steps(,) As Object = {
            {squats.menuItem10a, squats.Panel_purpose_p1}, {squats.menuItem7a, squats.equipmnent_variations},
            {squats.menuItem8a, squats.start_position_p1}, {squats.PictureBox3, squats.start_position_p2},
            {squats.PictureBox7, squats.start_position_p1}, {squats.menuItem9a, squats.performance_p1},
            {squats.PictureBox5, squats.performance_p2}, {squats.PictureBox4, squats.performance_p3},
            {squats.PictureBox2, squats.performance_p2}, {squats.PictureBox6, squats.performance_p1}}
        For i As Integer = 0 To steps.GetUpperBound(0)
            Tap(steps(i, 0))
            ' GetChildAtPoint gives the topmost child at (20,200), so each tap must bring its page
            ' to the front there. The pictures step forward and back between the pages of one
            ' section.
            Assert.Same(steps(i, 1), squats.GetChildAtPoint(New Point(20, 200)))
        Next
    End Sub

    <Fact>
    Public Sub AStripPlaysItsLoopsThenStaysOnItsLastFrame()
        Dim animation As New AnimateCtl With {.Bitmap = Strip(20, 10)}
        Opened(New Form).Controls.Add(animation)
        ' The expected list holds two passes through the three frames; after that no change comes
        ' within 500 ms and the loop ends.
        animation.StartAnimation(20, 60, 2)
        Dim seen As New List(Of Integer) From {Showing(animation)}
        While NextFrame(animation, 500) < 500
            seen.Add(Showing(animation))
        End While
        Assert.Equal({0, 1, 2, 0, 1, 2}, seen)
    End Sub

End Class
