''' <summary>
''' Plays an animated exercise image in an AnimateCtl on this form, and lets menu items and picture
''' boxes control it or choose which info panel sits on top. The constructor builds the control from
''' the first image, and Load starts it. menuItem5 switches between two images and records which one
''' is shown in viewcounter. menuItem1 reads viewcounter to restart with the matching first
''' argument. Image paths are built from strAppDir, the folder of the running assembly.
''' </summary>
Public Class Lunges
    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235

    Public Sub New()
        InitializeComponent()
        animCtl = New AnimateCtl
        ' strAppDir is already set here even though it is declared at the end of the class,
        ' because field initializers run before the constructor body.
        animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir + "/lunges_on_sb.gif")
        Me.Controls.Add(animCtl)
    End Sub

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' A viewcounter of 0 means the first image is loaded and any other value means the second,
        ' so the restart passes fw1 or fw2 to match the bitmap that is currently set.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 400, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 400, 30)
        End If
    End Sub

    ''' <summary>
    ''' Only menuItem5 changes this, and it only ever sets 0 or 1.
    ''' </summary>
    Dim viewcounter As Integer = 0

    Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' For example, at 0 a click loads the second image, starts it with fw2 and sets 1; the
        ' next click loads the first image, starts it with fw1 and resets to 0.
        If viewcounter = 0 Then
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir + "/lunges_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 400, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir + "/lunges_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 400, 30)
            viewcounter = 0
        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        Panel_purpose_p1.BringToFront()
    End Sub

    Private Sub menuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem7a.Click
        equipmnent_variations.BringToFront()
    End Sub

    Private Sub menuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
        start_position_p1.BringToFront()
    End Sub

    Private Sub menuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
        performance_p1.BringToFront()
    End Sub


    Private Sub MenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim re As Integer = 1
    End Sub


    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide leaves the form and its animation control in memory, so it can be shown again in
        ' the same state.
        Hide()
    End Sub

    Dim formDisplayCounter As Integer = 0

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This uses the same position and fw1 as the menu restarts, which matches viewcounter
        ' starting at 0, but passes 300 instead of 400 as the second argument.
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    ''' <summary>
    ''' Picture boxes page through the performance panels: boxes 2 and 5 show p2, box 3 shows p3,
    ''' and box 6 shows p1.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub


    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs)
        start_position_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        performance_p3.BringToFront()
    End Sub


    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        performance_p2.BringToFront()
    End Sub

    ''' <summary>
    ''' This is the directory of the executing assembly's first module, and each image name is
    ''' appended to it with "/".
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName( _
System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)
End Class
