' Shows an animated barbell-extension demonstration with text panels. The constructor builds an
' AnimateCtl, loads the first image from the application folder and adds it to the form, and the
' Load handler starts it. Menu handlers stop, slow, replay or swap the animation. viewcounter
' records which of the two images is loaded, so replays use the matching frame width. Other
' handlers bring a panel to the front or hide the form.
Imports System.Data.SqlServerCe
Imports System.Data.Common
Imports System.IO
Imports System.Reflection

Public Class Barbell_Extensions

    Private animCtl As AnimateCtl
    Private delay2 As Integer = 300
    Private fw1 As Integer = 235
    Private fw2 As Integer = 235
    Private viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Folder of the executing assembly's first module; every image path is built by appending a
    ''' file name to it.
    ''' </summary>
    Private strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        animCtl = New AnimateCtl
        animCtl.Bitmap = New Bitmap(strAppDir + "/barbell_extension_on_sb.gif")
        Me.Controls.Add(animCtl)

    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Replays whichever image is loaded: viewcounter 0 means the first image with fw1, and 1
        ' means the second with fw2. Both widths are 235, so the branch only matters if they are
        ' changed.
        If (viewcounter = 0) Then
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub
    'this function can switch back/foward between the two views)
    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Toggles between the two images. From 0 it loads the second image and sets the counter to
        ' 1; from 1 it loads the first and resets to 0. So viewcounter only holds 0 or 1, and two
        ' clicks return to the starting view.
        If (viewcounter = 0) Then
            animCtl.Bitmap = New Bitmap(strAppDir + "/barbell_extension_on2_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter += 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/barbell_extension_on_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub


    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' Each menu item selects a page by raising its panel to the top of the z-order, over the
        ' others.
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
    'empty test function
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim afsdaf As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps the form instance and its animation state rather than closing it.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New System.Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' viewcounter starts at 0 and the constructor loads the first image, so the load starts
        ' with fw1.
        animCtl.Location = New System.Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' Picture boxes 3 and 7 page between the two start-position panels.
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        start_position_p1.BringToFront()
    End Sub
End Class
