' Shows an animated leg-raises GIF in an AnimateCtl and lets menu items start, stop, slow or
' switch that animation while other menu items and picture boxes bring overlapping info panels to
' the front. The constructor loads the first GIF from the assembly's directory, and the Load
' handler starts it. Viewcounter records which of the two GIFs is loaded, so restarting uses the
' matching fw value. The form is hidden rather than closed.
Imports System.IO
Imports System.Reflection
Public Class Leg_Raises

    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235

    ''' <summary>
    ''' Stays 0 or 1: 0 means leg_raises_on_sb.gif is loaded and 1 means leg_raises_on2_sb.gif is
    ''' loaded.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0

    ''' <summary>
    ''' Holds the directory of the running assembly's first module, so the GIF files must sit beside
    ''' the executable. Field initializers run before the constructor body, so New can already use
    ''' it.
    ''' </summary>
    Dim strAppDir As String = Path.GetDirectoryName( _
            Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)
    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' The control gets its bitmap and is added to the form here, before Load calls
        ' StartAnimation on it.
        animCtl = New AnimateCtl
        animCtl.Bitmap = New Bitmap(strAppDir & "/leg_raises_on_sb.gif")

        Controls.Add(animCtl)
    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Restarts whichever GIF is loaded without reloading it, choosing fw1 or fw2 to match,
        ' though both are currently 235.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 500, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 500, 30)
        End If
    End Sub

    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Toggles the GIF on each click: with viewcounter 0 it loads the second GIF and sets the
        ' counter to 1, and the next click reloads the first GIF and resets it to 0.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/leg_raises_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 500, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/leg_raises_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 500, 30)
            viewcounter = 0
        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' These panels overlap, so bringing one to the front is how it is shown.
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
        Dim temp As Integer
        temp = 1
    End Sub
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps this form instance and its animation control alive for later display.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 500, 30)

    End Sub

    ''' <summary>
    ''' Starts the first GIF with fw1, consistent with viewcounter starting at 0.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 500, 30)
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()
    End Sub


    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        start_position_p1.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs)
        performance_p2.BringToFront()
    End Sub

End Class
