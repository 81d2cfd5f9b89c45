Partial Public Class Lying_Dumbbell_Curls

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        animCtl = New AnimateCtl()
        ' strAppDir is a field initializer, so it is already set here. The file must sit beside
        ' the program or this constructor throws.
        animCtl.Bitmap = New Bitmap(strAppDir & "/lying_dumbbell_curls_on_sb.gif")
        Me.Controls.Add(animCtl)
        'Add any initialization after the InitializeComponent() call
    End Sub

    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300 'slight delay in between frames (set it if you must)
    Dim fw1 As Integer = 235 'frame width
    Dim fw2 As Integer = 235
    ''' <summary>
    ''' 0 means the first view's gif is loaded and 1 means the second. Only menuItem5_Click changes
    ''' it.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Private formDisplayCounter As Integer = 0

    '*************************28JAN2004 CHANGES
    'The strAppDir and other code changes were added to allow the WorkoutWizard to
    'be installed to a folder other than the root folder of the Pocket PC.
    Dim strAppDir As String = System.IO.Path.GetDirectoryName _
    (System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)
    '*************************28JAN2004 CHANGES

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        'Menu item click event handler
        'start the animation for the current view
        If (viewcounter = 0) Then
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub
    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        'Menu item click event handler
        'Switch between the two views of this animation
        If viewcounter = 0 Then
            ' The bitmap is swapped before StartAnimation so the restart runs on the new strip.
            ' Switching views therefore also resumes a paused animation.
            animCtl.Bitmap = New Bitmap(strAppDir & "/lying_dumbbell_curls_on2_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/lying_dumbbell_curls_on_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' All the About panels share location (8,144), so BringToFront decides which single page
        ' is visible.
        Panel_purpose_p1.BringToFront()
    End Sub
    Private Sub menuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem7a.Click
        equipmnent_variations.BringToFront()
    End Sub
    Private Sub menuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
        start_position_p1.BringToFront()
    End Sub
    Private Sub menuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
        performance_p1.BringToFront()
    End Sub
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim TempCount As Integer
        TempCount = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        'hides this form
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New System.Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form always opens on the first view, which matches viewcounter = 0.
        animCtl.Location = New System.Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' The arrow on performance page 1 leads to page 2, and the one on page 2 leads back.
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' Start position pages use the same two-way paging as the performance pages.
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        start_position_p1.BringToFront()
    End Sub

End Class
