' Shows an animated GIF of the exercise on a form, with menu items and picture boxes that switch
' between two GIF views and bring information panels to the front. The form owns one AnimateCtl,
' which the constructor creates and loads with the first GIF, and which Load starts. viewcounter
' records which GIF is loaded, so each restart passes the matching first argument, fw1 or fw2.
' Overlapping panels are picked with BringToFront.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.SQLTypes
Imports System.Data.SqlTypes.SqlDateTime
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Reflection
Partial Public Class Leg_Extensions
    ''' <summary>
    ''' The one animation control shared by every handler; the constructor adds it to Controls once,
    ''' and later handlers only replace its Bitmap.
    ''' </summary>
    Private animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    ''' <summary>
    ''' Tracks the loaded GIF: 0 means leg_extensions_on_sb.gif with fw1, and 1 means
    ''' leg_extensions_on2_sb.gif with fw2. Only menuItem5 changes it.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Folder of the executing assembly's first module, where the GIF files must sit. New Bitmap
    ''' throws if a file is absent there.
    ''' </summary>
    Dim strAppDir As String = Path.GetDirectoryName( _
     Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()
        ' Required by the Windows Form Designer
        InitializeComponent()
        'Create AnimateCtl here *after* InitializeComponent.
        Me.animCtl = New AnimateCtl
        'Construct and assign the animated GIF here.
        Me.animCtl.Bitmap = New Bitmap(strAppDir & "/leg_extensions_on_sb.gif")
        'Add in animation
        Me.Controls.Add(animCtl)


    End Sub

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Restarts whichever GIF is loaded, using its own first argument. Since fw1 and fw2 are
        ' both 235, the two branches currently pass the same values.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub

    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Toggles the view. From 0 it loads the second GIF, restarts with fw2 and sets the counter
        ' to 1. From 1 it reloads the first GIF with fw1 and resets to 0, so repeated clicks
        ' alternate.
        If viewcounter = 0 Then
            'changes the animated GIF
            Me.animCtl.Bitmap = New Bitmap(strAppDir & "/leg_extensions_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter += 1
        Else
            'changes the animated GIF
            Me.animCtl.Bitmap = New Bitmap(strAppDir & "/leg_extensions_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' The panels overlap, so BringToFront makes the chosen one visible above the rest.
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
        Dim x As Integer = 1
    End Sub
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hides rather than closes, so the form and its animation control remain available to show
        ' again.
        Me.Hide()

    End Sub
    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    ''' <summary>
    ''' Starts the first GIF as the form loads, matching viewcounter's initial 0.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()

    End Sub

    ''' <summary>
    ''' PictureBox5 and PictureBox6 page between the two performance panels, and PictureBox3 and
    ''' PictureBox7 do the same for the start position panels.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()

    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs)
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        start_position_p1.BringToFront()

    End Sub

End Class
