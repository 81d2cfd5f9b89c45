' A form that plays an exercise animation and switches between information panels. The constructor
' loads a GIF from the program's folder into an AnimateCtl and adds it to the form, and the Load
' handler then places and starts it. Menu items start, stop or slow the animation, or swap between
' two GIFs. Other menu items and picture clicks bring one panel to the front. The viewcounter
' field records which of the two GIFs is loaded, so a restart uses the matching width field.
Partial Public Class Floor_Crunches

    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Folder of the executing assembly's first module. Every GIF path is built from it, so the
    ''' images must sit beside the program.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        animCtl = New AnimateCtl

        ' The Bitmap constructor throws if the file is missing, so the form cannot be created
        ' without this image. The control is only placed and started later, in the Load handler.
        animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/floor_crunches_on_sb.gif")
        Me.Controls.Add(animCtl)
    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    ''' <summary>
    ''' Replays the bitmap that is already loaded without reloading it. It picks fw1 or fw2 by
    ''' viewcounter so the value matches the GIF that menuItem5 last set.
    ''' </summary>
    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        If viewcounter = 0 Then
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub
    ''' <summary>
    ''' Toggles between the two GIFs. For example, with viewcounter 0 it loads the on2 image, starts
    ''' it with fw2 and sets viewcounter to 1. The next click loads the original image with fw1 and
    ''' resets viewcounter to 0.
    ''' </summary>
    Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        If viewcounter = 0 Then
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/floor_crunches_on2_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/floor_crunches_on_sb.gif")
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
        Dim a As Integer = 1
    End Sub

    ''' <summary>
    ''' Hide keeps the form instance and its animation control alive rather than disposing them, so
    ''' the form can be shown again.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Hide()
    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New System.Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    ''' <summary>
    ''' Gives the animation the same location and arguments that menuItem1 uses for the first image.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New System.Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()

    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p3.BringToFront()

    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()

    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        start_position_p1.BringToFront()

    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        performance_p1.BringToFront()

    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        performance_p2.BringToFront()

    End Sub
End Class
