' Displays an animated exercise GIF next to stacked text panels, switching between two animations
' and between the panels. The constructor builds an AnimateCtl loaded with the first GIF, and Load
' starts it. menuItem5 swaps in the alternate GIF and flips viewcounter between 0 and 1. menuItem1
' reads viewcounter to pick fw1 or fw2 when restarting. The other handlers bring one panel to the
' front or hide the form.
Partial Public Class rear_dumbell_raises
    Inherits System.Windows.Forms.Form

    Private animCtl As AnimateCtl
    Private delay2 As Integer = 300
    Private fw1 As Integer = 235
    Private fw2 As Integer = 235
    Private viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Resolves the directory of the first loaded module, so the GIF paths below do not depend on
    ''' the current working directory.
    ''' </summary>
    Private strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent()
        animCtl = New AnimateCtl()
        animCtl.Bitmap = New Bitmap(strAppDir + "/rear_dumbell_raises_on_sb.gif")
        ' The control is added only after its bitmap is set, and it stays idle until
        ' Form_demo_Load calls StartAnimation.
        Me.Controls.Add(animCtl)
    End Sub

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()

    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' viewcounter 0 means the original GIF is loaded, so fw1 is passed. Any other value means
        ' the alternate GIF, so fw2 is passed. Both fields are 235, so today only the field used
        ' differs.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub
    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Toggles the view. At 0 it loads the on2 GIF and sets the counter to 1. At 1 it reloads
        ' the original GIF and resets the counter to 0, so only 0 and 1 ever occur.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir + "/rear_dumbell_raises_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/rear_dumbell_raises_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0

        End If

    End Sub

    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' The panels share one area, and BringToFront raises the chosen panel above the rest.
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
        Dim wine As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox1.Click
        ' Hide keeps the form instance and its animation state, so the form can be shown again
        ' without rebuilding it.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)


    End Sub

    Private Sub Form_demo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(5, 15)
        ' Uses the same call as the viewcounter 0 branch, which matches the GIF loaded in the
        ' constructor.
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox5.Click
        ' The picture boxes page between the two performance panels, p2 here and p1 below.
        performance_p2.BringToFront()
    End Sub
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox3.Click
        ' This one and PictureBox7 page between the two start position panels.
        start_position_p2.BringToFront()
    End Sub
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As EventArgs)
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox7.Click
        start_position_p1.BringToFront()
    End Sub

End Class
