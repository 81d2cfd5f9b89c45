' Shows an exercise animation from a GIF and switches between text panels on a Windows form. The
' constructor loads the first GIF into an AnimateCtl, and Load places and starts it. The menu
' handlers stop, slow, restart or swap the animation, with viewcounter recording which of the two
' GIFs is loaded so that restarts use the matching position and first argument. Other menu items
' and picture boxes bring a chosen panel to the front.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.Reflection
Public Class Dumbbell_Wrist_Curls

    Inherits System.Windows.Forms.Form

    Private animCtl As AnimateCtl
    Private delay2 As Integer = 300
    ''' <summary>
    ''' fw1 goes with the first GIF drawn at x=58, and fw2 goes with the second GIF drawn at x=5.
    ''' Each is passed as the first argument to StartAnimation.
    ''' </summary>
    Private fw1 As Integer = 125
    Private fw2 As Integer = 235
    ''' <summary>
    ''' 0 means the first GIF is loaded and 1 means the second. menuItem5_Click is the only code
    ''' that changes it, and it alternates between these two values.
    ''' </summary>
    Private viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Directory of the executing assembly's first module, so the GIFs are read from beside the
    ''' executable rather than from the working directory.
    ''' </summary>
    Dim strAppDir As String = Path.GetDirectoryName([Assembly].GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    ''' <summary>
    ''' The bitmap is assigned here because Form_demo_Load starts the animation and relies on an
    ''' image already being set.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()
        '
        ' Create a new animCtl instance.
        '
        animCtl = New AnimateCtl()
        '
        ' Set the image to be animated.
        '
        animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_wristcurls_on_sb.gif")
        '
        ' Add the animCtl object to the form.
        '
        Me.Controls.Add(animCtl)

    End Sub

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click

        animCtl.StopAnimation()

    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click

        animCtl.slowAnimation()

    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

        ' Restarts whichever GIF is loaded without swapping it. For example, with viewcounter 1
        ' the control moves to (5,15) and restarts with fw2.
        If viewcounter = 0 Then
            animCtl.Location = New System.Drawing.Point(58, 15)
            ' Specifies current position
            animCtl.StartAnimation(fw1, 300, 30)
            ' Starts the animation
            ' Speed, (initial) delay
        Else
            animCtl.Location = New System.Drawing.Point(5, 15)
            ' Specifies current position
            animCtl.StartAnimation(fw2, 300, 30)
            ' Starts the animation
            ' Speed, (initial) delay
        End If

    End Sub

    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click

        ' Swaps to the other GIF and sets the location and first argument to match it before
        ' starting. Starting from 0, this loads the second GIF at (5,15) with fw2 and sets the
        ' counter to 1. The next click loads the first GIF at (58,15) with fw1 and resets the
        ' counter to 0.
        If viewcounter = 0 Then

            animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_wristcurls_on2_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
            ' Specifies current position
            animCtl.StartAnimation(fw2, 300, 30)
            ' Starts the animation
            ' Speed, (initial) delay
            viewcounter += 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_wristcurls_on_sb.gif")
            animCtl.Location = New System.Drawing.Point(58, 15)
            ' Specifies current position
            animCtl.StartAnimation(fw1, 300, 30)
            ' Starts the animation
            ' Speed, (initial) delay
            viewcounter = 0
        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click

        ' Each of these handlers shows its panel by raising it in the z-order over the others that
        ' share its space.
        Me.Panel_purpose_p1.BringToFront()

    End Sub

    Private Sub menuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem7a.Click

        Me.equipmnent_variations.BringToFront()

    End Sub

    Private Sub menuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem8a.Click

        Me.start_position_p1.BringToFront()

    End Sub

    Private Sub menuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem9a.Click

        Me.performance_p1.BringToFront()

    End Sub

    Private Sub MenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Tarsals As Integer
        Tarsals = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hiding keeps this form instance alive, so it can be shown again later.
        Me.Hide()
    End Sub


    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '
        ' Place the image.
        '
        animCtl.Location = New System.Drawing.Point(58, 15)
        ' Specifies current position
        '
        '
        ' Start the animation.
        '
        animCtl.StartAnimation(fw1, 300, 30)
        ' Starts the animation
        ' Speed, (initial) delay

    End Sub

    ''' <summary>
    ''' On first load viewcounter is 0 and the constructor has loaded the first GIF, so the fw1
    ''' settings and the (58,15) position match that image.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        ' Place the image.
        '
        animCtl.Location = New System.Drawing.Point(58, 15)
        ' Specifies current position
        '
        ' Start the animation.
        '
        animCtl.StartAnimation(fw1, 300, 30)
        ' Starts the animation
        ' Speed, (initial) delay
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' PictureBox5 and PictureBox6 page between the two performance panels, and PictureBox3 and
        ' PictureBox4 do the same for the start-position panels.
        Me.performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Me.start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Me.start_position_p1.BringToFront()
    End Sub
End Class
