' Shows an exercise form with an animated picture control and several panels that menu items and
' picture-box clicks bring to the front. The constructor creates the AnimateCtl with the first GIF
' and adds it to the form, and Load then starts it playing. viewcounter records which of two GIFs
' is loaded, and that choice sets the control's location and the first StartAnimation argument
' used by the play and toggle handlers. Stop and slow act on whatever animation is currently
' running.
Option Strict Off

Public Class Reverse_Grip_Barbell_Rows
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        animCtl = New AnimateCtl

        ' strAppDir is a field initializer, so VB has already set it after MyBase.New, before this
        ' line runs; if the GIF file is missing, New Bitmap throws and the form cannot be
        ' constructed.
        animCtl.Bitmap = New Bitmap(strAppDir & "/bent_over_rows_on_sb.gif")
        Me.Controls.Add(animCtl)

    End Sub

#End Region


    'to kee track of which view(front or side) is being displayed
    Private animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    ''' <summary>
    ''' fw1 (235) is always paired with the first GIF at x=5, and fw2 (125) with the second GIF at
    ''' x=58.
    ''' </summary>
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 125

    ''' <summary>
    ''' Only ever 0 or 1, because menuItem5_Click steps it from 0 to 1 and resets any other value to
    ''' 0.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Folder of the running assembly's first module, used as the base for the GIF paths.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)


    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click

        animCtl.slowAnimation()

    End Sub

    ''' <summary>
    ''' Replays the current view without changing the bitmap.
    ''' </summary>
    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)

            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(58, 15)

            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the view, for example from 0 it loads the second GIF at (58,15) with 125 and sets
    ''' the counter to 1, and the next click restores the first GIF at (5,15) with 235 and sets it
    ''' to 0.
    ''' </summary>
    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/bent_over_rows_on2_sb.gif")
            animCtl.Location = New Point(58, 15)

            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter += 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/bent_over_rows_on_sb.gif")
            animCtl.Location = New Point(5, 15)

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

    End Sub

    ''' <summary>
    ''' Hide keeps the instance, so its view and panel state remain if the form is shown again.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)

        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    ''' <summary>
    ''' Load starts view 0 whatever viewcounter holds, which matches the bitmap set in the
    ''' constructor.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(5, 15)

        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click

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

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click

        Me.start_position_p3.BringToFront()

    End Sub

    ''' <summary>
    ''' PictureBox2 and PictureBox3 both bring start_position_p2 forward.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        Me.start_position_p2.BringToFront()
    End Sub
End Class
