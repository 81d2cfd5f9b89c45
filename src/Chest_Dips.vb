''' <summary>
''' Shows an animated chest-dips demonstration on a form. Menu items and picture boxes switch the
''' animation between front and back views and bring text panels to the front. The constructor
''' builds the animation control from a GIF in the program's folder, and the form's Load handler
''' starts it; the stop and slow menu items act on that same control. A shared viewcounter flag, 0
''' for front and 1 for back, tells the start and toggle handlers which width value to pass. Panels
''' are switched with BringToFront, so the panel raised last stays visible.
''' </summary>
Public Class Chest_Dips
    Private animCtl As AnimateCtl
    Dim delay2 As Int32 = 300
    Dim fw1 As Integer = 125
    Dim fw2 As Integer = 125
    ''' <summary>
    ''' viewcounter only ever holds 0 or 1, because the toggle handler adds one from 0 and resets it
    ''' to 0 from any other value.
    ''' </summary>
    Dim viewcounter As Integer = 0 'Used to let the form know if it should display exercise from the front or back
    Dim formDisplayCounter As Integer = 0 'Keeps track of whether the form has been launched before or not.
    ''' <summary>
    ''' Holds the folder of the running assembly's first module and is prefixed to each GIF name.
    ''' Field initializers run before the constructor body, so it is already set when New loads the
    ''' first bitmap.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'CREATE THE ANIMATION CONTROL
        animCtl = New AnimateCtl()
        ' The front-view GIF is loaded here to match viewcounter's starting value of 0.
        animCtl.Bitmap = New Bitmap(strAppDir + "/chest_dips_on_sb.gif")
        Me.Controls.Add(animCtl)
    End Sub

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        Me.animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        Me.animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Restarts with the width for the current view but does not reload the bitmap, so the GIF
        ' set by the last toggle stays in use.
        If viewcounter = 0 Then
            Me.animCtl.Location = New System.Drawing.Point(58, 15)
            Me.animCtl.StartAnimation(fw1, 300, 30)
        Else
            Me.animCtl.Location = New System.Drawing.Point(58, 15)
            Me.animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub

    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' From 0, this branch loads the back GIF, starts it with fw2 and sets the flag to 1. From
        ' 1, it loads the front GIF with fw1 and resets to 0. Both branches restart the animation
        ' at the same point.
        If viewcounter = 0 Then 'BACK
            Me.animCtl.Bitmap = New Bitmap(strAppDir + "/chest_dips_on2_sb.gif")
            Me.animCtl.Location = New System.Drawing.Point(58, 15)
            Me.animCtl.StartAnimation(fw2, 300, 30)
            viewcounter += 1
        Else 'FRONT
            Me.animCtl.Bitmap = New Bitmap(strAppDir + "/chest_dips_on_sb.gif")
            Me.animCtl.Location = New System.Drawing.Point(58, 15)
            Me.animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub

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
        Dim test As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hides the form rather than closing it, so the instance and its viewcounter remain for a
        ' later Show.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.animCtl.Location = New System.Drawing.Point(58, 15)
        Me.animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.animCtl.Location = New System.Drawing.Point(58, 15)
        ' Load fires before the form is first displayed, so the animation runs as soon as it
        ' appears, using fw1 because viewcounter starts at 0.
        Me.animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' PictureBox3 and PictureBox7 page between the two start-position panels, and the pairs
        ' below do the same for the purpose and performance panels.
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        start_position_p1.BringToFront()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Panel_purpose_p2.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Panel_purpose_p1.BringToFront()
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub
End Class
