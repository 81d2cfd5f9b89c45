Partial Class lower_body

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lowerbody_panel As System.Windows.Forms.Panel
    Friend WithEvents PictureBox41 As System.Windows.Forms.PictureBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Button111 As System.Windows.Forms.Button
    Friend WithEvents Button112 As System.Windows.Forms.Button
    Friend WithEvents Button116 As System.Windows.Forms.Button
    Friend WithEvents Button119 As System.Windows.Forms.Button
    Friend WithEvents Button120 As System.Windows.Forms.Button
    Friend WithEvents Button124 As System.Windows.Forms.Button
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents lowerbodyB_panel As System.Windows.Forms.Panel
    Friend WithEvents PictureBox42 As System.Windows.Forms.PictureBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Button123 As System.Windows.Forms.Button
    Friend WithEvents Button131 As System.Windows.Forms.Button
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents routineOverviewBtn As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(lower_body))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.lowerbody_panel = New System.Windows.Forms.Panel
        Me.routineOverviewBtn = New System.Windows.Forms.Button
        Me.PictureBox41 = New System.Windows.Forms.PictureBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button111 = New System.Windows.Forms.Button
        Me.Button112 = New System.Windows.Forms.Button
        Me.Button116 = New System.Windows.Forms.Button
        Me.Button119 = New System.Windows.Forms.Button
        Me.Button120 = New System.Windows.Forms.Button
        Me.Button124 = New System.Windows.Forms.Button
        Me.lowerbodyB_panel = New System.Windows.Forms.Panel
        Me.PictureBox42 = New System.Windows.Forms.PictureBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button123 = New System.Windows.Forms.Button
        Me.Button131 = New System.Windows.Forms.Button
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Home"
        '
        'lowerbody_panel
        '
        Me.lowerbody_panel.Controls.Add(Me.routineOverviewBtn)
        Me.lowerbody_panel.Controls.Add(Me.PictureBox41)
        Me.lowerbody_panel.Controls.Add(Me.Label73)
        Me.lowerbody_panel.Controls.Add(Me.Label71)
        Me.lowerbody_panel.Controls.Add(Me.Label70)
        Me.lowerbody_panel.Controls.Add(Me.Panel10)
        Me.lowerbody_panel.Location = New System.Drawing.Point(0, 16)
        Me.lowerbody_panel.Size = New System.Drawing.Size(232, 256)
        '
        'routineOverviewBtn
        '
        Me.routineOverviewBtn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.routineOverviewBtn.Location = New System.Drawing.Point(8, 88)
        Me.routineOverviewBtn.Size = New System.Drawing.Size(182, 22)
        Me.routineOverviewBtn.Text = "Routine Overview "
        '
        'PictureBox41
        '
        Me.PictureBox41.Image = CType(resources.GetObject("PictureBox41.Image"), System.Drawing.Image)
        Me.PictureBox41.Location = New System.Drawing.Point(142, 31)
        Me.PictureBox41.Size = New System.Drawing.Size(48, 16)
        '
        'Label73
        '
        Me.Label73.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label73.Location = New System.Drawing.Point(8, 32)
        Me.Label73.Size = New System.Drawing.Size(80, 16)
        Me.Label73.Text = "(page 1 of 2)"
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label71.Location = New System.Drawing.Point(8, 52)
        Me.Label71.Size = New System.Drawing.Size(202, 32)
        Me.Label71.Text = "Tap any muscle group to see the exercises for that muscle group."
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label70.ForeColor = System.Drawing.Color.Blue
        Me.Label70.Location = New System.Drawing.Point(8, 0)
        Me.Label70.Size = New System.Drawing.Size(189, 33)
        Me.Label70.Text = "Shaping and Toning Routines (Lower Body)"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel10.Controls.Add(Me.Label3)
        Me.Panel10.Controls.Add(Me.Label2)
        Me.Panel10.Controls.Add(Me.Label1)
        Me.Panel10.Controls.Add(Me.Button111)
        Me.Panel10.Controls.Add(Me.Button112)
        Me.Panel10.Controls.Add(Me.Button116)
        Me.Panel10.Controls.Add(Me.Button119)
        Me.Panel10.Controls.Add(Me.Button120)
        Me.Panel10.Controls.Add(Me.Button124)
        Me.Panel10.Location = New System.Drawing.Point(3, 120)
        Me.Panel10.Size = New System.Drawing.Size(229, 130)
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(155, 5)
        Me.Label3.Size = New System.Drawing.Size(62, 20)
        Me.Label3.Text = "Day 3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(82, 5)
        Me.Label2.Size = New System.Drawing.Size(62, 20)
        Me.Label2.Text = "Day 2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(6, 5)
        Me.Label1.Size = New System.Drawing.Size(62, 20)
        Me.Label1.Text = "Day 1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button111
        '
        Me.Button111.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button111.Location = New System.Drawing.Point(77, 61)
        Me.Button111.Size = New System.Drawing.Size(69, 30)
        Me.Button111.Text = "REST"
        '
        'Button112
        '
        Me.Button112.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button112.Location = New System.Drawing.Point(3, 61)
        Me.Button112.Size = New System.Drawing.Size(72, 30)
        Me.Button112.Text = "Thighs"
        '
        'Button116
        '
        Me.Button116.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button116.Location = New System.Drawing.Point(148, 61)
        Me.Button116.Size = New System.Drawing.Size(78, 30)
        Me.Button116.Text = "Calves"
        '
        'Button119
        '
        Me.Button119.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button119.Location = New System.Drawing.Point(148, 29)
        Me.Button119.Size = New System.Drawing.Size(78, 30)
        Me.Button119.Text = "Hamstrings"
        '
        'Button120
        '
        Me.Button120.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button120.Location = New System.Drawing.Point(77, 29)
        Me.Button120.Size = New System.Drawing.Size(69, 30)
        Me.Button120.Text = "REST"
        '
        'Button124
        '
        Me.Button124.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button124.Location = New System.Drawing.Point(3, 29)
        Me.Button124.Size = New System.Drawing.Size(72, 30)
        Me.Button124.Text = "Quads"
        '
        'lowerbodyB_panel
        '
        Me.lowerbodyB_panel.Controls.Add(Me.PictureBox42)
        Me.lowerbodyB_panel.Controls.Add(Me.Label74)
        Me.lowerbodyB_panel.Controls.Add(Me.Panel11)
        Me.lowerbodyB_panel.Controls.Add(Me.Label76)
        Me.lowerbodyB_panel.Controls.Add(Me.Label77)
        Me.lowerbodyB_panel.Location = New System.Drawing.Point(0, 16)
        Me.lowerbodyB_panel.Size = New System.Drawing.Size(232, 256)
        '
        'PictureBox42
        '
        Me.PictureBox42.Image = CType(resources.GetObject("PictureBox42.Image"), System.Drawing.Image)
        Me.PictureBox42.Location = New System.Drawing.Point(142, 31)
        Me.PictureBox42.Size = New System.Drawing.Size(48, 16)
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label74.Location = New System.Drawing.Point(8, 32)
        Me.Label74.Size = New System.Drawing.Size(80, 16)
        Me.Label74.Text = "(page 2 of 2)"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel11.Controls.Add(Me.Label4)
        Me.Panel11.Controls.Add(Me.Button123)
        Me.Panel11.Controls.Add(Me.Button131)
        Me.Panel11.Location = New System.Drawing.Point(3, 120)
        Me.Panel11.Size = New System.Drawing.Size(85, 130)
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(6, 5)
        Me.Label4.Size = New System.Drawing.Size(62, 20)
        Me.Label4.Text = "Day 4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button123
        '
        Me.Button123.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button123.Location = New System.Drawing.Point(3, 61)
        Me.Button123.Size = New System.Drawing.Size(72, 30)
        Me.Button123.Text = "REST"
        '
        'Button131
        '
        Me.Button131.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button131.Location = New System.Drawing.Point(3, 29)
        Me.Button131.Size = New System.Drawing.Size(72, 30)
        Me.Button131.Text = "REST"
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label76.Location = New System.Drawing.Point(8, 52)
        Me.Label76.Size = New System.Drawing.Size(202, 32)
        Me.Label76.Text = "Tap any muscle group to see the exercises for that muscle group."
        '
        'Label77
        '
        Me.Label77.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label77.ForeColor = System.Drawing.Color.Blue
        Me.Label77.Location = New System.Drawing.Point(8, 0)
        Me.Label77.Size = New System.Drawing.Size(189, 32)
        Me.Label77.Text = "Shaping and Toning Routines (Lower Body)"
        '
        'lower_body
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(234, 610)
        Me.Controls.Add(Me.lowerbody_panel)
        Me.Controls.Add(Me.lowerbodyB_panel)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub

End Class
