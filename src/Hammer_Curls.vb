' Displays an animated GIF on a form and lets menu items and picture boxes control it or switch
' between information panels. The constructor creates an AnimateCtl from a GIF in the executable's
' folder and adds it to the form, and the Load handler positions it and starts playback. The
' viewcounter field records which of two GIFs is loaded. menuItem5 toggles that state, and
' menuItem1 restarts the animation with the matching first argument.
Imports ChilkatSampleControl
Imports System.IO

Public Class Hammer_Curls

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        animCtl = New AnimateCtl

		' strAppDir is already set here because VB runs field initializers right after
		' MyBase.New(), before the rest of the constructor body.
		animCtl.Bitmap = New Bitmap(strAppDir + "/dumbell_hammercurls_on_new_sb.gif")
		Me.Controls.Add(animCtl)
    End Sub

    Private animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 125
    Dim fw2 As Integer = 125
    ''' <summary>
    ''' Holds 0 while the first GIF is loaded and 1 after menuItem5 swaps in the second; menuItem1
    ''' and menuItem5 both branch on it.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    Dim strAppDir As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)


 
    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
		animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
		animCtl.slowAnimation()
    End Sub

	Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
		Dim dude_inc As New Drawing.Point
		 
		' Restarts the animation at the fixed spot, passing fw1 or fw2 to match whichever GIF
		' viewcounter says is loaded.
		If viewcounter = 0 Then
			dude_inc = New Drawing.Point(58, 15)
			Me.animCtl.Location = dude_inc
			animCtl.StartAnimation(fw1, 400, 30)
		Else
			dude_inc = New Drawing.Point(58, 15)
			Me.animCtl.Location = dude_inc
			animCtl.StartAnimation(fw2, 400, 30)
		End If
	End Sub

	Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
		Dim dude_inc As New Drawing.Point
		' Each click alternates: from 0 it loads the second GIF and sets 1, and from 1 it reloads
		' the first GIF and sets 0.
		If viewcounter = 0 Then
			animCtl.Bitmap = New Bitmap(strAppDir + "/dumbell_hammercurls_on_new2_sb.gif")
			dude_inc = New Drawing.Point(58, 15)
			Me.animCtl.Location = dude_inc
			animCtl.StartAnimation(fw2, 400, 30)
			viewcounter = viewcounter + 1
		Else
			animCtl.Bitmap = New Bitmap(strAppDir + "/dumbell_hammercurls_on_new_sb.gif")
			dude_inc = New Drawing.Point(58, 15)
			Me.animCtl.Location = dude_inc
			animCtl.StartAnimation(fw1, 400, 30)
			viewcounter = 0
		End If

	End Sub

    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
		' BringToFront raises the chosen panel above its siblings in z-order, so it covers panels
		' that share its area.
		Me.Panel_purpose_p1.BringToFront()
	End Sub

	Private Sub menuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem7a.Click
		Me.equipmnent_variations.BringToFront()
	End Sub

	Private Sub menuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
		Me.start_position_p1.BringToFront()
	End Sub

	Private Sub menuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
		Me.performance_p1.BringToFront()
	End Sub

	Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim mytestint As Integer = 1
	End Sub

	Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
		' Hide keeps the form instance and its state alive rather than disposing it.
		Me.Hide()
	End Sub

	Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim dude_inc As New Drawing.Point


		dude_inc = New Drawing.Point(58, 15)
		Me.animCtl.Location = dude_inc
		Me.animCtl.StartAnimation(fw1, 400, 30)


	End Sub

	Private Sub Form_demo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim dude_inc As New Drawing.Point


		dude_inc = New Drawing.Point(58, 15)
		' Starts playback when the form loads, at the same position the menu handlers use.
		Me.animCtl.Location = dude_inc
		Me.animCtl.StartAnimation(fw1, 400, 30)

	End Sub

	Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
		' Picture boxes 5 and 6 switch between the two performance panels, and picture boxes 3 and
		' 7 do the same for the start position panels.
		Me.performance_p2.BringToFront()
	End Sub

	Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
		Me.performance_p1.BringToFront()
	End Sub

	Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
		Me.start_position_p2.BringToFront()
	End Sub

	Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
		Me.start_position_p1.BringToFront()
	End Sub

End Class
