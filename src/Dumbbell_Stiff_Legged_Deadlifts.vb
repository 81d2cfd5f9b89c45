' Plays an exercise animation on a Windows Forms screen and switches between instruction panels.
' The constructor creates one AnimateCtl, loads a GIF from the executable's folder into it and
' adds it to the form, and Load starts playback. Menu handlers pause, slow, replay or swap between
' two GIFs, with viewcounter recording which GIF is loaded so that Play passes the matching first
' argument. Other menu items and arrow picture boxes bring one panel to the front, and PictureBox1
' hides the form.
Imports System.Drawing.Image
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class Dumbbell_Stiff_Legged_Deadlifts
   ''' <summary>
   ''' Created in the constructor before any event can fire, so every handler below can use it
   ''' without a null check.
   ''' </summary>
   Private animCtl As AnimateCtl
   Private delay2 As Integer = 300
   ''' <summary>
   ''' Passed as the first StartAnimation argument for the first GIF, with fw2 for the second; both
   ''' are 125, so either view currently starts with the same value.
   ''' </summary>
   Private fw1 As Integer = 125
   Private fw2 As Integer = 125
   ''' <summary>
   ''' 0 means the first GIF is loaded and 1 the second; only menuItem5_Click changes it.
   ''' </summary>
   Private viewcounter As Integer = 0
   Private formDisplayCounter As Integer = 0
   ''' <summary>
   ''' Folder of the executing assembly's first module; each GIF path appends "/name.gif", so the
   ''' files must sit beside the executable.
   ''' </summary>
   Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

   Public Sub New()
      MyBase.New()

      'This call is required by the Windows Form Designer.
      InitializeComponent()

      'Add any initialization after the InitializeComponent() call

      'Create the custom animation control
      animCtl = New AnimateCtl
      ' The Bitmap constructor throws if the file is missing, which aborts creating the form.
      animCtl.Bitmap = New Bitmap(strAppDir & "/dumbbell_deadlifts_on_sb.gif")
      ' Only added here; its position is set in Load and again before each playback start.
      Me.Controls.Add(animCtl)

   End Sub

   Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
      '*********************************************
      '* Pause menu
      '*********************************************
      animCtl.StopAnimation()
   End Sub

   Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
      '*********************************************
      '* Slow menu
      '*********************************************
      animCtl.slowAnimation()
   End Sub

   Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
      '*********************************************
      '* PLAY menu
      '*********************************************
      If viewcounter = 0 Then
         animCtl.Location = New Point(58, 15)
         animCtl.StartAnimation(fw1, 300, 30)
      Else
         animCtl.Location = New Point(58, 15)
         animCtl.StartAnimation(fw2, 300, 30)
      End If
   End Sub

   Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
      '*********************************************
      '* CHANGE VIEW, main controls menu 
      '*********************************************
      If viewcounter = 0 Then
         animCtl.Bitmap = New Bitmap(strAppDir & "/dumbbell_deadlifts_on2_sb.gif")
         animCtl.Location = New Point(58, 15)
         animCtl.StartAnimation(fw2, 300, 30)
         viewcounter = viewcounter + 1
      Else
         animCtl.Bitmap = New Bitmap(strAppDir & "/dumbbell_deadlifts_on_sb.gif")
         animCtl.Location = New Point(58, 15)
         animCtl.StartAnimation(fw1, 300, 30)
         viewcounter = 0
      End If
   End Sub

   Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
      '*********************************************
      '* Purpose menu
      '*********************************************
      Panel_purpose_p1.BringToFront()
   End Sub

   Private Sub menuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem7a.Click
      '*********************************************
      '* Equipment Variations menu
      '*********************************************
      equipmnent_variations.BringToFront()
   End Sub

   Private Sub menuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
      '*********************************************
      '* Starting position menu
      '*********************************************
      start_position_p1.BringToFront()
   End Sub

   Private Sub menuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
      '*********************************************
      '* Performance position menu
      '*********************************************
      performance_p1.BringToFront()
   End Sub

   ''' <summary>
   ''' Has no Handles clause, so nothing in this class wires it to an event, and it only sets a
   ''' local.
   ''' </summary>
   Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
      'View basic sounds and animations
      Dim i As Integer = 1
   End Sub

   Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
      ' Hide keeps the form object and its state, such as viewcounter and the front panel, so it
      ' can be shown again.
      Me.Hide()
   End Sub

   ''' <summary>
   ''' Also lacks a Handles clause; if wired up it restarts playback with fw1 even when the second
   ''' GIF is loaded.
   ''' </summary>
   Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
      '*********************************************
      '* ImageAnimator class implementation 
      '*********************************************
      animCtl.Location = New Point(58, 15)
      animCtl.StartAnimation(fw1, 300, 30)
   End Sub

   ''' <summary>
   ''' Load runs once before the form first appears, so the first GIF starts playing automatically.
   ''' </summary>
   Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      '*********************************************
      '* Animation Loop
      '*********************************************
      animCtl.Location = New Point(58, 15)
      animCtl.StartAnimation(fw1, 300, 30)
   End Sub

   ''' <summary>
   ''' PictureBox5 and PictureBox2 both open performance_p2, PictureBox6 returns to p1 and
   ''' PictureBox4 opens p3, paging through the performance panels.
   ''' </summary>
   Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
      '*********************************************
      '* Performance Positions Arrows
      '*********************************************
      performance_p2.BringToFront()
   End Sub

   Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
      '*********************************************
      '* Performance Positions Arrows
      '*********************************************
      performance_p1.BringToFront()
   End Sub

   ''' <summary>
   ''' PictureBox3 and PictureBox7 page forward and back between the two starting-position panels.
   ''' </summary>
   Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
      '*********************************************
      '* start_position Positions Arrows
      '*********************************************
      start_position_p2.BringToFront()
   End Sub

   Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
      '*********************************************
      '* start_position Positions Arrows
      '*********************************************
      start_position_p1.BringToFront()
   End Sub

   Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
      '*********************************************
      '* Performance Positions Arrows
      '*********************************************
      performance_p3.BringToFront()
   End Sub

   Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
      '*********************************************
      '* Performance Positions Arrows
      '*********************************************
      performance_p2.BringToFront()
   End Sub

End Class
