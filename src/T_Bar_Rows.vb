''' <summary>
''' A Windows Forms screen that plays a GIF frame strip in an AnimateCtl and lets menu items and
''' picture boxes switch which information panel is on top. The constructor loads the first strip
''' from the executable's folder and adds the control. Load then places it and starts it. Menu item
''' 5 swaps between two strips, using viewcounter as a 0/1 flag, and menu item 1 restarts whichever
''' strip that flag selects. The panel handlers call BringToFront, so the last panel raised stays
''' visible.
''' </summary>
Public Class  T_Bar_Rows
    Inherits System.Windows.Forms.Form
    Private animCtl As AnimateCtl


    Dim delay2 As Integer = 300
    ''' <summary>
    ''' fw1 and fw2 are the first StartAnimation argument for the first and second strip; since both
    ''' are 235, switching strips does not change that argument.
    ''' </summary>
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235

    ''' <summary>
    ''' 0 while the first strip is loaded, 1 after menu item 5 switches to the second; the Else
    ''' branch resets it, so it never exceeds 1.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Folder of the executing assembly's first module; image paths append "/name" to it, so the
    ''' GIFs must sit beside the executable.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        animCtl = New AnimateCtl()

        ' A missing or unreadable GIF makes the Bitmap constructor throw, so the form fails to
        ' construct.
        animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/t_bar_rows_on_sb.gif")


        Me.Controls.Add(animCtl)

    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Both branches use the same location; the flag only picks fw1 or fw2 for the strip menu
        ' item 5 last loaded.
        If (viewcounter = 0) Then
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)

        Else
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)

        End If
    End Sub

    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Toggle trace: with viewcounter 0, a click loads the on2 strip, starts it with fw2 and
        ' sets the flag to 1; the next click reloads the first strip with fw1 and sets it back to
        ' 0.
        If (viewcounter = 0) Then
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/t_bar_rows_on2_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/t_bar_rows_on_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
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
        Dim p As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps this form instance and its animation state, so it can be shown again without
        ' being rebuilt.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New System.Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On first load viewcounter is 0, so starting the first strip with fw1 matches the bitmap
        ' set in the constructor.
        animCtl.Location = New System.Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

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

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' PictureBox2 and PictureBox3 both raise the same start_position_p2 panel.
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        start_position_p3.BringToFront()
    End Sub
End Class
