' Plays an exercise demonstration on an AnimateCtl and lets menu items and picture boxes switch
' between explanatory panels. The constructor loads the first GIF from the application directory,
' and Load starts the animation at a fixed spot. viewcounter links menuItem5 to menuItem1, so
' switching to the second GIF also changes what a later restart passes to StartAnimation. Other
' handlers stop or slow the animation, bring a panel to the front, or hide the form.
Imports System.IO
Imports System.Reflection

Public Class Bent_Over_Barbell_Rows

    Private animCtl As AnimateCtl
    Private delay2 As Integer = 300
    ''' <summary>
    ''' fw1 and fw2 are passed as the first StartAnimation argument, fw1 with the first GIF and fw2
    ''' with the second.
    ''' </summary>
    Private fw1 As Int32 = 235
    Private fw2 As Int32 = 235

    ''' <summary>
    ''' Only ever 0 or 1: 0 means the first GIF is loaded, and 1 means menuItem5 has switched to the
    ''' second.
    ''' </summary>
    Private viewcounter As Integer = 0

    Private formDisplayCounter As Integer = 0

    ''' <summary>
    ''' A field initializer, so it is set before the constructor body builds GIF paths from it; the
    ''' GIFs must sit beside the executable.
    ''' </summary>
    Dim strAppDir As String = Path.GetDirectoryName([Assembly].GetExecutingAssembly().GetModules()(0).FullyQualifiedName) 'application directory

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


        ' Loading the Bitmap fails if the GIF file is absent, so the form cannot be constructed
        ' without it.
        animCtl = New AnimateCtl
        animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/barbell_rowsB_on_sb.gif")



        Me.Controls.Add(animCtl)

    End Sub


    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click

        animCtl.StopAnimation()

    End Sub

    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click

        animCtl.slowAnimation()
    End Sub

    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click


        ' With the second GIF loaded (viewcounter 1), the restart uses fw2, so it stays paired
        ' with the bitmap now shown.
        If (viewcounter = 0) Then
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If
    End Sub


    Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Example: the first click loads the second GIF, starts it with fw2 and sets viewcounter
        ' to 1; the next click reloads the first GIF with fw1 and resets it to 0.
        If (viewcounter = 0) Then
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/barbell_rowsB_on2_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter += 1
        Else
            animCtl.Bitmap = New System.Drawing.Bitmap(strAppDir & "/barbell_rowsB_on_sb.gif")
            animCtl.Location = New System.Drawing.Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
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
        Dim i As Integer = 1
    End Sub

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Hides rather than closes, so the instance and its animation state survive until shown
        ' again.
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        animCtl.Location = New System.Drawing.Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        animCtl.Location = New System.Drawing.Point(5, 15)
        ' Starts with fw1 because viewcounter begins at 0 and the first GIF is loaded.
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' PictureBox5 and PictureBox6 page between the two performance panels, and PictureBox3 and
        ' PictureBox7 do the same for the start position panels.
        performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        start_position_p2.BringToFront()
    End Sub

    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        start_position_p1.BringToFront()
    End Sub

End Class
