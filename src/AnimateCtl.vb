''' <summary>
''' Plays an animation from one Bitmap that holds its frames side by side, each frameWidth pixels
''' wide and as tall as the bitmap. The exercise demonstration forms set Bitmap, place the control
''' with Location and drive it from their PLAY, PAUSE and SLOWER menu items.
''' </summary>
Public Class AnimateCtl
    Inherits Control

    Private WithEvents timer As New Timer
    Private image As Bitmap
    Private frameWidth As Integer
    Private frameCount As Integer
    Private frame As Integer
    Private loopsLeft As Integer

    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)
    End Sub

    Public Property Bitmap() As Bitmap
        Get
            Return image
        End Get
        Set(ByVal value As Bitmap)
            image = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Sizes the control to one frame and shows the frames in turn from the first, one every
    ''' delay milliseconds, until the whole strip has played loops times.
    ''' </summary>
    Public Sub StartAnimation(ByVal frameWidth As Integer, ByVal delay As Integer, ByVal loops As Integer)
        Me.frameWidth = frameWidth
        frameCount = Math.Max(1, image.Width \ frameWidth)
        frame = 0
        loopsLeft = loops
        Size = New Size(frameWidth, image.Height)
        timer.Interval = delay
        timer.Start()
        Invalidate()
    End Sub

    ''' <summary>Stops on the frame now showing.</summary>
    Public Sub StopAnimation()
        timer.Stop()
    End Sub

    ''' <summary>Each call adds 100 milliseconds between frames.</summary>
    Public Sub slowAnimation()
        timer.Interval += 100
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        If frame + 1 < frameCount Then
            frame += 1
        Else
            loopsLeft -= 1
            If loopsLeft <= 0 Then
                timer.Stop()
                Return
            End If
            frame = 0
        End If
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        If image Is Nothing OrElse frameWidth = 0 Then Return
        e.Graphics.DrawImage(image, New Rectangle(0, 0, frameWidth, image.Height), New Rectangle(frame * frameWidth, 0, frameWidth, image.Height), GraphicsUnit.Pixel)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then timer.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
