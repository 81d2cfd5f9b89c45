''' <summary>
''' Form that plays an animated GIF in an AnimateCtl and lets menu items and picture boxes change
''' what is shown. The constructor creates the control with the first GIF, and Form_demo_Load starts
''' it playing. menuItem1 and menuItem5 share viewcounter, which selects between two views, each a
''' GIF, a location and a width argument. The remaining handlers bring one named panel to the front
''' or hide the form.
''' </summary>
Public Class Cable_Abductors
    Private animCtl As AnimateCtl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        animCtl = New AnimateCtl
        ' This is for when the gif resides in the same directory as the .exe file
        animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/cable_abductors_on_sb.gif")
        ' strAppDir is already set here because VB runs field initializers right after
        ' MyBase.New(), before the rest of the constructor body; the bitmap is only loaded at this
        ' point, and playback begins in Form_demo_Load.
        Me.Controls.Add(animCtl)

    End Sub

    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 125
    ''' <summary>
    ''' Holds 0 while the first GIF is shown and 1 after menuItem5 switched to the second; menuItem1
    ''' and menuItem5 read it to pick the location and width argument.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ' can get the directory where the executing program resides
    Dim strAppDir As String = _
    System.IO.Path.GetDirectoryName( _
        System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0). _
            FullyQualifiedName)


    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub
    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub
    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Restarts whichever view is current without changing the bitmap: 0 gives (5,15) with fw1,
        ' any other value gives (58,15) with fw2.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)


        End If
    End Sub
    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Toggles views: from 0 it loads the second GIF at (58,15) with fw2 = 125 and sets
        ' viewcounter to 1; from 1 it reloads the first GIF at (5,15) with fw1 = 235 and resets it
        ' to 0. The bitmap is replaced before StartAnimation is called.
        If viewcounter = 0 Then
            ' This is for when the gif resides in the same directory as the .exe file
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/cable_abductors_on2_sb.gif")
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/cable_abductors_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If

    End Sub
    ''' <summary>
    ''' Each panel handler raises one panel to the top of the z-order; PictureBox3/4 and
    ''' PictureBox5/6 switch between pages 1 and 2 of the start position and performance panels.
    ''' </summary>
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
        Dim x As Integer
        x = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hides rather than closes the form, so the instance and its viewcounter survive a later
        ' Show.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Same start as Form_demo_Load, first location with fw1, but viewcounter is left
        ' unchanged.
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts the first view at load, matching viewcounter's initial value of 0.
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        start_position_p1.BringToFront()
    End Sub


End Class
