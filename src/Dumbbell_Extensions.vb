''' <summary>
''' Shows an animated exercise image next to a set of overlapping text panels, and picks which panel
''' is visible by bringing it to the front. The constructor loads the first image from the program's
''' folder and adds the animation control, and the Load handler starts it. The shared viewcounter
''' field records which of two views is showing. Each view needs its own bitmap, position and first
''' StartAnimation argument, so menuItem5 changes all three together and menuItem1 restarts
''' whichever view is current.
''' </summary>
Public Class Dumbbell_Extensions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created in the constructor, so every handler can assume it is not Nothing.
    ''' </summary>
    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 125
    Dim fw2 As Integer = 235
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Folder of the running assembly's first module; image paths are built from it rather than
    ''' from the working directory.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName( _
System.Reflection.Assembly.GetExecutingAssembly. _
GetModules()(0).FullyQualifiedName)

#Region " Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

        ' Added after InitializeComponent so the designer controls already exist; if the image
        ' file is missing, the Bitmap constructor throws and the form is never created.
        animCtl = New AnimateCtl
        animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_extensions_on_sb.gif")
        Controls.Add(animCtl)

	End Sub

#End Region

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()

    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click

        animCtl.slowAnimation()

    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' View 0 pairs point (58, 15) with fw1 and view 1 pairs (5, 15) with fw2, the same pairs
        ' menuItem5 sets.
        If viewcounter = 0 Then
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw1, 400, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 400, 30)
        End If

    End Sub
    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Switches views: from 0 it loads the second image and sets viewcounter to 1, and from 1
        ' it resets it to 0, so the counter only ever holds 0 or 1.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_extensions_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 400, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/dumbbell_extensions_on_sb.gif")
            animCtl.Location = New Point(58, 15)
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
        Dim y As Integer
        y = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps the form instance alive, so it can be shown again with its state unchanged.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(58, 15)
        animCtl.StartAnimation(fw1, 400, 30)

    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Uses the view 0 settings, which match viewcounter's starting value of 0 and the bitmap
        ' loaded in the constructor.
        animCtl.Location = New Point(58, 15)
        animCtl.StartAnimation(fw1, 400, 30)
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' With PictureBox6 this pages between the two performance panels; PictureBox3 and
        ' PictureBox7 do the same for the start position panels.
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

End Class
