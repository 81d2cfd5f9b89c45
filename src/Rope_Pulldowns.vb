''' <summary>
''' Plays a frame animation from image files beside the program in an AnimateCtl, and brings
''' different content panels to the front. The constructor creates the control and loads the first
''' image. The Load handler then positions and starts it. Menu handlers stop it, slow it, replay it,
''' or switch between two images. The viewcounter field records which image is loaded, so replays
''' use the matching fw value. Picture-box clicks page between panel pairs or hide the form.
''' </summary>
Public Class Rope_Pulldowns
    Private animCtl As AnimateCtl
    Private delay2 As Integer = 300
    Private fw1 As Integer = 235
    Private fw2 As Integer = 235
    ''' <summary>
    ''' The directory of the executing assembly's first module; both gif files are loaded from here,
    ''' so they must sit beside the executable.
    ''' </summary>
    Private strAppDir As String = System.IO.Path.GetDirectoryName([System].Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)
    Private viewcounter As Integer = 0

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Now we will add our user control to our form.
        '
        animCtl = New AnimateCtl
        ' New Bitmap throws if the file is missing, so construction fails without this image.
        animCtl.Bitmap = New Bitmap(strAppDir & "/rope_pulldowns_sb.gif")
        Me.Controls.Add(animCtl)

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()

    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()

    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Both branches differ only in fw1 versus fw2, picking the value that goes with the loaded
        ' image; both are 235 here, so output is currently identical.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, delay2, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, delay2, 30)
        End If

    End Sub

    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Toggles images: from 0 it loads the second gif with fw2 and sets 1; from 1 it reloads
        ' the first with fw1 and resets to 0, so clicks alternate.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/rope_pulldowns2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, delay2, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/rope_pulldowns_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, delay2, 30)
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
        Dim i As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps the form instance and its fields, so it can be shown again as it was.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, delay2, 30)

    End Sub

    Private formDisplayCounter As Integer = 0

    ''' <summary>
    ''' Load runs after the constructor has created animCtl, and it starts with the first image and
    ''' fw1, matching viewcounter 0.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        animCtl.Location = New Point(5, 15)

        animCtl.StartAnimation(fw1, delay2, 30)


    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' Picture boxes 5 and 6 page the performance panels forward and back; 3 and 7 do the same
        ' for start position.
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
End Class
