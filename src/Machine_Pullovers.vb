' Shows an animated picture of the pullovers exercise, lets the user switch between two GIF views,
' and brings information panels to the front. The constructor loads the first GIF into an
' AnimateCtl, and Load starts playing it. viewcounter records which GIF is loaded. menuItem5 swaps
' the bitmap and flips that state, and menuItem1 reads it to restart the animation with the
' matching value. The other menu and picture-box handlers only change which panel is on top.
Partial Public Class Machine_Pullovers

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        animCtl = New AnimateCtl
        ' strAppDir is already set here because VB runs field initializers right after MyBase.New,
        ' before the rest of the constructor. The GIF is read from the folder of the executing
        ' assembly's first module.
        animCtl.Bitmap = New Bitmap(strAppDir & "/pullovers_on_new_sb.gif")
        Me.Controls.Add(animCtl)
    End Sub

    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    ''' <summary>
    ''' fw1 goes with the first GIF and fw2 with the second, each as the first argument of
    ''' StartAnimation; both are currently 235.
    ''' </summary>
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    ''' <summary>
    ''' 0 while the first GIF is loaded and 1 after menuItem5 switches to the second; no other value
    ''' is ever set.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0

    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub
    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

        ' Restarts at the same location with whichever value belongs to the GIF now loaded.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub

    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click

        ' Toggles the view. From 0 it loads the second GIF and sets 1; the next click loads the
        ' first GIF and resets to 0.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/pullovers_on2_new2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/pullovers_on_new_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub
    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' BringToFront raises the panel to the top of its parent's z-order, so it draws over its
        ' siblings.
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

    Private Sub MenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim varsage As Integer = 1


    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps the form alive, so the loaded bitmap and viewcounter survive until it is
        ' shown again.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)


    End Sub
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Starts the GIF loaded in the constructor; viewcounter is still 0, so fw1 is used.
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' PictureBox5 and PictureBox6 move between the two performance pages.
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' PictureBox3 and PictureBox7 move between the two start-position pages.
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        start_position_p1.BringToFront()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        performance_p2.BringToFront()
    End Sub

End Class
