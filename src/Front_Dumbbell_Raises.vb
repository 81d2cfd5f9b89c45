' Shows an animated demonstration in an AnimateCtl and lets the user switch between two animated
' images and bring information panels to the front. The constructor loads the first GIF from the
' program's folder and adds the control, and Load starts it playing. The view toggle swaps the
' image and flips viewcounter between 0 and 1, and the play menu reads that value to pick its
' first StartAnimation argument. Menu items and picture boxes raise panels in pairs of pages, and
' one picture box hides the form.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.IO

Public Class Front_Dumbbell_Raises

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The control must exist before Load runs, because Load and every menu handler use animCtl
        ' without a null check. strAppDir is already set here, since VB runs field initializers
        ' right after MyBase.New.
        animCtl = New AnimateCtl()
        animCtl.Bitmap = New Bitmap(strAppDir & "/front_dumbell_raises_on_sb.gif")
        Me.Controls.Add(animCtl)

    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' viewcounter is 0 while the first GIF is loaded and 1 after the toggle loaded the second,
        ' so replay uses the argument that belongs to the current image.
        If viewcounter = 0 Then
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If

    End Sub
    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click

        ' Each click alternates the two images: 0 loads the second GIF and sets 1, anything else
        ' reloads the first and resets to 0.
        If viewcounter = 0 Then

            animCtl.Bitmap = New Bitmap(strAppDir & "/front_dumbell_raises_on2_sb.gif")
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/front_dumbell_raises_on_sb.gif")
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

    Private Sub MenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim anumber As Integer
        anumber = 1

    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps the form instance and its viewcounter, so showing it again resumes the same
        ' view.
        Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(58, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(58, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 125
    Dim fw2 As Integer = 125
    ''' <summary>
    ''' Only ever 0 or 1, written solely by menuItem5_Click.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Folder of the executing assembly's first module; each GIF path is built from it.
    ''' </summary>
    Dim strAppDir As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    ''' <summary>
    ''' PictureBox5 and PictureBox6 page between the two performance panels, as PictureBox3 and
    ''' PictureBox4 do for the start-position panels.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        start_position_p1.BringToFront()
    End Sub
End Class
