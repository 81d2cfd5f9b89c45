''' <summary>
''' A form that plays a looping exercise animation and switches between stacked information panels.
''' The constructor places an AnimateCtl holding the first image. Load starts it, and the menu
''' handlers stop it, slow it, restart it or swap to the second image. viewcounter records which
''' image is showing, so every restart uses the matching position and fw value. The other menu items
''' and picture boxes raise a panel with BringToFront, and one picture box hides the form.
''' </summary>
Public Class Close_Grip_Chins

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


        animCtl = New AnimateCtl()

        ' strAppDir is already set here because field initializers run right after MyBase.New,
        ' before the rest of the constructor body.
        animCtl.Bitmap = New Bitmap(strAppDir & "/close_grip_chins_on_sb.gif")
        Me.Controls.Add(animCtl)

    End Sub

    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 125

    ''' <summary>
    ''' Holds only 0 or 1, and menuItem5_Click is the only handler that changes it. 0 pairs the
    ''' first image with x=5 and fw1 (235), while 1 pairs the second image with x=58 and fw2 (125).
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0


    ''' <summary>
    ''' The folder of the running assembly's first module, where the gif files must sit next to the
    ''' executable.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)
    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click


        ' Restarts whatever view is current without swapping the image, so the position and width
        ' stay matched to the bitmap.
        If viewcounter = 0 Then

            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(Me.fw1, 300, 30)
        Else

            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(Me.fw2, 300, 30)
        End If


    End Sub


    Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Toggles the view, for example 0 to 1 loads the second gif at x=58 with fw2, and the next
        ' click reverses it.
        If viewcounter = 0 Then

            animCtl.Bitmap = New Bitmap(strAppDir & "/close_grip_chins_on2_sb.gif")

            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(Me.fw2, 300, 30)
            viewcounter += 1
        Else

            animCtl.Bitmap = New Bitmap(strAppDir & "/close_grip_chins_on_sb.gif")

            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(Me.fw1, 300, 30)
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

        Dim iPurpose As Integer = 1

    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps this form instance, so viewcounter and the loaded bitmap are kept for the
        ' next time it is shown.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(Me.fw1, 300, 30)


    End Sub
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Uses view 0 values, which match the initial viewcounter and the bitmap loaded in the
        ' constructor.
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(Me.fw1, 300, 30)

    End Sub
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click

        performance_p2.BringToFront()
    End Sub
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()

    End Sub
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p1.BringToFront()

    End Sub
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        start_position_p2.BringToFront()

    End Sub

End Class
