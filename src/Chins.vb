' Shows an animated exercise demonstration on a form whose pages are panels that can be raised
' over one another. The constructor creates one AnimateCtl loaded with the first image from the
' program's directory, and the Load handler starts it. Menu items stop, slow, restart or switch
' the animation; viewcounter records which of two images is loaded, so a restart uses the value
' paired with that image. Other menu items and picture boxes raise a page panel, or hide the form.
Option Strict On
Option Explicit On 

Public Class Chins

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


        ' Insert code required on object creation below this point.
        animCtl = New AnimateCtl()
        ' strAppDir is already set here because instance field initializers run right after
        ' MyBase.New, before the rest of the constructor.
        animCtl.Bitmap = New Bitmap(strAppDir + "/chins_on_sb.gif")
        Me.Controls.Add(animCtl)


    End Sub


    ''' <summary>
    ''' Every handler below uses this one control, so it must be created in the constructor before
    ''' any menu or Load event fires.
    ''' </summary>
    Dim animCtl As AnimateCtl
    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        'stop the animation
        animCtl.StopAnimation()

    End Sub
    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click

        animCtl.slowAnimation()

    End Sub
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 125
    Dim fw2 As Integer = 125
    ''' <summary>
    ''' 0 means chins_on_sb.gif is loaded and 1 means chins_on2_sb.gif is loaded; only
    ''' menuItem5_Click changes it.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click


        'check viewcounter to see has exercise changed views? 
        If viewcounter = 0 Then
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw1, delay2, 30)
        Else
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, delay2, 30)
        End If

    End Sub

    Dim formDisplayCounter As Integer = 0

    ''' <summary>
    ''' Images are read from the folder holding the running assembly's first module, not from the
    ''' current working directory.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName( _
                                System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)
    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click

        ' Toggles the image: at 0 it loads the second image with fw2 and sets 1; at 1 it reloads
        ' the first image with fw1 and resets to 0.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir + "/chins_on2_sb.gif")
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw2, delay2, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir + "/chins_on_sb.gif")
            animCtl.Location = New Point(58, 15)
            animCtl.StartAnimation(fw1, delay2, 30)
            viewcounter = 0
        End If

    End Sub

    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' The page panels overlap, so the one brought to the front is the one shown.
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
        Dim testing As Integer = 1

    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        ' Hide keeps the form instance, so viewcounter and the animation control persist if it is
        ' shown again.
        Me.Hide()

    End Sub
    
    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)

        animCtl.Location = New Point(58, 15)
        animCtl.StartAnimation(fw1, delay2, 30)

    End Sub

    Private Sub Form_demo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        animCtl.Location = New Point(58, 15)

        ' Starts with fw1 because viewcounter begins at 0, matching the first image set in the
        ' constructor.
        animCtl.StartAnimation(fw1, delay2, 30)

    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' PictureBox5 and PictureBox6 switch between the two performance pages; PictureBox3 and
        ' PictureBox7 do the same for the start position pages.
        Me.performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Me.start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Me.start_position_p1.BringToFront()
    End Sub

End Class
