' Plays a GIF animation in an AnimateCtl and lets the user switch between instruction panels on
' the form. The constructor loads the first GIF from the executable's folder and adds the control,
' and the Load handler then starts playback. One menu item toggles between two GIFs, and
' viewcounter records which one is loaded so that Play restarts with the matching fw value. The
' other handlers pause or slow the control, or bring a panel to the front.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Reflection
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.Data.Common
Imports System.Data.OleDb
Imports System.ComponentModel

Public Class Smith_Upright_Rows

    Private animCtl As AnimateCtl
    Private delay2 As Integer = 300
    Private fw1 As Integer = 235
    Private fw2 As Integer = 235
    ''' <summary>
    ''' Holds only 0 (first GIF loaded) or 1 (second GIF loaded); menuItem5_Click is the only place
    ''' that changes it.
    ''' </summary>
    Private viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Folder of the executing assembly's first module. Bitmap paths append "/name.gif" to it, so
    ''' the GIFs must sit beside the executable.
    ''' </summary>
    Private strAppDir As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Create an instance of our custom control.
        animCtl = New AnimateCtl()
        ' The bitmap is set here, before the Load handler starts playback. If the file is missing,
        ' the Bitmap constructor throws and the form is never created.
        animCtl.Bitmap = New Bitmap(strAppDir & "/smith_uprightrows_on_sb.gif")
        Controls.Add(animCtl)

    End Sub

#Region " Menu Items :"
    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub 'end pause code

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()

    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Uses fw1 for view 0 and fw2 otherwise, matching the GIF that menuItem5_Click loaded.
        ' Both are 235, so the two branches currently behave the same.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, delay2, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, delay2, 30)
        End If
    End Sub 'end play code

    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click

        ' Toggles the view. From 0 it loads the second GIF, restarts with fw2 and sets the counter
        ' to 1; from 1 it reloads the first GIF with fw1 and resets the counter to 0.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/smith_uprightrows_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, delay2, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/smith_uprightrows_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, delay2, 30)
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
#End Region
    ''' <summary>
    ''' Hide keeps the form instance, so it can be shown again.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, delay2, 30)

    End Sub
#Region " Form and Control Load Code "
    ''' <summary>
    ''' Starts the first view at (5, 15), the same location every play call uses.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, delay2, 30)
    End Sub
#End Region

    ''' <summary>
    ''' PictureBox5 and PictureBox6 page between the two performance panels, and PictureBox3 and
    ''' PictureBox7 do the same for the start-position panels.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click

        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click

        performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

        start_position_p2.BringToFront()
    End Sub
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        start_position_p2.BringToFront()
    End Sub
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click

        start_position_p1.BringToFront()
    End Sub

End Class
