''' <summary>
''' Shows an animated exercise demonstration on a form, with panels of text that the user brings
''' forward from menus or picture boxes. The constructor loads a GIF into an AnimateCtl and adds it
''' to the form, and Load starts it playing. Menu items stop, slow or restart the animation, or swap
''' between two GIFs, and viewcounter records which GIF is loaded. Other menu items and picture
''' boxes raise panels to the front, and PictureBox1 hides the form.
''' </summary>
Public Class One_leg_Dumbbell_Calf_Raises
    Inherits System.Windows.Forms.Form
    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    ''' <summary>
    ''' Is 0 while the first GIF is loaded and 1 after menuItem5a swaps in the second; it decides
    ''' whether fw1 or fw2 is passed to StartAnimation.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Is the folder of the executing assembly's first module; all GIF paths are built from it, so
    ''' the images must sit beside the executable or building the Bitmap fails.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    ''' <summary>
    ''' Creates animCtl here because the Load handler and the menu handlers all use it without
    ''' checking for Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        '------------added -------------
        '=============================
        ' Make an instance of your animation control.
        '=============================
        animCtl = New AnimateCtl()

        '=============================
        ' Set the image.
        '=============================
        animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir + "/" + "one_leg_d_calfraise_on_sb.gif")
        '=============================
        ' Add the control to the form.
        '=============================
        Me.Controls.Add(animCtl)


        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()

    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    ''' <summary>
    ''' Restarts the current GIF, passing fw1 or fw2 to match viewcounter; both are 235, so at
    ''' present the two branches differ only in which field they read.
    ''' </summary>
    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        If viewcounter = 0 Then
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)

        End If

    End Sub

    ''' <summary>
    ''' Toggles between the two GIFs, loading a new Bitmap on each click, e.g. viewcounter 0 loads
    ''' the "on2" image and becomes 1, and the next click reloads the first image and resets it to
    ''' 0.
    ''' </summary>
    Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        If viewcounter = 0 Then
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir + "/" + "one_leg_d_calfraise_on2_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir + "/" + "one_leg_d_calfraise_on_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If

    End Sub

    ''' <summary>
    ''' Each topic item raises its panel above the others rather than hiding them, so the panel
    ''' raised last stays visible.
    ''' </summary>
    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        Panel_purpose_p1.BringToFront()
    End Sub

    Private Sub menuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem7a.Click

        equipmnent_variations.BringToFront()
    End Sub

    Private Sub menuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
        start_position_p1.BringToFront()
    End Sub

    Private Sub menuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
        performance_p1.BringToFront()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim tmp1 As Integer = 1
    End Sub

    ''' <summary>
    ''' Hides the form instead of closing it, so the instance, its loaded GIF and viewcounter remain
    ''' for the next show.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Animate the movie.
        animCtl.Location = New System.Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    ''' <summary>
    ''' Starts the first GIF at the same location and with the same arguments that menuItem1a uses
    ''' for view 0.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New System.Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    ''' <summary>
    ''' PictureBox5 and PictureBox6 step forward and back between the two performance panels.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

    ''' <summary>
    ''' PictureBox3 and PictureBox7 page between the two start-position panels in the same way.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        start_position_p1.BringToFront()
    End Sub
End Class
