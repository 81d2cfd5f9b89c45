' Shows the standing calf raise exercise: an AnimateCtl plays one of two GIF views, and menu items
' and picture boxes bring instruction panels to the front. The constructor loads the first GIF and
' adds the control, and the Load handler then positions and starts it. viewcounter records which
' view is loaded. Menu item 5 swaps the bitmap, location and fw value together and flips the
' counter, while menu item 1 restarts whichever view the counter names.
Option Strict Off
Option Explicit On
Public Class Standing_Calf_Raises

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        animCtl = New AnimateCtl
        ' strAppDir is already set here although it is declared further down, because VB runs
        ' instance field initializers right after MyBase.New.
        animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/standing_calfraises_on_sb.gif")
        Me.Controls.Add(animCtl)
    End Sub

    ''' <summary>
    ''' The handlers below rely on this control having been created and added in the constructor.
    ''' </summary>
    Dim animCtl As AnimateCtl 'custom animation class (to facilitate, e.g. pausing an animation with a common GIF reader)

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub
    'This Project uses animation In Each Form (To demonstrate the exercise)

    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 75
    Dim fw2 As Integer = 235

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

        ' Restarts the view already loaded: 0 pairs the first GIF with x = 82 and fw1 (75), and 1
        ' pairs the second GIF with x = 5 and fw2 (235).
        If viewcounter = 0 Then
            animCtl.Location = New System.Drawing.Point(82, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If

    End Sub
    ''' <summary>
    ''' Holds 0 while standing_calfraises_on_sb.gif is loaded and 1 while
    ''' standing_calfraises_on2_sb.gif is loaded; only menuItem5_Click changes it.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0

    ''' <summary>
    ''' Folder of the running assembly's first module, used to build the GIF paths.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName( _
      System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Repeated clicks alternate the views: from 0 it loads the second GIF and sets the counter
        ' to 1, and from 1 it reloads the first GIF and resets the counter to 0.
        If viewcounter = 0 Then


            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/standing_calfraises_on2_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/standing_calfraises_on_sb.gif")
            animCtl.Location = New System.Drawing.Point(82, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' BringToFront raises the panel above its siblings, so the panel raised last is the one
        ' shown.
        Me.Panel_purpose_p1.BringToFront()

    End Sub


    Private Sub menuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem7a.Click
        Me.equipmnent_variations.BringToFront()
    End Sub

    Private Sub menuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
        Me.start_position_p1.BringToFront()
    End Sub

    Private Sub menuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
        Me.performance_p1.BringToFront()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim counter As Integer = 1

    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide leaves the form instance and its animation state in place, so showing it again
        ' resumes from them.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New System.Drawing.Point(82, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The constructor has already loaded the first GIF, which matches viewcounter's starting
        ' value of 0.
        animCtl.Location = New System.Drawing.Point(82, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    ''' <summary>
    ''' Picture boxes 5 and 6 page between the two performance panels.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Me.performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.performance_p1.BringToFront()
    End Sub

    ''' <summary>
    ''' Picture boxes 3 and 2 show start position page 2, 7 shows page 1 and 4 shows page 3.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Me.start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Me.start_position_p1.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Me.start_position_p3.BringToFront()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Me.start_position_p2.BringToFront()
    End Sub
End Class
