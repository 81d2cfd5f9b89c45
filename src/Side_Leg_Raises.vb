''' <summary>
''' Shows a looping exercise animation in an AnimateCtl, with menu items and picture boxes that
''' bring information panels to the front. The constructor loads the first GIF from the executable's
''' folder and adds the control. Load then positions it and starts playback. viewcounter records
''' which of the two GIFs is loaded, so menuItem5 can swap between them and menuItem1 can restart
''' with the matching first argument (fw1 or fw2).
''' </summary>
Public Class Side_Leg_Raises
    Inherits System.Windows.Forms.Form
    Private animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    ''' <summary>
    ''' fw1 and fw2 are passed as the first StartAnimation argument for the first and second GIF
    ''' respectively.
    ''' </summary>
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    ''' <summary>
    ''' Holds only 0 or 1; 0 means side_leg_raises_on_sb.gif is loaded, 1 means the on2 variant.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Directory of the assembly's first module, so the GIFs are found beside the executable
    ''' whatever the working directory is.
    ''' </summary>
    Private strAppDir As String = System.IO.Path.GetDirectoryName( _
        System.Reflection.Assembly.GetExecutingAssembly. _
        GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


        animCtl = New AnimateCtl

        ' If the GIF is missing, the Bitmap constructor throws and the form cannot be created.
        animCtl.Bitmap = New Bitmap(strAppDir & "/side_leg_raises_on_sb.gif")
        Controls.Add(animCtl)

    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' Restarts with the argument that matches the GIF currently loaded, without changing
        ' viewcounter.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 400, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 400, 30)
        End If

    End Sub
    ''' <summary>
    ''' Toggles the GIF: from 0 it loads on2, plays with fw2 and sets 1; the next click loads the
    ''' first GIF, plays with fw1 and resets to 0.
    ''' </summary>
    Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/side_leg_raises_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 400, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/side_leg_raises_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 400, 30)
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
        Dim temporary As Integer = 1
    End Sub


    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hiding keeps this instance and its animation state for reuse, unlike closing.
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


    ''' <summary>
    ''' PictureBox5 and PictureBox6 page forward and back between performance_p2 and performance_p1.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Me.performance_p2.BringToFront()

    End Sub
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.performance_p1.BringToFront()
    End Sub
End Class
