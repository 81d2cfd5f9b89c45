' Shows an animated dumbbell-press image and lets menus change what is displayed. The constructor
' loads the first GIF from the executable's folder into an AnimateCtl, and the Load handler starts
' it at (58, 15). One menu item toggles viewcounter between 0 and 1, swapping between two GIFs and
' their frame widths. The start item reads viewcounter so that a restart uses the width matching
' the loaded image. Other items bring one of several panels to the front, and clicking PictureBox1
' hides the form.
Imports System.Reflection

Public Class Dumbbell_Presses
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        animCtl = New AnimateCtl()
        ' strAppDir is already set here because VB runs field initializers after MyBase.New() and
        ' before the rest of the constructor body. If the GIF file is missing, the Bitmap
        ' constructor throws and the form cannot be created.
        animCtl.Bitmap = New Bitmap(strAppDir + "/dumbell_press_on_sb.gif")
        Me.Controls.Add(animCtl)
    End Sub

    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 125
    Dim fw2 As Integer = 125
    ''' <summary>
    ''' 0 means the first GIF and fw1 are in use, 1 means the second GIF and fw2; only
    ''' menuItem5_Click changes it.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Folder holding the running executable's first module, used as the base for every GIF path.
    ''' </summary>
    Private strAppDir As String = System.IO.Path.GetDirectoryName([Assembly].GetExecutingAssembly().GetModules()(0).FullyQualifiedName)
    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        If viewcounter = 0 Then
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub

    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        If viewcounter = 0 Then

            ' Loads the second image and sets viewcounter to 1, so the next click takes the Else
            ' branch back to the first image and repeated clicks alternate.
            animCtl.Bitmap = New Bitmap(strAppDir + "/dumbell_press_on2_sb.gif")
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/dumbell_press_on_sb.gif")
            animCtl.Location = New Point(58, 15)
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

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim test As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide only makes the form invisible, so the instance and its controls stay alive and the
        ' form can be shown again.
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
End Class
