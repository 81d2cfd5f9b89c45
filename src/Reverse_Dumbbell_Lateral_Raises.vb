' Plays an animated exercise demo from GIF files stored beside the executable, and lets menu items
' stop, slow, restart or switch the animation, or bring information panels to the front. The
' constructor builds the animation control after InitializeComponent and adds it to the form, and
' Load starts it with the first view. viewcounter records which of the two GIF views is loaded:
' menuItem5 toggles it, and menuItem1 restarts using the argument that matches it.
Imports System.ComponentModel
Imports System.Data.SqlServerCe
Imports System.Data.SqlClient
Imports System.IO

Public Class Reverse_Dumbbell_Lateral_Raises

    Dim animCtl As AnimateCtl
    Dim delay2 As Integer
    ''' <summary>
    ''' First argument given to StartAnimation for the first and second view; both are 235, so the
    ''' two views start with the same value.
    ''' </summary>
    Dim fw1 As Integer
    Dim fw2 As Integer

    'flag to determine which view of the demo is shown
    Dim viewcounter As Integer
    'FLAG TO DETERMINE IF FORM IS FIRST TIME LOADED
    Dim formDisplayCounter As Integer
    'string with path info
    Dim strAppDir as String

    Public Sub New()
        MyBase.New()

        delay2 = 300
        fw1 = 235
        fw2 = 235

        viewcounter = 0
        formDisplayCounter = 0

        ' Directory of the running module, used as the base for every GIF path, so the GIF files
        ' must sit beside the executable.
        strAppDir = System.IO.Path. _
        GetDirectoryName(System.Reflection.Assembly. _
        GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()

        ' Created only after InitializeComponent, then added to Controls after the designer's
        ' controls.
        animCtl = New AnimateCtl
        ' New Bitmap throws if the file is missing, so constructing the form fails without this
        ' GIF.
        animCtl.Bitmap = New Bitmap(strAppDir + "/reverse_overhead_dumbbell_laterals_on_sb.gif")
        Me.Controls.Add(animCtl)

    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

     Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Restarts without reloading the bitmap.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub

    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Toggle: at 0 it loads the second GIF and sets 1; at any other value it loads the first
        ' GIF and resets to 0, so clicks go 0, 1, 0.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir + "/reverse_overhead_dumbbell_laterals_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/reverse_overhead_dumbbell_laterals_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0

        End If
    End Sub

     Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' Panels overlap; BringToFront shows one by raising it above the others.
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
        Dim dumb As Integer
        dumb = 1
     End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hides rather than closes, so this form instance stays available to be shown again.
        Me.Hide()

    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' viewcounter starts at 0, so load plays the first view with fw1.
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    ''' <summary>
    ''' PictureBox5 and PictureBox6 page between the two performance panels.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()

    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()

    End Sub
End Class
