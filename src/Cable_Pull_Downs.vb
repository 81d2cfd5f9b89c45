' Plays an animated GIF in an AnimateCtl at a fixed point on the form and lets menu items start,
' stop, slow or swap that animation, while other menu items and picture boxes bring one content
' panel to the front. The constructor builds the control before Load starts it. viewcounter
' records which of the two GIFs is loaded, so that starting and swapping pass the field that
' matches it. Clicking PictureBox1 hides the form.
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Resources
Imports System.IO
Imports System.Reflection

Public Class Cable_Pull_Downs

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The control is created in code rather than by the designer, so the Load handler depends
        ' on this constructor having run first.
        animCtl = New AnimateCtl()
        ' loads the gif into the animCtl object (gifs need to be in the bin folder to show up)
        animCtl.Bitmap = New Bitmap(strAppDir & "/pulldowns_on_sb.gif")

        ' The control must be in the form's Controls to be drawn.
        Me.Controls.Add(animCtl)
        ' Add any initialization after the InitializeComponent() call

    End Sub

    Private animCtl As AnimateCtl
    Private delay2 As Integer = 300
    Private fw1 As Integer = 125
    Private fw2 As Integer = 125
    Private viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0
    ''' <summary>
    ''' This is the folder of the executing assembly's first module, so the GIF paths are resolved
    ''' next to the running program. Field initializers run before the constructor body, so this
    ''' value is ready when the first GIF loads.
    ''' </summary>
    Private strAppDir As String = Path.GetDirectoryName([Assembly].GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

        ' The branch only picks fw1 or fw2 to match the loaded GIF. Both start at 125, so both
        ' branches pass the same values until one field changes.
        If viewcounter = 0 Then
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub

    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click

        ' viewcounter alternates between 0 and 1. Starting at 0, the first click loads the second
        ' GIF and sets it to 1. The next click reloads the first GIF and sets it back to 0.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/pulldowns_on2_sb.gif")
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter += 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/pulldowns_on_sb.gif")
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If

    End Sub

    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        Me.Panel_purpose_p1.BringToFront()
    End Sub

    Private Sub menuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem7a.Click
        Me.equipmnent_variations.BringToFront()
    End Sub

    Private Sub menuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
        Me.start_position_p1.BringToFront()
    End Sub

    Private Sub menuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
        Me.performance_p1.BringToFront()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        i = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps the form instance, so viewcounter and the loaded GIF persist if the form is
        ' shown again.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(58, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(58, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    ''' <summary>
    ''' PictureBox5 and PictureBox6 flip between the two performance pages. PictureBox3 and
    ''' PictureBox7 do the same for the start position pages.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Me.performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Me.start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Me.start_position_p1.BringToFront()
    End Sub

End Class
