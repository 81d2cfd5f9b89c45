''' <summary>
''' Plays an animated exercise demonstration and switches between text panels from menu items and
''' picture-box clicks. The constructor creates the AnimateCtl, loads the first GIF from the
''' executable's folder and adds the control to the form, so every handler assumes animCtl already
''' exists. Load starts playback, and the menu handlers play, slow or stop it. One menu item swaps
''' between two GIFs and records which is loaded in viewcounter. The panel handlers bring a named
''' panel to the front, so the last one picked is the one shown.
''' </summary>
Public Class One_Arm_Dumbbell_Rows

    Private animCtl As AnimateCtl
    Private delay2 As Integer = 300  'set to 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    ''' <summary>
    ''' 0 means the first GIF is loaded and 1 the second; menuItem5 flips it and the play handler
    ''' reads it to pick fw1 or fw2.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Folder of the running assembly's first module, so the GIFs are found beside the executable
    ''' whatever the current directory is.
    ''' </summary>
    Dim strAppDir As String _
    = System.IO.Path.GetDirectoryName( _
      System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        animCtl = New AnimateCtl
        ' The bitmap has to be in place here, because Load starts the animation before any menu
        ' item is used.
        animCtl.Bitmap = New Bitmap(strAppDir + "/bentover_dumbbell_rows_on_sb.gif")
        Me.Controls.Add(animCtl)

    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        'stop
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        'slow
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        'play
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 400, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 400, 30)
        End If

    End Sub
    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Toggle: with viewcounter at 0 it loads the second GIF, plays it with fw2 and sets
        ' viewcounter to 1. The next click loads the first GIF, plays it with fw1 and sets it back
        ' to 0.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir + "/bentover_dumbbell_rows_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 400, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/bentover_dumbbell_rows_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 400, 30)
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
        Dim i As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        ' Hide keeps the form instance, and its animation, alive so the same form can be shown
        ' again.
        Me.Hide()
    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 400, 30)

    End Sub

    ''' <summary>
    ''' viewcounter starts at 0, so the first GIF loaded in the constructor is played with fw1.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 400, 30)

    End Sub

    ''' <summary>
    ''' The picture boxes act as page links among the panels; for example, both PictureBox5 and
    ''' PictureBox8 lead to performance_p2.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        start_position_p1.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Panel_purpose_p2.BringToFront()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Panel_purpose_p1.BringToFront()
    End Sub

    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p3.BringToFront()
    End Sub

    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        performance_p2.BringToFront()
    End Sub

End Class
