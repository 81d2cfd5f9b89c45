''' <summary>
''' Plays an exercise animation in an AnimateCtl that the form owns, and lets the user move between
''' two views of it and a set of stacked panels. The constructor loads the first GIF from the
''' executable's folder and adds the control, and Load then starts it in view 0. viewcounter records
''' the current view: menuItem5 toggles it and swaps the bitmap, location and first StartAnimation
''' argument together, while menuItem1 restarts whichever view is current. The other menu and
''' picture-box handlers only change which panel is on top, and PictureBox1 hides the form.
''' </summary>
Public Class Seated_Cable_Rows

    Private animCtl As AnimateCtl


    Private delay2 As Integer = 300
    Private fw1 As Integer = 125
    Private fw2 As Integer = 235
    Private viewcounter As Integer = 0

    Private formDisplayCounter As Integer = 0


    ''' <summary>
    ''' Built from the first module's full path, so the GIF files are found next to the executable
    ''' whatever the current working directory is.
    ''' </summary>
    Private strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        animCtl = New AnimateCtl
        ' This must load before Load calls StartAnimation, and a missing file throws here in the
        ' constructor.
        animCtl.Bitmap = New Bitmap(strAppDir & "/seated_cablerows_on_new_sb.gif")
        Me.Controls.Add(animCtl)
    End Sub

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click

        ' View 0 pairs x=58 with fw1 and any other value pairs x=5 with fw2. These pairs must
        ' match menuItem5_Click and Form_demo_Load, or a restart would play the current bitmap
        ' with the other view's settings.
        If viewcounter = 0 Then
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else

            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If


    End Sub

    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click


        ' From 0 this loads the second GIF and sets the counter to 1, and any other value goes
        ' back to the first GIF and 0. So after each toggle the counter holds only 0 or 1.
        If viewcounter = 0 Then

            animCtl.Bitmap = New Bitmap(strAppDir & "/seated_cablerows_on2_new_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter += 1

        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/seated_cablerows_on_new_sb.gif")
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' Panels are switched only by z-order, and the panel brought to the front covers the
        ' others.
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

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i As Integer

        i = 1

    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        ' Hide keeps the instance and its viewcounter. Load fires only on the first show, so
        ' showing the form again does not rerun Form_demo_Load.
        Me.Hide()

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(58, 15)
        animCtl.StartAnimation(fw1, 300, 30)

    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Uses the view-0 settings to match the constructor's first bitmap and viewcounter's
        ' initial 0.
        animCtl.Location = New Point(58, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    ''' <summary>
    ''' PictureBox5 and PictureBox6 switch between performance_p2 and performance_p1, and
    ''' PictureBox3 and PictureBox7 do the same for the start_position panels.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Me.performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Me.start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Me.start_position_p1.BringToFront()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Me.performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Me.performance_p3.BringToFront()
    End Sub

End Class
