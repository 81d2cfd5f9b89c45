' Deadlifts form shows an animated GIF of the exercise in an AnimateCtl and stacked information
' panels that menu items and picture boxes switch between. The constructor loads the first GIF
' from the application folder. Load and Play start the animation at (5, 15). Change view swaps
' between two GIFs, and viewcounter records which one is showing. Panel handlers change only the
' z-order by calling BringToFront, so each panel keeps its content and the last one raised stays
' on top.
Partial Public Class Deadlifts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created in the constructor and added to Controls; every animation handler works on this
    ''' single instance.
    ''' </summary>
    Private animCtl As AnimateCtl
    Private delay2 As Integer = 300
    ''' <summary>
    ''' fw1 goes with the first GIF and fw2 with the second; both are 235, so the views currently
    ''' start with the same first argument.
    ''' </summary>
    Private fw1 As Integer = 235
    Private fw2 As Integer = 235
    ''' <summary>
    ''' 0 while the first GIF is loaded and 1 after one change of view; menuItem5_Click toggles it
    ''' and Play reads it.
    ''' </summary>
    Private viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0

    ''' <summary>
    ''' Directory of the executing assembly's first module; GIF paths are built from it, so the GIF
    ''' files must sit beside the executable or New Bitmap throws.
    ''' </summary>
    Private strAppDir As String = System.IO.Path.GetDirectoryName( _
    System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Runs after InitializeComponent so the control joins an already built form; a Bitmap is
        ' assigned before any StartAnimation call.
        animCtl = New AnimateCtl
        animCtl.Bitmap = New Bitmap(strAppDir + "/real_deadlifts_on_sb.gif")
        Me.Controls.Add(animCtl)

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
        'pause
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
        'slower
    End Sub

    ''' <summary>
    ''' Restarts whichever view is loaded and leaves viewcounter unchanged.
    ''' </summary>
    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        'Play
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 350, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 350, 30)
        End If
    End Sub

    ''' <summary>
    ''' Example: with viewcounter 0, a click loads the second GIF, starts it with fw2 and sets the
    ''' counter to 1; the next click loads the first GIF, starts it with fw1 and resets the counter
    ''' to 0.
    ''' </summary>
    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        'change view
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir + "/real_deadlifts_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 350, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/real_deadlifts_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 350, 30)
            viewcounter = 0
        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        'aboutexercise>>purpose
        Panel_purpose_p1.BringToFront()
    End Sub

    Private Sub menuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem7a.Click
        'aboutexercise >>equip variations
        equipmnent_variations.BringToFront()
    End Sub

    Private Sub menuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
        'aboutexercise>>starting postion
        start_position_p1.BringToFront()
    End Sub

    Private Sub menuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
        'aboutexercise>>performance
        performance_p1.BringToFront()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim displayCounter As Integer = 1
    End Sub


    ''' <summary>
    ''' Hide keeps the form instance alive, so it can be shown again in its current state.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Hide()

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 350, 30)
    End Sub

    ''' <summary>
    ''' Starts the first GIF with fw1 as soon as the form loads, which matches the initial
    ''' viewcounter of 0.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 350, 30)
    End Sub

    ''' <summary>
    ''' The performance pages move forward to p2 here; PictureBox6 returns to p1.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()

    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()

    End Sub

    ''' <summary>
    ''' Start-position pages: PictureBox3 and PictureBox10 raise p2, PictureBox7 raises p3 and
    ''' PictureBox11 raises p1.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()

    End Sub

    ''' <summary>
    ''' Purpose pages: PictureBox8 raises p2 and PictureBox9 returns to p1.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        Panel_purpose_p2.BringToFront()

    End Sub



    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        Panel_purpose_p1.BringToFront()

    End Sub

    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        start_position_p1.BringToFront()

    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        start_position_p3.BringToFront()

    End Sub

    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        start_position_p2.BringToFront()

    End Sub


End Class
