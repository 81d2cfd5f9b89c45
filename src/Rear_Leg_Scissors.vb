''' <summary>
''' A Windows Forms screen plays a frame animation from GIF files beside the executable and lets
''' menu items start, stop, slow or switch it between two camera views. The constructor creates one
''' AnimateCtl with the first image, and Load starts it. The field viewcounter records which view is
''' showing, and menuItem5 and menuItem1 read it to pick the image and the fw1 or fw2 argument. The
''' remaining handlers raise information panels or hide the form.
''' </summary>
Public Class Rear_Leg_Scissors
    Inherits System.Windows.Forms.Form
    'VARIABLE DECLARATIONS

    Dim animCtl As AnimateCtl
    Private delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    ''' <summary>
    ''' Only ever holds 0 or 1: menuItem5 raises it from 0 to 1 and resets it to 0 on the next
    ''' click.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0

    ''' <summary>
    ''' Every image path is built by appending a file name to this folder, so the GIFs must sit next
    ''' to the running assembly.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

        animCtl = New AnimateCtl
        ' The Bitmap constructor throws if the file is absent, so the form then cannot be created.
        animCtl.Bitmap = New Bitmap(strAppDir + "/rear_leg_scissors_on_sb.gif")
        Me.Controls.Add(animCtl)
    End Sub


    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        Me.animCtl.StopAnimation()

    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        Me.animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        'SETS THE PROPERTIES OF THE ANIMATION
        If viewcounter = 0 Then
            ' Restarts whichever view is current: viewcounter 0 uses fw1, 1 uses fw2; both are 235
            ' now, so the two branches differ only if those fields change.
            animCtl.Location = New System.Drawing.Point(5, 15)
            Me.animCtl.StartAnimation(fw1, 400, 30)
        Else
            animCtl.Location = New System.Drawing.Point(5, 15)
            Me.animCtl.StartAnimation(fw2, 400, 30)
        End If

    End Sub

    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        'ROTATE THE CAMERA

        If viewcounter = 0 Then
            ' The bitmap is swapped before StartAnimation so the restart plays the new view.
            ' Example: from 0 this loads the second image with fw2 and sets 1; the next click
            ' restores the first image with fw1 and 0.
            Me.animCtl.Bitmap = New Bitmap(strAppDir + "/rear_leg_scissors_on2_sb.gif")
            Me.animCtl.Location = New System.Drawing.Point(5, 15)
            Me.animCtl.StartAnimation(fw2, 400, 30)
            viewcounter = viewcounter + 1
        Else
            Me.animCtl.Bitmap = New Bitmap(strAppDir + "/rear_leg_scissors_on_sb.gif")
            Me.animCtl.Location = New System.Drawing.Point(5, 15)
            Me.animCtl.StartAnimation(fw1, 400, 30)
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
        Dim tempvar As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        ' Hide keeps the form instance and its viewcounter alive for a later Show.
        Me.Hide()

    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)

        animCtl.Location = New System.Drawing.Point(5, 15)
        Me.animCtl.StartAnimation(fw1, 400, 30)

    End Sub

    Private Sub Form_demo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New System.Drawing.Point(5, 15)
        ' Uses fw1 to match the first image loaded in the constructor while viewcounter is 0.
        Me.animCtl.StartAnimation(fw1, 400, 30)
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' PictureBox5 and PictureBox6 page the performance text between its second and first
        ' panel.
        Me.performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.performance_p1.BringToFront()
    End Sub
End Class
