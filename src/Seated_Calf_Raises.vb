''' <summary>
''' Shows an animated GIF in an AnimateCtl and lets menu items and picture boxes switch the GIF or
''' the info panels on the form. The constructor loads the first GIF from the assembly's folder, and
''' the Load handler starts it at (5, 15). menuItem5 swaps between the two GIFs and records which
''' one is showing in viewcounter, and menuItem1 restarts the animation with the fw value that
''' matches that state. The other handlers bring a panel to the front or hide the form.
''' </summary>
Public Class Seated_Calf_Raises
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        InitializeComponent()
        animCtl = New AnimateCtl()
        ' strAppDir is a field initializer, which VB runs after MyBase.New and before this line,
        ' so the path is already set here.
        animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir + "/seated_calfraises_on_sb.gif")

        ' The control appears only once it is added, and it sits above the designer controls
        ' created earlier.
        Me.Controls.Add(animCtl)
        'Add any constructor code after InitializeComponent call
    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        Me.animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        Me.animCtl.slowAnimation()
    End Sub
    Private animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    ''' <summary>
    ''' 0 means the first GIF is showing and 1 means the second; only menuItem5 changes it.
    ''' </summary>
    Private viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Taking the folder of the assembly's first module means the GIFs are found beside the
    ''' executable, whatever the working directory is.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' fw1 and fw2 are both 235, so the two branches currently behave the same.
        If viewcounter = 0 Then
            Me.animCtl.Location = New System.Drawing.Point(5, 15)
            Me.animCtl.StartAnimation(fw1, 300, 30)
        Else
            Me.animCtl.Location = New System.Drawing.Point(5, 15)
            Me.animCtl.StartAnimation(fw2, 300, 30)
        End If

    End Sub

    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Each click alternates: from 0 it loads the on2 GIF and sets 1, and the next click loads
        ' the first GIF again and resets 0.
        If Me.viewcounter = 0 Then
            Me.animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir + "/seated_calfraises_on2_sb.gif")
            Me.animCtl.Location = New System.Drawing.Point(5, 15)
            Me.animCtl.StartAnimation(fw2, 300, 30)
            viewcounter += 1
        Else
            Me.animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir + "/seated_calfraises_on_sb.gif")
            Me.animCtl.Location = New System.Drawing.Point(5, 15)
            Me.animCtl.StartAnimation(fw1, 300, 30)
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
        Dim count As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide keeps the form instance alive, so it can be shown again.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.animCtl.Location = New System.Drawing.Point(5, 15)
        Me.animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load runs after the constructor, so animCtl already holds the first bitmap.
        Me.animCtl.Location = New System.Drawing.Point(5, 15)
        Me.animCtl.StartAnimation(fw1, 300, 30)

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

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.start_position_p1.BringToFront()
    End Sub

End Class
