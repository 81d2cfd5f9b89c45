''' <summary>
''' Shows an animated exercise demonstration and lets menu items start, stop, slow or swap the
''' animation, and bring information panels to the front. The constructor builds the AnimateCtl
''' after InitializeComponent and loads the first GIF. The Load handler then starts it playing. The
''' animation handlers share animCtl and viewcounter. viewcounter records which of two GIF files is
''' loaded, so a restart uses the matching fw1 or fw2 value.
''' </summary>
Public Class Bent_Knee_Side_Leg_Raises

#Region "variables"
    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    ''' <summary>
    ''' Only ever 0 or 1. At 0 the first GIF is loaded, and at 1 the "on2" GIF is loaded. menuItem5
    ''' flips it, and menuItem1 reads it.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' This is the folder of the assembly's first module. The GIF paths are built by appending
    ''' "/filename" to it.
    ''' </summary>
    Dim strAppDir As String _
    = System.IO.Path.GetDirectoryName( _
    System.Reflection.Assembly.GetExecutingAssembly( _
            ).GetModules()(0).FullyQualifiedName)
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.animCtl = New AnimateCtl
        ' The Bitmap constructor throws if the file is missing, so the form cannot be created
        ' without this GIF.
        Me.animCtl.Bitmap = New Bitmap(strAppDir + "/bent_knee_sidelegraises_on_sb.gif")
        Me.Controls.Add(Me.animCtl)
    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        Me.animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        Me.animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' The restart passes the fw value that matches the currently loaded GIF.
        If viewcounter = 0 Then
            Me.animCtl.Location = New System.Drawing.Point(5, 15)

            Me.animCtl.StartAnimation(fw1, 400, 30)
        Else
            Me.animCtl.Location = New System.Drawing.Point(5, 15)
            Me.animCtl.StartAnimation(fw2, 400, 30)
        End If
    End Sub

    Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' For example, at 0 this loads the "on2" GIF, starts it with fw2 and sets the counter to
        ' 1. The next click reloads the first GIF with fw1 and sets it back to 0.
        If viewcounter = 0 Then
            Me.animCtl.Bitmap = New Bitmap(strAppDir + "/bent_knee_sidelegraises_on2_sb.gif")
            Me.animCtl.Location = New System.Drawing.Point(5, 15)
            Me.animCtl.StartAnimation(fw2, 400, 30)
            viewcounter += 1
        Else
            Me.animCtl.Bitmap = New Bitmap(strAppDir + "/bent_knee_sidelegraises_on_sb.gif")
            Me.animCtl.Location = New System.Drawing.Point(5, 15)

            Me.animCtl.StartAnimation(fw1, 400, 30)
            viewcounter = 0
        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' The panels overlap, so BringToFront shows one of them above the others without hiding
        ' the rest.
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
        Dim s As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hide leaves the form and its animation control alive rather than disposing them.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.animCtl.Location = New System.Drawing.Point(5, 15)

        Me.animCtl.StartAnimation(fw1, 400, 30)
    End Sub

    ''' <summary>
    ''' This runs after the constructor, so animCtl already exists and the first GIF is loaded,
    ''' matching viewcounter 0.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.animCtl.Location = New System.Drawing.Point(5, 15)
        Me.animCtl.StartAnimation(fw1, 400, 30)
    End Sub

    ''' <summary>
    ''' PictureBox5 and PictureBox6 page back and forth between performance_p2 and performance_p1.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Me.performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.performance_p1.BringToFront()
    End Sub

End Class
