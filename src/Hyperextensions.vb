' A form that plays a frame animation from a GIF strip through an AnimateCtl placed in its own
' Controls, and switches content panels by bringing one to the front. The constructor loads the
' first strip and adds the control, so it exists before Load starts playback at (5,15). menuItem5a
' swaps between two strips, with viewcounter recording which one is loaded, and menuItem1a replays
' the current one. The other menu items and picture boxes only raise panels, while PictureBox1
' hides the form.
Partial Public Class Hyperextensions

	Dim animCtl As AnimateCtl
	Dim delay2 As Integer = 300
	''' <summary>
	''' fw1 goes with the first strip and fw2 with the second, each passed as the first
	''' StartAnimation argument.
	''' </summary>
	Dim fw1 As Integer = 235
	Dim fw2 As Integer = 235
	''' <summary>
	''' Holds 0 while the first strip is loaded and 1 while the second is, since menuItem5 only sets
	''' 1 or resets to 0.
	''' </summary>
	Dim viewcounter As Integer = 0
	Dim formDisplayCounter As Integer = 0
  ''' <summary>
  ''' Both GIF paths are built from the folder of the running assembly's first module, so the images
  ''' must sit beside the executable.
  ''' </summary>
  Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

      'Add any initialization after the InitializeComponent() call

      animCtl = New AnimateCtl()
      ' Constructing the Bitmap fails if the file is missing, which would stop the form from being
      ' created.
      animCtl.Bitmap = New Bitmap(strAppDir & "/hyperextensions_on_sb.gif")
      Me.Controls.Add(animCtl)

    End Sub

  Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
    animCtl.StopAnimation()


  End Sub

  Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
    animCtl.slowAnimation()

  End Sub

	Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
		' Replays the loaded strip without reloading it, choosing fw1 or fw2 to match viewcounter.
		If (viewcounter = 0) Then
			animCtl.Location = New Point(5, 15)
			animCtl.StartAnimation(fw1, 400, 30)
		Else
			animCtl.Location = New Point(5, 15)
			animCtl.StartAnimation(fw2, 400, 30)
		End If
	End Sub

  Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
    ' Traced from start: viewcounter 0 loads the second strip, plays it with fw2 and sets 1, and
    ' the next click reloads the first strip with fw1 and sets 0.
    If (viewcounter = 0) Then
			animCtl.Bitmap = New Bitmap(strAppDir & "/hyperextensions_on2_sb.gif")
      animCtl.Location = New Point(5, 15)
      animCtl.StartAnimation(fw2, 400, 30)
      viewcounter = viewcounter + 1
    Else
      animCtl.Bitmap = New Bitmap(strAppDir & "/hyperextensions_on_sb.gif")
      animCtl.Location = New Point(5, 15)
      animCtl.StartAnimation(fw1, 400, 30)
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
    Dim t As Integer = 1
  End Sub

  Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
    ' Hide leaves the form instance alive, so it can be shown again with its panel and animation
    ' state.
    Me.Hide()
  End Sub

  Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    animCtl.Location = New Point(5, 15)
    animCtl.StartAnimation(fw1, 400, 30)
  End Sub

  Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    animCtl.Location = New Point(5, 15)
    animCtl.StartAnimation(fw1, 400, 30)
  End Sub


  Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
    performance_p2.BringToFront()
  End Sub

  Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
    performance_p1.BringToFront()
  End Sub

  Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
    start_position_p2.BringToFront()
  End Sub

  Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
    start_position_p1.BringToFront()
  End Sub

  Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
    performance_p3.BringToFront()
  End Sub

  Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
    performance_p2.BringToFront()
  End Sub
End Class
