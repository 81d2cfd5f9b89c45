' Runs an exercise demo form that plays a GIF animation and shows text panels. The constructor
' loads the first GIF into an AnimateCtl and adds it to the form, and Load starts it at (5, 15).
' Menu items stop, slow, replay or switch the animation. viewcounter records which of two GIFs is
' loaded, so a replay uses the matching frame width. Other menu items and picture boxes bring text
' panels to the front, and two pairs of picture boxes page between two panels each.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.IO
Imports System.Reflection

Public Class Bent_Knee_Leg_Raises

    Private animCtl As AnimateCtl

    Sub New()
      MyBase.New()

      'This call is required by the Windows Form Designer.
      InitializeComponent()

      ' Create animation control
      animCtl = New AnimateCtl()
      ' strAppDir is a field initializer, and such initializers run right after MyBase.New, so the
      ' path is set here. GIF paths are taken from the directory of the executing assembly's first
      ' module.
      animCtl.Bitmap = New Bitmap(strAppDir + "/bent_knee_legraises_on_sb.gif")
      Me.Controls.Add(animCtl)

    End Sub

            Private delay2 As Integer = 300
            Private fw1 As Integer = 235
            Private fw2 As Integer = 235
            ''' <summary>
            ''' 0 means the first GIF is loaded and 1 means the second; only menuItem5_Click changes
            ''' it.
            ''' </summary>
            Private viewcounter As Integer = 0
            Private formDisplayCounter As Integer = 0
            Dim strAppDir As String = System.IO.Path.GetDirectoryName([Assembly].GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub


    Private sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
    ' Replays the loaded view without reloading the bitmap; fw1 goes with the first GIF and fw2
    ' with the second.
    If viewcounter = 0 Then
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    Else
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw2, 300, 30)
    End If
    End Sub

    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click

        ' Toggles views: from 0 it loads the second GIF, plays it with fw2 and sets 1; from 1 it
        ' loads the first GIF with fw1 and resets to 0.
        If viewcounter = 0 Then

        animCtl.Bitmap = New Bitmap(strAppDir + "/bent_knee_legraises_on2_sb.gif")
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw2, 300, 30)
    viewcounter = viewcounter + 1
    Else

        animCtl.Bitmap = New Bitmap(strAppDir + "/bent_knee_legraises_on_sb.gif")
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
        viewcounter = 0
    End If
    End Sub

    Private sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' BringToFront raises this panel above the form's other controls, making it the visible
        ' page.
        Panel_purpose_p1.BringToFront()
    End Sub

    Private sub menuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem7a.Click
        equipmnent_variations.BringToFront()
    End Sub

    Private sub menuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
         start_position_p1.BringToFront()
    End Sub

    Private sub menuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
        performance_p1.BringToFront()
    End Sub

    Private sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i As Integer = 1
    End Sub


    Private sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps the form instance and its animation control, so the same form can be shown
        ' again.
        Me.Hide()
    End Sub


    Private sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub


    ''' <summary>
    ''' Starts the first view, which matches the bitmap loaded in the constructor and viewcounter's
    ''' initial 0.
    ''' </summary>
    Private sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub


    ''' <summary>
    ''' PictureBox5 and PictureBox6 page between the two performance panels; PictureBox3 and
    ''' PictureBox4 do the same for the start position panels.
    ''' </summary>
    Private sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub

    Private sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

    Private sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()
    End Sub

    Private sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        start_position_p1.BringToFront()
    End Sub

End Class
