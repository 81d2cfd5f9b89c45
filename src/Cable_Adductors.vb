''' <summary>
''' A form that plays one of two animated GIF sequences in an AnimateCtl placed at (58, 15), loaded
''' from the program's own folder. Menu items start, slow or stop the animation, or swap which GIF
''' is shown, with viewcounter recording the current one. Other menu items and picture boxes bring
''' an information panel to the front. Clicking PictureBox1 hides the form instead of closing it.
''' </summary>
Public Class Cable_Adductors

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Field initializers, strAppDir among them, run right after MyBase.New, so the path is
        ' already set when the bitmap is loaded here.
        animCtl = New AnimateCtl()
        animCtl.Bitmap = New Bitmap(strAppDir & "/cable_adductors_on_sb.gif")
        Me.Controls.Add(animCtl)

    End Sub

    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    ''' <summary>
    ''' fw1 goes with the first GIF and fw2 with the second; both are 125, so the two sequences
    ''' start with the same first argument.
    ''' </summary>
    Dim fw1 As Integer = 125
    Dim fw2 As Integer = 125
    ''' <summary>
    ''' 0 means the first GIF is loaded and 1 the second; only menuItem5_Click changes it.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    Dim strAppDir As String = System.IO.Path.GetDirectoryName( _
    System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()

    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()

    End Sub
    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' The branches differ only in the fw value, so this replays whichever GIF viewcounter says
        ' is loaded.
        If viewcounter = 0 Then
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If

    End Sub

    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Each click alternates the GIF: 0 loads the second GIF and sets 1, and 1 reloads the
        ' first and resets to 0.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/cable_adductors_on2_sb.gif")
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/cable_adductors_on_sb.gif")
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw1, 300, 30)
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


    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim intA As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hiding keeps the form and its animation control for later display rather than disposing
        ' them.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(58, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub
    ''' <summary>
    ''' Starts the first GIF at load, which matches viewcounter's starting value of 0.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(58, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub


    ''' <summary>
    ''' PictureBox5 and PictureBox6 switch between the two performance panels.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()

    End Sub
End Class
