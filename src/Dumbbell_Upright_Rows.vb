''' <summary>
''' Shows one exercise on a form: an animation control at a fixed point, with menu and picture-box
''' handlers that switch between two image files and bring different panels to the front. The
''' constructor adds the animation control after InitializeComponent, and the Load handler starts
''' it. menuItem5a flips viewcounter between 0 and 1 to swap the image, and menuItem1a reads that
''' counter to restart with the matching value. Picture boxes page between first and second panels,
''' and PictureBox1 hides the form.
''' </summary>
Public Class Dumbbell_Upright_Rows

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        animCtl = New AnimateCtl
        ' strAppDir is a field initializer, so it is already set when MyBase.New returns and can
        ' be used here to build the image path.
        animCtl.Bitmap = New Bitmap(strAppDir & "/dumbell_upright_rows_on_sb.gif")

        ' The control is added after the designer controls exist, but it has no position until
        ' Load or a menu handler sets Location.
        Me.Controls.Add(animCtl)

    End Sub

    Dim animCtl As AnimateCtl

    Private delay2 As Integer = 300
    Private fw1 As Int32 = 125
    Private fw2 As Int32 = 125

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    ''' <summary>
    ''' 0 means the first image is loaded and 1 means the second; only menuItem5_Click changes it.
    ''' </summary>
    Dim viewcounter As Int32 = 0

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

        ' This restarts without reloading the bitmap, so the first argument must follow whichever
        ' image menuItem5_Click last loaded.
        If viewcounter = 0 Then
            animCtl.Location = New System.Drawing.Point(58, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New System.Drawing.Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If


    End Sub


    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' This is the folder of the running assembly's first module, and both image files are looked
    ''' up there.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.[Assembly].GetExecutingAssembly.GetModules()(0).FullyQualifiedName)


    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click

        ' Each click toggles the image. From 0 it loads the second image with fw2 and stores 1;
        ' from 1 it reloads the first image with fw1 and stores 0. A new Bitmap is created on
        ' every click.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/dumbbell_upright_rows_on2_sb.gif")

            animCtl.Location = New System.Drawing.Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/dumbell_upright_rows_on_sb.gif")

            animCtl.Location = New System.Drawing.Point(58, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If


    End Sub

    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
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
        Dim test As Int32 = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps this form instance and its state, including viewcounter, instead of closing
        ' it.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New System.Drawing.Point(58, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New System.Drawing.Point(58, 15)
        ' Every restart in this form uses this location and the same last two arguments; only the
        ' first argument changes.
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    ''' <summary>
    ''' PictureBox5 and PictureBox6 page forward and back between the two performance panels.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Me.performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.performance_p1.BringToFront()
    End Sub

    ''' <summary>
    ''' PictureBox3 and PictureBox4 page between the two start position panels in the same way.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Me.start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Me.start_position_p1.BringToFront()
    End Sub

End Class
