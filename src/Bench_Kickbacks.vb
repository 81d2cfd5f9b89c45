' Plays an animation in a hosted AnimateCtl and lets menus and picture boxes switch between
' information panels. The constructor loads the first GIF from the program directory, and the Load
' handler starts it. Menu handlers then stop, slow, replay or swap the animation. The viewcounter
' field is shared state: the swap handler flips it between 0 and 1 along with the image, and the
' replay handler reads it to pass the matching fw field. Panels are switched only by raising one
' to the top of the z-order.
Imports System.IO
Public Class Bench_Kickbacks
    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' This is the directory of the executing assembly's first module, so the GIF files are found
    ''' beside the program whatever the working directory is.
    ''' </summary>
    Dim strAppDir As String = _
        System.IO.Path.GetDirectoryName( _
        System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0). _
        FullyQualifiedName)

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
         animCtl = New AnimateCtl()
         ' The Bitmap constructor throws if the file is missing or unreadable, so the form cannot
         ' be built without this image.
         animCtl.Bitmap = New Bitmap(strAppDir & "/bench_kickbacks_on_sb.gif")
        Me.Controls.Add(animCtl)

    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()

    End Sub
    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()

    End Sub
    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

        ' Keeps the replay consistent with whichever image menuItem5 last loaded: 0 means the
        ' first GIF is showing, 1 the second.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If

    End Sub
  Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
    ' Toggles the image: from 0 it loads the second GIF and sets the counter to 1; from any other
    ' value it reloads the first GIF and resets the counter to 0.
    If viewcounter = 0 Then
      animCtl.Bitmap = New Bitmap(strAppDir & "/bench_kickbacks_on2_sb.gif")
      animCtl.Location = New Point(5, 15)
      animCtl.StartAnimation(fw2, 300, 30)
      viewcounter = viewcounter + 1
    Else
      animCtl.Bitmap = New Bitmap(strAppDir & "/bench_kickbacks_on_sb.gif")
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
        Dim extime As Integer = 1

    End Sub
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hides rather than closes, so the form instance and its current image and counter remain
        ' for reuse.
        Me.Hide()
    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts the first image as soon as the form loads, before any menu choice.
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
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
End Class
