' Shows an animated image from a GIF in the executable's folder, with menu items that start, slow,
' stop or switch it, and clicks that bring one of several stacked panels to the front. The
' animation control is built and added in the constructor, before Load starts it. viewcounter
' records which of the two GIFs is loaded, so the start and toggle handlers pass the matching fw
' value.
Imports System.Reflection
Imports System.IO
Imports System.ComponentModel

Public Class benchPress

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        animCtl = New AnimateCtl()
        ' strAppDir is already set here, because VB runs field initializers right after MyBase.New
        ' and before the rest of the constructor.
        animCtl.Bitmap = New Bitmap(strAppDir & "/" & "benchon_sb.gif")
        Controls.Add(animCtl)

    End Sub 'New


#Region " Objects and Global Variables "

    Dim animCtl As AnimateCtl ' Our animation control
    Private delay2 As Integer = 300
    Private fw1 As Integer = 235
    Private fw2 As Integer = 235
    ''' <summary>
    ''' 0 means benchon_sb.gif is loaded and fw1 is used; 1 means benchon2_sb.gif is loaded and fw2
    ''' is used.
    ''' </summary>
    Private viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Folder of the first module's file; GIF names are joined to it with "/".
    ''' </summary>
    Dim strAppDir As String = Path.GetDirectoryName( _
    System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)
 
#End Region


    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub
    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Restarts with the fw value that matches the GIF currently loaded, without changing the
        ' image.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub
    'add view toggle
    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click

        ' From 0, a click loads benchon2_sb.gif, starts with fw2 and sets 1; the next click loads
        ' benchon_sb.gif, starts with fw1 and resets to 0.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/" & "benchon2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/" & "benchon_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If

    End Sub

    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' Each BringToFront puts that panel on top of its siblings in z-order, so it is the one
        ' visible.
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
        ' Hide keeps the form instance, so viewcounter and the loaded GIF are unchanged if it is
        ' shown again.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)


        animCtl.Location = New Point(5, 15)
        ' Start animation.
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub benchPress_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs once, when the form is first shown; viewcounter is 0 then, so fw1 matches the
        ' constructor's GIF.
        animCtl.Location = New Point(5, 15)
        ' Start animation.
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub


    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' PictureBox5 and PictureBox6 switch between the two performance pages.
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' PictureBox3 and PictureBox4 switch between the two start position pages.
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        start_position_p1.BringToFront()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        start_position_p1.BringToFront()
    End Sub
End Class
