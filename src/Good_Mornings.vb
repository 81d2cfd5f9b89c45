' Shows a looping animation from GIF files stored beside the executable, and switches between
' overlapping information panels. The constructor creates the animation control with the first
' image, and the form's Load event starts it. Menu handlers restart, stop or slow the animation,
' or toggle to the other GIF. viewcounter records which GIF is loaded, so a restart passes the
' matching width value. Panels and picture boxes are switched only by bringing one to the front.
Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.IO

Public Class Good_Mornings

    Private animCtl As AnimateCtl
    Private delay2 As Integer = 300
    ''' <summary>
    ''' Passed as the first argument to StartAnimation: fw1 for the first GIF and fw2 for the
    ''' second. Both are 235 now, so either view starts with the same value.
    ''' </summary>
    Private fw1 As Integer = 235
    Private fw2 As Integer = 235
    ''' <summary>
    ''' Is 0 while the first GIF is loaded and 1 after toggling to the second. menuItem5 resets it,
    ''' so it only holds 0 or 1.
    ''' </summary>
    Private viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0
   ''' <summary>
   ''' Resolved from the executing assembly's first module, so the GIF files are found next to the
   ''' program whatever the working directory is.
   ''' </summary>
   Dim strAppDir As String = _
    Path.GetDirectoryName( _
    System.Reflection.Assembly.GetExecutingAssembly. _
      GetModules()(0).FullyQualifiedName)

  Public Sub New()
    MyBase.New
    'This call is required by the Windows Form Designer.
    InitializeComponent
    'Add any initialization after the InitializeComponent() call
    animCtl = New AnimateCtl
    ' The Bitmap constructor throws if the file is missing, so constructing the form fails before
    ' the control is added.
    animCtl.Bitmap = New Bitmap(strAppDir & "/good_mornings_on_sb.gif")
    Me.Controls.Add(animCtl)
   
  End Sub

  Sub menuItem3_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles menuItem3a.Click
    'STOPPING ANIMATION
    animCtl.StopAnimation()
  End Sub 'menuItem3_Click

  Sub menuItem4_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles menuItem4a.Click
    'Slowing ANIMATION
    animCtl.slowAnimation()
  End Sub 'menuItem4_Click

  Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
    ' Chooses the width value for the currently loaded GIF, so a restart after a toggle uses fw2.
    If viewcounter = 0 Then
      animCtl.Location = New Point(5, 15)
      animCtl.StartAnimation(fw1, 400, 30)
    Else
      animCtl.Location = New Point(5, 15)
      animCtl.StartAnimation(fw2, 400, 30)
    End If
  End Sub

  Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
    '------------------------------------------------
    'changing views
    '------------------------------------------------
    If viewcounter = 0 Then
      animCtl.Bitmap = New Bitmap(strAppDir & "/good_mornings_on2_sb.gif")
      animCtl.Location = New Point(5, 15)
      animCtl.StartAnimation(fw2, 400, 30)
      viewcounter += 1
    Else
      animCtl.Bitmap = New Bitmap(strAppDir & "/good_mornings_on_sb.gif")
      animCtl.Location = New Point(5, 15)
      animCtl.StartAnimation(fw1, 400, 30)
      viewcounter = 0
    End If

  End Sub

  Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
    ' The panels share one area, so bringing one to the front is how it is shown.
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

    Dim viewNo As Integer
    viewNo = 1

  End Sub

  Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
    ' Hide keeps the form instance, so it can be shown again without being rebuilt.
    Me.Hide()
  End Sub

  Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    animCtl.Location = New Point(5, 15)
    animCtl.StartAnimation(fw1, 400, 30)
  End Sub

  Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    animCtl.Location = New Point(5, 15)
    ' viewcounter starts at 0, so the first GIF is started with fw1 to match.
    animCtl.StartAnimation(fw1, 400, 30)
  End Sub

  Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
    ' PictureBox5 and PictureBox6 page between the two performance panels, and PictureBox3 and
    ' PictureBox4 do the same for the start position panels.
    performance_p2.BringToFront()
  End Sub

  Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
    performance_p1.BringToFront()
  End Sub

  Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
    start_position_p2.BringToFront()
  End Sub

  Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
    start_position_p1.BringToFront()
  End Sub

End Class
