''' <summary>
''' Plays an animated GIF of the exercise in an AnimateCtl and switches info panels on the form. The
''' constructor loads the first GIF, and Load starts it at (5,15) with fw1, 300 and 30. Menu
''' handlers stop, slow or restart the animation. menuItem5 toggles viewcounter between 0 and 1,
''' swapping the GIF and its width, and menuItem1 restarts with the width that matches viewcounter.
''' Other menu items and picture boxes bring panels to the front, and PictureBox1 hides the form.
''' </summary>
Public Class barbellPress
    Private animCtl As AnimateCtl
    Private delay2 As Integer = 300
    ''' <summary>
    ''' fw1 goes with barbell_press_on_sb.gif and fw2 with barbell_press_on2_sb.gif. Both are 235,
    ''' so toggling views currently changes only the bitmap.
    ''' </summary>
    Private fw1 As Integer = 235
    Private fw2 As Integer = 235
    ''' <summary>
    ''' Is 0 while the first GIF is loaded and 1 after menuItem5 has switched to the second one.
    ''' </summary>
    Private viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0


    ''' <summary>
    ''' Folder of the executing assembly's first module, so the GIF paths resolve next to the
    ''' executable whatever the working directory is.
    ''' </summary>
    Private strAppDir As String = IO.Path.GetDirectoryName( _
    System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0). _
    FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        animCtl = New AnimateCtl()
        ' A bitmap must be in place before Load calls StartAnimation.
        animCtl.Bitmap = New Bitmap(strAppDir & "/barbell_press_on_sb.gif")
        Controls.Add(animCtl)
        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub
    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub
    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Both branches only differ in width, keeping the restart consistent with whichever GIF
        ' menuItem5 last loaded.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If

    End Sub
    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Two clicks trace as: 0 loads on2 with fw2 and sets 1, then 1 loads the first GIF with
        ' fw1 and resets to 0.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/barbell_press_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter += 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/barbell_press_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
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
        Dim n As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hiding keeps the form instance and its viewcounter, so showing it again resumes the same
        ' view.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub


    Private Sub Form_demo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.animCtl.Location = New Point(5, 15)
        Me.animCtl.StartAnimation(Me.fw1, 300, 30)
    End Sub


    ''' <summary>
    ''' PictureBox5 and PictureBox6 page forward and back between the two performance panels.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Me.performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.performance_p1.BringToFront()
    End Sub

    ''' <summary>
    ''' PictureBox3 and PictureBox7 page between the two start position panels in the same way.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Me.start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Me.start_position_p1.BringToFront()
    End Sub
End Class
