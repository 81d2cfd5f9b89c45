''' <summary>
''' Shows a looping hack squat animation alongside switchable text pages. The constructor loads a
''' GIF from the executable's folder into an AnimateCtl that it creates and adds to the form. The
''' Load event and the menu items start, stop, slow or swap that animation. The viewcounter field
''' records which of two GIFs is loaded, so restarting uses the matching fw1 or fw2 value. The other
''' menu items and the picture boxes change the visible page by bringing one of several overlapping
''' panels to the front.
''' </summary>
Public Class Hack_Squats

    ''' <summary>
    ''' Created in the constructor before any event can fire, so every handler can use it without a
    ''' null check.
    ''' </summary>
    Dim animCtl As AnimateCtl
    Dim delay2 As Int32 = 300
    Dim fw1 As Int32 = 235
    Dim fw2 As Int32 = 235
    ''' <summary>
    ''' Only 0 or 1: 0 means hack_squat_on_sb.gif is loaded, 1 means hack_squat_on2_sb.gif;
    ''' menuItem5 flips it.
    ''' </summary>
    Dim viewcounter As Int32 = 0

    Private formDisplayCounter As Integer = 0

    ''' <summary>
    ''' Folder holding the assembly's first module; the GIF paths are built by appending "/filename"
    ''' to it.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        animCtl = New AnimateCtl

        ' A missing or unreadable file makes the Bitmap constructor throw, so the form is never
        ' created.
        animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir + "/hack_squat_on_sb.gif")

        ' Add AnimCtrl (a user control)
        Me.Controls.Add(animCtl)

    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click

        animCtl.StopAnimation()

    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click

        animCtl.slowAnimation()

    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Picks fw1 or fw2 to match the GIF currently loaded; both are 235 now, so the branches
        ' differ only in which field they read.
        If viewcounter = 0 Then
            animCtl.Location = New Drawing.Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the GIF. With viewcounter 0 it loads the on2 GIF, starts with fw2 and sets 1; the
    ''' next click reloads the first GIF, uses fw1 and resets to 0.
    ''' </summary>
    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        If viewcounter = 0 Then
            Me.animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir + "/hack_squat_on2_sb.gif")
            animCtl.Location = New Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter += 1
        Else
            Me.animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir + "/hack_squat_on_sb.gif")
            animCtl.Location = New Drawing.Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        Panel_purpose_p1.BringToFront()
    End Sub

    Private Sub menuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem7a.Click
        equipmnent_variations.BringToFront()
    End Sub

    Private Sub menuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
        start_position_p1.BringToFront()
    End Sub

    Private Sub menuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
        performance_p1.BringToFront()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim placeholderValue As Integer

        placeholderValue = 1

    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        ' Hide only makes the form invisible, so it can be shown again with its current panel and
        ' animation.
        Me.Hide()

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        animCtl.Location = New Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    ''' <summary>
    ''' Starts with fw1 because the constructor loaded the first GIF and viewcounter begins at 0.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        animCtl.Location = New Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    ''' <summary>
    ''' Each picture box acts as a page link: BringToFront lifts the named panel above its
    ''' overlapping siblings.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click

        performance_p2.BringToFront()

    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click

        performance_p1.BringToFront()

    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

        start_position_p2.BringToFront()

    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click

        start_position_p1.BringToFront()

    End Sub

    ''' <summary>
    ''' Moves forward to page three of the performance panels; PictureBox2 goes back to page two.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click

        performance_p3.BringToFront()

    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        performance_p2.BringToFront()

    End Sub
End Class
