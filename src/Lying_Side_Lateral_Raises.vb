' Shows an animated demonstration of the exercise, with menu commands to play, stop, slow or
' switch the animation and to bring text panels into view. The constructor creates an AnimateCtl,
' loads the first GIF from the executable's folder and adds it to the form, and the Load handler
' starts it playing. viewcounter records which of the two GIFs is loaded, so that replaying uses
' the matching frame width. Picture-box clicks page between the performance panels or hide the
' form.
Imports System.IO

Public Class Lying_Side_Lateral_Raises

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        animCtl = New AnimateCtl()

        ' VB runs field initializers right after MyBase.New, so strAppDir is already set here even
        ' though it is declared below.
        animCtl.Bitmap = New Bitmap(strAppDir + "/lying_side_lateral_raise_on_sb.gif")
        Me.Controls.Add(animCtl)

    End Sub

    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300

    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235

    Private viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Takes the folder of the running assembly's first module, and file names are appended to it
    ''' with "/".
    ''' </summary>
    Private strAppDir As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)


    Private Sub menuItem3_Click(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles menuItem3a.Click

        animCtl.StopAnimation()
    End Sub


    Private Sub menuItem4_Click(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles menuItem4a.Click

        animCtl.slowAnimation()


    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles menuItem1a.Click  'plays the animation

        ' A value of 0 means the first GIF is loaded, so fw1 is used; otherwise fw2. Both are 235
        ' at present, so both branches start the same way.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 400, 30)

        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 400, 30)

        End If

    End Sub

    Public Sub menuItem5_Click(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles menuItem5a.Click

        ' Each click swaps to the other GIF, restarts it, and flips viewcounter between 0 and 1 so
        ' that menuItem1 keeps choosing the matching width.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir + "/lying_side_lateral_raise_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 400, 30)
            viewcounter += 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/lying_side_lateral_raise_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 400, 30)
            viewcounter = 0
        End If

    End Sub
    Private Sub menuItem10_Click(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles menuItem10a.Click  'purpose
        Panel_purpose_p1.BringToFront()

    End Sub

    Private Sub menuItem7_Click(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles menuItem7a.Click  'equipment
        equipmnent_variations.BringToFront()

    End Sub

    Private Sub menuItem8_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) Handles menuItem8a.Click  'start_position
        start_position_p1.BringToFront()

    End Sub

    Private Sub menuItem9_Click(ByVal sender As Object, _
     ByVal e As System.EventArgs) Handles menuItem9a.Click  'performance
        performance_p1.BringToFront()

    End Sub

    Private Sub MenuItem11_Click(ByVal sender As Object, _
    ByVal e As System.EventArgs)

        Dim x As Integer = 1

    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hiding rather than closing keeps this form instance and its animation control alive.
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

    Private Sub PictureBox5_Clicked(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' Together with PictureBox6, this pages forward and back between the two performance
        ' panels.
        performance_p2.BringToFront()

    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, _
      ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()

    End Sub


End Class
