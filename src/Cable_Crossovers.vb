''' <summary>
''' Shows an animated exercise demonstration and a set of explanatory panels on one form. The
''' constructor loads the first gif into an AnimateCtl and adds it to the form, and the Load handler
''' then starts it playing. Menu items stop, slow or restart the animation, or swap between two
''' gifs. Switching gifs flips viewcounter, and the restart item reads viewcounter to call
''' StartAnimation with fw1 for the first gif and fw2 for the second. Other menu items and the
''' picture boxes bring one of the text panels to the front, and the picture boxes page between the
''' p1 and p2 panel pairs.
''' </summary>
Public Class Cable_Crossovers
    Private animCtl As AnimateCtl
    Private delay2 As Integer = 300
    Private fw1 As Integer = 235
    Private fw2 As Integer = 235
    ''' <summary>
    ''' Holds 0 while the first gif is loaded and 1 while the second is; only menuItem5 changes it.
    ''' </summary>
    Private viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ' Create the path to the bitmap 
    Private strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'create an animation control and add it to our form.
        animCtl = New AnimateCtl()

        ' The path is built from the folder holding the assembly's first module, not the working
        ' directory, so the gif must sit beside the executable. A missing file makes this line
        ' throw during construction.
        animCtl.Bitmap = New Bitmap(strAppDir & "/" & "cable_crossovers_on_sb.gif")
        ' The control must already be on the form here, because the Load handler positions it and
        ' starts it.
        Me.Controls.Add(animCtl)

    End Sub

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub
    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

        ' Restarts whichever gif is loaded: with viewcounter 0 the first gif replays with fw1, and
        ' with 1 the second gif replays with fw2.
        If viewcounter = 0 Then

            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)


        Else

            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)

        End If

    End Sub


    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click

        ' Each click loads the other gif and restarts it, so viewcounter goes 0, 1, 0, 1 over
        ' successive clicks.
        If viewcounter = 0 Then
            ' Assign it to animCtl.Bitmap property
            animCtl.Bitmap = New Bitmap(strAppDir & "/" & "cable_crossovers_on2_sb.gif")


            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            ' The next click takes the Else branch, reloads the first gif and resets the counter.
            viewcounter += 1

        Else

            ' Assign it to animCtl.Bitmap property
            animCtl.Bitmap = New Bitmap(strAppDir & "/" & "cable_crossovers_on_sb.gif")

            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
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
        Dim foo As Integer = 1

    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hiding rather than closing keeps this form instance and its animation state, so the same
        ' form can be shown again.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Starts with the first gif and fw1, matching viewcounter's starting value of 0.
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' PictureBox3 and PictureBox7 page between the two start-position panels. PictureBox2 and
        ' PictureBox4 do the same for the purpose panels, and PictureBox5 and PictureBox6 for the
        ' performance panels.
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
