''' <summary>
''' Form that plays an animated GIF of the exercise in an AnimateCtl and switches between text
''' panels. The constructor loads the first GIF from the executable's directory and adds the
''' control, and the Load handler starts it playing. Menu items stop, slow or restart the animation,
''' or toggle between two GIFs, with viewcounter recording which one is loaded. Other menu items and
''' picture boxes bring info panels to the front, and PictureBox1 hides the form.
''' </summary>
Public Class Dumbbell_Preacher_Curls
    Private animCtl As AnimateCtl

    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Directory of the executing assembly's first module; GIF paths are built from it, so the
    ''' image files must sit beside the executable.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        ' create AnimateCtl and set bitmap
        Me.animCtl = New AnimateCtl()
        Me.animCtl.Bitmap = New Bitmap(strAppDir & "/dumbbell_preacher_curls_on_sb.gif")
        Me.Controls.Add(Me.animCtl)

    End Sub

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click

        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()

    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Replays whichever GIF is loaded: viewcounter 0 means the first GIF (use fw1), otherwise
        ' the second (use fw2).
        If viewcounter = 0 Then
            Me.animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else

            Me.animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If


    End Sub

    ''' <summary>
    ''' Toggles the GIF: at 0 it loads the second and sets viewcounter to 1, otherwise it reloads
    ''' the first and resets to 0, so viewcounter only ever holds 0 or 1 here.
    ''' </summary>
    Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        If Me.viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/dumbbell_preacher_curls_on2_sb.gif")
            Me.animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter += 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/dumbbell_preacher_curls_on_sb.gif")
            Me.animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        Me.Panel_purpose_p1.BringToFront()

    End Sub

    Private Sub menuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem7a.Click
        Me.equipmnent_variations.BringToFront()


    End Sub

    Private Sub menuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
        Me.start_position_p1.BringToFront()

    End Sub

    Private Sub menuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem9a.Click

        Me.performance_p1.BringToFront()

    End Sub

    Private Sub MenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim x As Integer = 1


    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps the form instance and its state, so it can be shown again without reloading.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    ''' <summary>
    ''' PictureBox5 and PictureBox6 page between the two performance panels.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Me.performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.performance_p1.BringToFront()

    End Sub

    ''' <summary>
    ''' PictureBox3 and PictureBox4 page between the two start-position panels.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Me.start_position_p2.BringToFront()

    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Me.start_position_p1.BringToFront()

    End Sub
End Class
