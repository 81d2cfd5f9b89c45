' Plays an animated barbell upright row demonstration in an AnimateCtl, with menus and picture
' boxes to change what the form shows. The constructor loads the first GIF and the Load handler
' starts it. viewcounter tracks which of two GIF views is loaded: menuItem5 swaps between them,
' and menuItem1 restarts the current one. Other handlers bring text panels to the front, and
' PictureBox1 hides the form.
Option Strict Off
Option Explicit On
Imports System.Drawing
Imports System.Drawing.Drawing2D
Public Class Barbell_Upright_Rows
    Inherits System.Windows.Forms.Form
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' strAppDir is already set here because field initializers run after MyBase.New and before
        ' the rest of the constructor body.
        animCtl = New AnimateCtl
        animCtl.Bitmap = New Bitmap(strAppDir + "/barbell_uprightrows_on_sb.gif")
        Me.Controls.Add(animCtl)
        'Add any initialization after the InitializeComponent() call

    End Sub
    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 100

    ''' <summary>
    ''' 0 means the first GIF is loaded, drawn at x 5 with fw1; 1 means the second GIF, drawn at x
    ''' 70 with fw2. Only menuItem5_Click changes it.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Folder of the running assembly's first module, so the GIF files are looked up beside the
    ''' executable and not in the working directory.
    ''' </summary>
    Dim strAppDir As String = _
    System.IO.Path.GetDirectoryName( _
    System.Reflection.Assembly.GetExecutingAssembly. _
    GetModules()(0).FullyQualifiedName)

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click

        animCtl.slowAnimation()
    End Sub

   
    ''' <summary>
    ''' Restarts the current view without reloading the bitmap, so the location and fw value are
    ''' picked from viewcounter to match the GIF that menuItem5 last loaded.
    ''' </summary>
    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else

            animCtl.Location = New Point(70, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the view. From 0 it loads the second GIF at x 70 and sets viewcounter to 1. From any
    ''' other value it reloads the first GIF at x 5 and resets viewcounter to 0.
    ''' </summary>
    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        If viewcounter = 0 Then


            animCtl.Bitmap = New Bitmap(strAppDir + "/barbell_uprightrows_on2_sb.gif")
            animCtl.Location = New Point(70, 15)

            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/barbell_uprightrows_on_sb.gif")
            animCtl.Location = New Point(5, 15)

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

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim test As Integer
        test = 1
    End Sub

    ''' <summary>
    ''' Hide keeps the form instance alive, so viewcounter and the loaded bitmap are still there if
    ''' the form is shown again.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Hide()
    End Sub

    
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    ''' <summary>
    ''' Starts the first view, which matches the initial viewcounter of 0.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    
    ''' <summary>
    ''' Picture boxes 5 and 6 page between the two performance panels, the way 3 and 7 page between
    ''' the start position panels.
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
