''' <summary>
''' A form that plays an animation from a GIF stored beside the executable and switches between
''' information panels in response to menu items and picture clicks. The constructor creates the
''' AnimateCtl, gives it the first GIF and adds it to the form's controls. The Load handler then
''' places it and starts it. The menuItem5a handler swaps between two GIFs, and viewcounter records
''' which one is loaded so that menuItem1a restarts with the matching fw1 or fw2 value.
''' </summary>
Public Class Wide_Grip_Chins
    Inherits System.Windows.Forms.Form
    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300
    Dim fw1 As Integer = 235
    Dim fw2 As Integer = 235
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' This is the folder of the executing assembly's first module, and the GIF names are appended
    ''' to it. Field initializers run before the constructor body, so it is already set when the
    ''' bitmap is loaded.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName( _
               System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        animCtl = New AnimateCtl()
        ' The Bitmap constructor throws if the file cannot be opened, so a missing GIF makes the
        ' form fail to construct.
        animCtl.Bitmap = New Bitmap(strAppDir & "/wide_grip_chins_on_sb.gif")

        Me.Controls.Add(animCtl)
    End Sub

    Private Sub menuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        animCtl.StopAnimation()
    End Sub
    Private Sub menuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        animCtl.slowAnimation()
    End Sub
    Private Sub menuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' A viewcounter of 0 means the first GIF is loaded and pairs with fw1, while 1 means the
        ' second GIF and fw2.
        If viewcounter = 0 Then
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
        Else
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
        End If

    End Sub
    Public Sub menuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' Each click loads the other GIF and flips viewcounter, 0 to 1 or back to 0, so
        ' consecutive clicks alternate the two animations.
        If viewcounter = 0 Then
            animCtl.Bitmap = New Bitmap(strAppDir & "/wide_grip_chins_on2_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw2, 300, 30)
            viewcounter = viewcounter + 1
        Else
            animCtl.Bitmap = New Bitmap(strAppDir & "/wide_grip_chins_on_sb.gif")
            animCtl.Location = New Point(5, 15)
            animCtl.StartAnimation(fw1, 300, 30)
            viewcounter = 0
        End If
    End Sub

    Private Sub menuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles menuItem10a.Click
        Panel_purpose_p1.BringToFront()
    End Sub
    Private Sub menuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles menuItem7a.Click
        equipmnent_variations.BringToFront()
    End Sub
    Private Sub menuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles menuItem8a.Click
        start_position_p1.BringToFront()
    End Sub
    Private Sub menuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles menuItem9a.Click
        performance_p1.BringToFront()
    End Sub
    Private Sub MenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ghg As Integer = 1
    End Sub
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles PictureBox1.Click
        ' Hide only makes the form invisible, so the instance keeps its animation and viewcounter
        ' if it is shown again.
        Hide()
    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub
    Private Sub Form_demo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles MyBase.Load
        animCtl.Location = New Point(5, 15)
        animCtl.StartAnimation(fw1, 300, 30)
    End Sub
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) _
 Handles PictureBox5.Click
        ' PictureBox5 moves to the second performance panel, and PictureBox6 returns to the first.
        performance_p2.BringToFront()
    End Sub
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) _
Handles PictureBox6.Click
        performance_p1.BringToFront()
    End Sub

End Class
