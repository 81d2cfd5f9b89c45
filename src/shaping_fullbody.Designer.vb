Partial Class shaping_fullbody
    Inherits System.Windows.Forms.Form

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel_shaping As System.Windows.Forms.Panel
    Friend WithEvents PictureBox29 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox30 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox31 As System.Windows.Forms.PictureBox
    Friend WithEvents Button78 As System.Windows.Forms.Button
    Friend WithEvents Button79 As System.Windows.Forms.Button
    Friend WithEvents Button80 As System.Windows.Forms.Button
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(shaping_fullbody))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.Panel_shaping = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox29 = New System.Windows.Forms.PictureBox
        Me.PictureBox30 = New System.Windows.Forms.PictureBox
        Me.PictureBox31 = New System.Windows.Forms.PictureBox
        Me.Button78 = New System.Windows.Forms.Button
        Me.Button79 = New System.Windows.Forms.Button
        Me.Button80 = New System.Windows.Forms.Button
        Me.Label52 = New System.Windows.Forms.Label
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MenuItem1.Text = "Home"
        Me.Panel_shaping.Controls.Add(Me.Label3)
        Me.Panel_shaping.Controls.Add(Me.Label1)
        Me.Panel_shaping.Controls.Add(Me.PictureBox29)
        Me.Panel_shaping.Controls.Add(Me.PictureBox30)
        Me.Panel_shaping.Controls.Add(Me.PictureBox31)
        Me.Panel_shaping.Controls.Add(Me.Button78)
        Me.Panel_shaping.Controls.Add(Me.Button79)
        Me.Panel_shaping.Controls.Add(Me.Button80)
        Me.Panel_shaping.Controls.Add(Me.Label52)
        Me.Panel_shaping.Location = New System.Drawing.Point(0, 16)
        Me.Panel_shaping.Size = New System.Drawing.Size(232, 256)
        Me.Label3.Location = New System.Drawing.Point(11, 80)
        Me.Label3.Size = New System.Drawing.Size(213, 42)
        Me.Label3.Text = "Please select the number of days (per week) you will be weight training."
        Me.Label1.Location = New System.Drawing.Point(11, 24)
        Me.Label1.Size = New System.Drawing.Size(213, 56)
        Me.Label1.Text = "We offer different split routines depending on how often you wish to workout. "
        Me.PictureBox29.Image = CType(resources.GetObject("PictureBox29.Image"), System.Drawing.Image)
        Me.PictureBox29.Location = New System.Drawing.Point(171, 125)
        Me.PictureBox29.Size = New System.Drawing.Size(40, 24)
        Me.PictureBox29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox30.Image = CType(resources.GetObject("PictureBox30.Image"), System.Drawing.Image)
        Me.PictureBox30.Location = New System.Drawing.Point(96, 125)
        Me.PictureBox30.Size = New System.Drawing.Size(40, 24)
        Me.PictureBox30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox31.Image = CType(resources.GetObject("PictureBox31.Image"), System.Drawing.Image)
        Me.PictureBox31.Location = New System.Drawing.Point(20, 125)
        Me.PictureBox31.Size = New System.Drawing.Size(40, 24)
        Me.PictureBox31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Button78.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button78.Location = New System.Drawing.Point(155, 154)
        Me.Button78.Size = New System.Drawing.Size(72, 30)
        Me.Button78.Text = "5 Days"
        Me.Button79.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button79.Location = New System.Drawing.Point(80, 154)
        Me.Button79.Size = New System.Drawing.Size(72, 30)
        Me.Button79.Text = "4 Days"
        Me.Button80.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button80.Location = New System.Drawing.Point(4, 154)
        Me.Button80.Size = New System.Drawing.Size(72, 30)
        Me.Button80.Text = "3 Days"
        Me.Label52.ForeColor = System.Drawing.Color.Blue
        Me.Label52.Location = New System.Drawing.Point(11, 0)
        Me.Label52.Size = New System.Drawing.Size(168, 20)
        Me.Label52.Text = "Shaping and Toning Routines"
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(354, 436)
        Me.Controls.Add(Me.Panel_shaping)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub

End Class
