' Shows an exercise animation, played by an AnimateCtl from a GIF in the application folder, next
' to panels of text. The constructor creates the control and loads the first GIF, and the Load
' handler starts it. One menu item switches between two GIFs, using viewcounter to remember which
' one is loaded. The other menu items and picture boxes bring a panel to the front, and
' PictureBox1 hides the form.
Imports System.IO
Imports System.Reflection
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

Partial Public Class Vertical_Leg_Raises
    Inherits System.Windows.Forms.Form

    Private animCtl As AnimateCtl

    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 125
    Dim fw2 As Integer = 125
    ''' <summary>
    ''' Only ever 0 or 1: it is 1 while the second GIF is loaded and 0 while the first is.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' The folder of the running assembly's first module; each GIF path is this folder plus
    ''' "/name.gif".
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Создаем экземпляр элемента управления анимации
        animCtl = New AnimateCtl()

        ' The Bitmap constructor throws if the GIF is missing from the application folder, so the
        ' form cannot be built without it.
        animCtl.Bitmap = New Bitmap(strAppDir + "/leg_raisesb_on_sb.gif")
        Me.Controls.Add(animCtl)

    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles menuItem3a.Click

        ' Останавливаем проигрывание
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()

    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles menuItem1a.Click

        ' Both branches use the same location and differ only in passing fw1 or fw2; both start at
        ' 125, so the result is the same either way.
        If (viewcounter = 0) Then
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If


    End Sub
    Public Sub menuItem5_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles menuItem5a.Click


        ' Toggle trace: with viewcounter 0 it loads the second GIF, starts with fw2 and sets the
        ' counter to 1; the next click reloads the first GIF with fw1 and resets it to 0.
        If (viewcounter = 0) Then

            animCtl.Bitmap = New Bitmap(strAppDir + "/leg_raisesb_on2_sb.gif")
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)

            viewcounter = viewcounter + 1


        Else

            animCtl.Bitmap = New Bitmap(strAppDir + "/leg_raisesb_on_sb.gif")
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
        Me.performance_p1.BringToFront()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim x As Integer = 1

    End Sub

    ''' <summary>
    ''' Hide keeps the form instance and its animation control alive, so the form can be shown
    ''' again.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        Me.Hide()

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        animCtl.Location = New Point(58, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    ''' <summary>
    ''' Load runs after the constructor, so animCtl already has its first bitmap.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        animCtl.Location = New Point(58, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    ''' <summary>
    ''' PictureBox3 and PictureBox7 page between the two start-position panels, and PictureBox5 and
    ''' PictureBox6 do the same for the performance panels.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        start_position_p1.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Panel_purpose_p1.BringToFront()
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub
End Class
