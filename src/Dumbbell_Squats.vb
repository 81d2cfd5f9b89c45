' Plays a dumbbell squat demonstration as an animated GIF through an AnimateCtl and switches
' between content panels. The constructor creates the animation control and loads the first GIF,
' and the Load handler starts it playing. Menu handlers start, stop or slow the animation, and one
' handler toggles between two GIFs. viewcounter records which GIF is loaded, so a replay passes
' the matching fw1 or fw2 value. The other handlers bring a panel to the front, and picture boxes
' step between the numbered start position and performance pages.
Imports System.IO
Imports System.Reflection
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe


Public Class Dumbbell_Squats
    Inherits System.Windows.Forms.Form
    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 125
    Dim fw2 As Integer = 125
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0

    ' where we put the gifs
    Private strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        animCtl = New AnimateCtl()
        animCtl.Bitmap = New Bitmap(strAppDir & "/dumbbell_squats_on_sb.gif")
        Me.Controls.Add(animCtl)

    End Sub


    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        'stop animation
        animCtl.StopAnimation()

    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        ' slow down the animation
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        'play animation
        If viewcounter = 0 Then
            animCtl.Location = New System.Drawing.Point(58, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New System.Drawing.Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub


    ''' <summary>
    ''' This is a two-state toggle. From 0 it loads the second GIF, starts it with fw2 and sets
    ''' viewcounter to 1. From 1 it reloads the first GIF, starts it with fw1 and resets viewcounter
    ''' to 0. Both values are currently 125, so the pairing only matters once one of them changes.
    ''' </summary>
    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        'changeviewpoint of workout by changing the gif being displayed

        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/dumbbell_squats_on2_sb.gif")
            animCtl.Location = New System.Drawing.Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/dumbbell_squats_on_sb.gif")
            animCtl.Location = New System.Drawing.Point(58, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' display panel
        Me.Panel_purpose_p1.BringToFront()
    End Sub

    Private Sub menuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem7a.Click
        ' display panel
        Me.equipmnent_variations.BringToFront()

    End Sub

    Private Sub menuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
        'display the start position page1
        Me.start_position_p1.BringToFront()
    End Sub

    Private Sub menuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
        'display performance page1
        Me.performance_p1.BringToFront()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim j As Integer = 1
    End Sub

    ''' <summary>
    ''' Hiding keeps this instance alive, so viewcounter and the loaded GIF stay as they were if the
    ''' form is shown again.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        'hide page
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New System.Drawing.Point(58, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    ''' <summary>
    ''' Load runs after the constructor, so animCtl already holds the first GIF, and starting with
    ''' fw1 matches viewcounter 0.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'display
        animCtl.Location = New System.Drawing.Point(58, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    ''' <summary>
    ''' PictureBox5 and PictureBox4 move forward to performance pages 2 and 3, and PictureBox6 and
    ''' PictureBox2 move back to pages 1 and 2. PictureBox3 and PictureBox7 do the same for the
    ''' start position pages.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Me.performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Me.start_position_p2.BringToFront()

    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Me.start_position_p1.BringToFront()

    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Me.performance_p3.BringToFront()

    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Me.performance_p2.BringToFront()

    End Sub
End Class
