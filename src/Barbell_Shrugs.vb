''' <summary>
''' Shows an animated exercise GIF in an AnimateCtl and lets the user switch between information
''' panels on the form. The constructor loads the first GIF from the executable's folder, and Load
''' starts playing it at a fixed point. Menu items stop, slow or restart the animation, or swap it
''' for a second GIF. viewcounter records which GIF is loaded, so a restart uses the matching width
''' value and the swap alternates. Other menu items and picture boxes bring one panel to the front,
''' and PictureBox1 hides the form.
''' </summary>
Public Class Barbell_Shrugs
    Private animCtl As AnimateCtl

    Private delay2 As Integer = 300
    Private fw1 As Integer = 125
    Private fw2 As Integer = 125
    ''' <summary>
    ''' Holds 0 while the first GIF is loaded and 1 while the second is; menuItem5_Click keeps it in
    ''' that range.
    ''' </summary>
    Private viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0

    'default location for all my gif files
    Private strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)


    Public Sub New()
        InitializeComponent()

        '-- Create an instance of the animCtl control and add to the form.
        animCtl = New AnimateCtl
        ' The path is the executable's directory plus the file name, so the GIF must sit beside
        ' the executable or the Bitmap constructor throws.
        animCtl.Bitmap = New Bitmap(strAppDir + "/barbell_shrugs_on_sb.gif")
        Me.Controls.Add(animCtl)
    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click

        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click


        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

        ' Picks fw1 for the first GIF and fw2 for the second; both are 125 as initialised, so the
        ' two calls are the same until one changes.
        If (viewcounter = 0) Then

            animCtl.Location = New Point(58, 15)

            animCtl.StartAnimation(fw1, 300, 30)
        Else

            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub

    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Alternates the GIFs: from 0 it loads the second GIF and sets 1; the next click loads the
        ' first GIF and resets to 0.
        If (viewcounter = 0) Then

            animCtl.Bitmap = New Bitmap(strAppDir + "/barbell_shrugs_on2_sb.gif")

            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)

            viewcounter = viewcounter + 1

        Else

            animCtl.Bitmap = New Bitmap(strAppDir + "/barbell_shrugs_on_sb.gif")
            animCtl.Location = New Point(58, 15)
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
        Dim x As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hiding rather than closing keeps this instance, its loaded bitmap and viewcounter, for
        ' later display.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(58, 15)

        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs after the constructor, so animCtl already has its bitmap here.
        animCtl.Location = New Point(58, 15)

        animCtl.StartAnimation(fw1, 300, 30)


    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' PictureBox5 and PictureBox6 page between the two performance panels.
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' PictureBox3 and PictureBox4 page between the two start-position panels.
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        start_position_p1.BringToFront()
    End Sub

End Class
