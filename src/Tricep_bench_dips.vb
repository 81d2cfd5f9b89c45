' Shows an animated tricep bench dips demonstration on a form, using an AnimateCtl that plays GIF
' files stored beside the executable. Menu items stop, slow or restart the animation, and one menu
' item switches between two GIFs. The viewcounter field records which GIF is loaded, so a restart
' passes the matching first argument to StartAnimation. Other menu items and picture boxes bring
' one of several stacked panels to the front.
Option Explicit On 

Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Reflection
Public Class Tricep_bench_dips
    ''' <summary>
    ''' Created in the constructor, so every handler, including Load, can use it without a null
    ''' check.
    ''' </summary>
    Dim animCtl As AnimateCtl
    Dim delay2 As Int32 = 300
    Dim fw1 As Int32 = 235
    Dim fw2 As Int32 = 235
    ''' <summary>
    ''' Holds 0 while the first GIF is loaded and 1 while the second is; only menuItem5_Click
    ''' changes it.
    ''' </summary>
    Dim viewcounter As Int32 = 0
    Dim formDisplayCounter As Int32 = 0
    ''' <summary>
    ''' Folder of the executing assembly's first module. GIF paths are built by appending
    ''' "/name.gif", so the GIFs must sit in that folder or the Bitmap constructor throws.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Added after InitializeComponent so that it joins the controls the designer has already
        ' placed, with the first GIF loaded.
        animCtl = New AnimateCtl()
        animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/tricep_dips_on_sb.gif")
        Controls.Add(animCtl)

    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        Me.animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        Me.animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Both branches use the same location; only the fw value differs, chosen to match the
        ' loaded GIF.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub

    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Toggles the GIF: three clicks load the second, then the first, then the second again,
        ' with viewcounter going 1, 0, 1.
        If viewcounter = 0 Then
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/tricep_dips_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/tricep_dips_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub
    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' The panels overlap, so bringing one to the front is what shows it.
        Panel_purpose_p1.BringToFront()
    End Sub
    Private Sub menuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem7a.Click
        Me.equipmnent_variations.BringToFront()
    End Sub
    Private Sub menuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
        Me.start_position_p1.BringToFront()
    End Sub
    Private Sub menuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
        Me.performance_p1.BringToFront()
    End Sub
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim increment As Int32 = 1
    End Sub
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps the form and its loaded animation, so the form can be shown again later.
        Me.Hide()
    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(58, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts with fw1 because the constructor loads the first GIF and viewcounter starts at 0.
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' PictureBox3 and PictureBox7 switch between the two start position panels; PictureBox5
        ' and PictureBox6 do the same for the performance panels.
        Me.start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Me.start_position_p1.BringToFront()
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Me.performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.performance_p1.BringToFront()
    End Sub
End Class
