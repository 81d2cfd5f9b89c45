' Shows a looping animation from a GIF file on a form, with menu items to start, slow or stop it
' and to switch between two GIF files, and other menu items and picture boxes that bring
' instruction panels to the front. The animation starts on load with fw1 and the first GIF.
' viewcounter records which GIF is loaded, so the swap item toggles between them and the start
' item passes the matching fw value. Clicking PictureBox1 hides the form instead of closing it.
Option Explicit On 

Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data.SqlClient

Public Class Reverse_Preacher_Curls
    Inherits System.Windows.Forms.Form
    Private animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    ''' <summary>
    ''' Stays 0 while the first GIF is loaded and becomes 1 after menuItem5 swaps in the second.
    ''' menuItem1 reads it to choose fw1 or fw2.
    ''' </summary>
    Dim viewcounter As Integer = 0

    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Holds the folder of the executing assembly's first module. Every GIF path is built from it,
    ''' so the GIF files must sit beside the executable.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName _
                (System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Public Sub New()
        'Required for Windows Form Designer support 
        InitializeComponent()
        animCtl = New AnimateCtl()
        ' If the GIF file is missing, the Bitmap constructor throws, so the form cannot be
        ' created.
        animCtl.Bitmap = New Bitmap(strAppDir & "/reverse_preachercurls_on_sb.gif")
        Me.Controls.Add(animCtl)
        'Add any constructor code after InitializeComponent call 
    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub
    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub
    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Restarts whichever GIF is currently loaded, passing the fw value paired with it.
        If viewcounter = 0 Then
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the GIF file. From viewcounter 0 it loads the second file, starts it with fw2 and
    ''' sets the counter to 1. The next click reloads the first file with fw1 and resets the counter
    ''' to 0.
    ''' </summary>
    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/reverse_preachercurls_on2_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter += 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/reverse_preachercurls_on_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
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
        Dim sometext As Integer = 1
    End Sub


    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps this form instance rather than closing it, so the caller can show it again.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New System.Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    ''' <summary>
    ''' Matches the constructor's first GIF and viewcounter 0 by passing fw1.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New System.Drawing.Point(5, 15)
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
    ''' <summary>
    ''' PictureBox3 and PictureBox4 page between the two start-position panels.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()
    End Sub
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        start_position_p1.BringToFront()
    End Sub
End Class
