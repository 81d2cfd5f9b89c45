Public Class Seated_Dumbbell_Curls

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Create instance of AnimateCtl.  place in form
        ' Set AnimateCtlBitmap Property and add the control to 
        ' the form's Controls Collection.
        Me.animCtl = New AnimateCtl
        Me.animCtl.Bitmap = New Bitmap(strAppDir & "/dumbell_curls_on_sb.gif")
        Me.Controls.Add(animCtl)

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim animCtl As AnimateCtl
    Dim delay2 As Integer = 300   ' milliseconds
    ''' <summary>
    ''' The front width goes with x = 58 and the side width with x = 5. For example, 5 + 235 = 240,
    ''' and 58 ≈ (240 - 125) / 2 centres the front frames in the same span.
    ''' </summary>
    Dim fw1 As Integer = 125  'fw= frame width
    Dim fw2 As Integer = 235  'fw= frame width
    ''' <summary>
    ''' 0 means front view and any other value means side view. menuItem5 toggles it between 0 and
    ''' 1.
    ''' </summary>
    Dim viewcounter As Integer = 0
    Dim formDisplayCounter As Integer = 0
    ''' <summary>
    ''' Field initializers run right after MyBase.New, so this path is already set when the
    ''' constructor loads the first gif. Windows CE has no current directory, so files are found
    ''' next to the executable.
    ''' </summary>
    Dim strAppDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

    Private Sub menuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem3a.Click
        ' have the animCtl stop at the current frame. It does not
        ' continoue to loop
        animCtl.StopAnimation()
    End Sub 'menuItem3_Click

    Private Sub menuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem4a.Click
        ' This method slows the animation defined in this form
        animCtl.slowAnimation()
    End Sub

#Region "code that adjusts for different controls on the form"

    ''' <summary>
    ''' Play does not reload the bitmap. It relies on the constructor or menuItem5 having loaded the
    ''' gif that matches viewcounter.
    ''' </summary>
    Private Sub menuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem1a.Click
        ' This method defines some parameters passed to AnimateCtl's 
        ' StartAnimation method

        ' adjusts the location of the image depending on which gif is playing
        If viewcounter = 0 Then 'front view
            Me.animCtl.Location = New Point(58, 15)
            Me.animCtl.StartAnimation(fw1, 300, 30)
        Else 'side view
            Me.animCtl.Location = New Point(5, 15)
            Me.animCtl.StartAnimation(fw2, 300, 30)
        End If

    End Sub  'menuItem1_Click

    ''' <summary>
    ''' Switching view also restarts the animation, even if it was paused.
    ''' </summary>
    Public Sub menuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem5a.Click
        ' each time the method is called, it resets the gif to show either the side view or the front view 

        If viewcounter = 0 Then ' side view 
            ' loads a new gif
            Me.animCtl.Bitmap = New Bitmap(strAppDir & "/dumbell_curls_on2_sb.gif")
            Me.animCtl.Location = New Point(5, 15)
            Me.animCtl.StartAnimation(fw2, 300, 30)
            ' increases the viewcounter to indicate that the current view is the side view 
            viewcounter = viewcounter + 1
        Else  ' front view
            Me.animCtl.Bitmap = New Bitmap(strAppDir & "/dumbell_curls_on_sb.gif")
            Me.animCtl.Location = New Point(58, 15)
            Me.animCtl.StartAnimation(fw1, 300, 30)
            ' sets the viewcounter to zero to indicate that the current view is the front view
            viewcounter = 0
        End If
    End Sub 'menuItem5_Click

    ' shows the about exercise, purpose panel
    Private Sub menuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem10a.Click
        ' All info panels share location (8, 144) and size 232 x 144, so bringing one to the front
        ' is what shows it. None is ever hidden.
        Me.Panel_purpose_p1.BringToFront()
    End Sub 'menuItem10_Click

    ' shows the about exercise, equipment variations panel
    Private Sub menuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem7a.Click
        Me.equipmnent_variations.BringToFront()
    End Sub 'menuItem7_Click

    ' shows the about exercise, start postion panel
    Private Sub menuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem8a.Click
        Me.start_position_p1.BringToFront()
    End Sub 'menuItem8_Click

    ' shows the about exercise, performance panel
    Private Sub menuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuItem9a.Click
        Me.performance_p1.BringToFront()
    End Sub 'menuItem9_Click

    'used to create screen shot for 2 pagers
    Private Sub MenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim temp As Integer
        temp = 1
    End Sub 'MenuItem11_Click
#End Region

    ''' <summary>
    ''' Hide keeps this instance, so showing it again does not rerun the constructor.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        'this closes the form
        Me.Hide()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)
        ' this button allows for the gif image to length back into view if it was hidden 
        ' starts the play of the gif 
        Me.animCtl.Location = New Point(58, 15)
        Me.animCtl.StartAnimation(fw1, 300, 30)
    End Sub

    ''' <summary>
    ''' This starts in front view, matching viewcounter's initial 0 and the gif loaded in the
    ''' constructor.
    ''' </summary>
    Private Sub Form_demo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' starts the animation when to loadding is rendered
        Me.animCtl.Location = New Point(58, 15)
        Me.animCtl.StartAnimation(fw1, 300, 30)
    End Sub

#Region "code that adjusts for movement of the next and previous arrows "

    ' next and previous arrows allow for sliding between the various about exercise panels

    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ' Each two-page section flips by bringing its other page forward.
        Me.performance_p2.BringToFront()
    End Sub

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.performance_p1.BringToFront()
    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Me.start_position_p2.BringToFront()
    End Sub
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Me.start_position_p1.BringToFront()
    End Sub
#End Region

End Class
