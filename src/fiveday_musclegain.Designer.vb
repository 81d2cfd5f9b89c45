Partial Class fiveday_musclegain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)

    End Sub

    'Required by the Windows Form Designer
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents panel_fiveday_musclegain As System.Windows.Forms.Panel
    Friend WithEvents PictureBox25 As System.Windows.Forms.PictureBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button46 As System.Windows.Forms.Button
    Friend WithEvents Button47 As System.Windows.Forms.Button
    Friend WithEvents Button48 As System.Windows.Forms.Button
    Friend WithEvents Button50 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Button58 As System.Windows.Forms.Button
    Friend WithEvents Button59 As System.Windows.Forms.Button
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents panel_fiveday2_musclegain As System.Windows.Forms.Panel
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Button49 As System.Windows.Forms.Button
    Friend WithEvents Button62 As System.Windows.Forms.Button
    Friend WithEvents Button63 As System.Windows.Forms.Button
    Friend WithEvents Button66 As System.Windows.Forms.Button
    Friend WithEvents Button67 As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents routineOverviewBtn As System.Windows.Forms.Button
    Friend WithEvents cmbRoutines As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(fiveday_musclegain))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.panel_fiveday_musclegain = New System.Windows.Forms.Panel
        Me.cmbRoutines = New System.Windows.Forms.ComboBox
        Me.routineOverviewBtn = New System.Windows.Forms.Button
        Me.PictureBox25 = New System.Windows.Forms.PictureBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button46 = New System.Windows.Forms.Button
        Me.Button47 = New System.Windows.Forms.Button
        Me.Button48 = New System.Windows.Forms.Button
        Me.Button50 = New System.Windows.Forms.Button
        Me.Button51 = New System.Windows.Forms.Button
        Me.Button58 = New System.Windows.Forms.Button
        Me.Button59 = New System.Windows.Forms.Button
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.panel_fiveday2_musclegain = New System.Windows.Forms.Panel
        Me.PictureBox26 = New System.Windows.Forms.PictureBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button49 = New System.Windows.Forms.Button
        Me.Button62 = New System.Windows.Forms.Button
        Me.Button63 = New System.Windows.Forms.Button
        Me.Button66 = New System.Windows.Forms.Button
        Me.Button67 = New System.Windows.Forms.Button
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Home"
        '
        'panel_fiveday_musclegain
        '
        Me.panel_fiveday_musclegain.Controls.Add(Me.cmbRoutines)
        Me.panel_fiveday_musclegain.Controls.Add(Me.routineOverviewBtn)
        Me.panel_fiveday_musclegain.Controls.Add(Me.PictureBox25)
        Me.panel_fiveday_musclegain.Controls.Add(Me.Label44)
        Me.panel_fiveday_musclegain.Controls.Add(Me.Panel3)
        Me.panel_fiveday_musclegain.Controls.Add(Me.Label42)
        Me.panel_fiveday_musclegain.Controls.Add(Me.Label43)
        Me.panel_fiveday_musclegain.Location = New System.Drawing.Point(0, 16)
        Me.panel_fiveday_musclegain.Size = New System.Drawing.Size(232, 256)
        '
        'cmbRoutines
        '
        Me.cmbRoutines.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.cmbRoutines.Location = New System.Drawing.Point(8, 96)
        Me.cmbRoutines.Size = New System.Drawing.Size(182, 23)
        '
        'routineOverviewBtn
        '
        Me.routineOverviewBtn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.routineOverviewBtn.Location = New System.Drawing.Point(8, 68)
        Me.routineOverviewBtn.Size = New System.Drawing.Size(182, 22)
        Me.routineOverviewBtn.Text = "Routine Overview "
        '
        'PictureBox25
        '
        Me.PictureBox25.Image = CType(resources.GetObject("PictureBox25.Image"), System.Drawing.Image)
        Me.PictureBox25.Location = New System.Drawing.Point(144, 16)
        Me.PictureBox25.Size = New System.Drawing.Size(48, 16)
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label44.Location = New System.Drawing.Point(8, 16)
        Me.Label44.Size = New System.Drawing.Size(80, 16)
        Me.Label44.Text = "(page 1 of 2)"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Button46)
        Me.Panel3.Controls.Add(Me.Button47)
        Me.Panel3.Controls.Add(Me.Button48)
        Me.Panel3.Controls.Add(Me.Button50)
        Me.Panel3.Controls.Add(Me.Button51)
        Me.Panel3.Controls.Add(Me.Button58)
        Me.Panel3.Controls.Add(Me.Button59)
        Me.Panel3.Location = New System.Drawing.Point(3, 120)
        Me.Panel3.Size = New System.Drawing.Size(226, 128)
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
        'Button46
        '
        Me.Button46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button46.Location = New System.Drawing.Point(152, 93)
        Me.Button46.Size = New System.Drawing.Size(72, 30)
        Me.Button46.Text = "Abs"
        '
        'Button47
        '
        Me.Button47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button47.Location = New System.Drawing.Point(152, 61)
        Me.Button47.Size = New System.Drawing.Size(72, 30)
        Me.Button47.Text = "Shoulders"
        '
        'Button48
        '
        Me.Button48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button48.Location = New System.Drawing.Point(152, 29)
        Me.Button48.Size = New System.Drawing.Size(72, 30)
        Me.Button48.Text = "Back"
        '
        'Button50
        '
        Me.Button50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button50.Location = New System.Drawing.Point(77, 61)
        Me.Button50.Size = New System.Drawing.Size(72, 30)
        Me.Button50.Text = "Calves"
        '
        'Button51
        '
        Me.Button51.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button51.Location = New System.Drawing.Point(77, 29)
        Me.Button51.Size = New System.Drawing.Size(72, 30)
        Me.Button51.Text = "Chest"
        '
        'Button58
        '
        Me.Button58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button58.Location = New System.Drawing.Point(3, 61)
        Me.Button58.Size = New System.Drawing.Size(72, 30)
        Me.Button58.Text = "Abs"
        '
        'Button59
        '
        Me.Button59.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button59.Location = New System.Drawing.Point(3, 29)
        Me.Button59.Size = New System.Drawing.Size(72, 30)
        Me.Button59.Text = "Quads"
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label42.Location = New System.Drawing.Point(8, 37)
        Me.Label42.Size = New System.Drawing.Size(197, 32)
        Me.Label42.Text = "Tap any muscle group to see the exercises for that muscle group."
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label43.ForeColor = System.Drawing.Color.Blue
        Me.Label43.Location = New System.Drawing.Point(8, 0)
        Me.Label43.Size = New System.Drawing.Size(192, 16)
        Me.Label43.Text = "Muscle Gain - 5 Day Split Routine"
        '
        'panel_fiveday2_musclegain
        '
        Me.panel_fiveday2_musclegain.Controls.Add(Me.PictureBox26)
        Me.panel_fiveday2_musclegain.Controls.Add(Me.Label45)
        Me.panel_fiveday2_musclegain.Controls.Add(Me.Label47)
        Me.panel_fiveday2_musclegain.Controls.Add(Me.Label48)
        Me.panel_fiveday2_musclegain.Controls.Add(Me.Panel5)
        Me.panel_fiveday2_musclegain.Location = New System.Drawing.Point(0, 16)
        Me.panel_fiveday2_musclegain.Size = New System.Drawing.Size(232, 256)
        '
        'PictureBox26
        '
        Me.PictureBox26.Image = CType(resources.GetObject("PictureBox26.Image"), System.Drawing.Image)
        Me.PictureBox26.Location = New System.Drawing.Point(144, 16)
        Me.PictureBox26.Size = New System.Drawing.Size(48, 16)
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label45.Location = New System.Drawing.Point(8, 16)
        Me.Label45.Size = New System.Drawing.Size(80, 16)
        Me.Label45.Text = "(page 2 of 2)"
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label47.Location = New System.Drawing.Point(8, 37)
        Me.Label47.Size = New System.Drawing.Size(197, 32)
        Me.Label47.Text = "Tap any muscle group to see the exercises for that muscle group."
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label48.ForeColor = System.Drawing.Color.Blue
        Me.Label48.Location = New System.Drawing.Point(8, 0)
        Me.Label48.Size = New System.Drawing.Size(192, 16)
        Me.Label48.Text = "Muscle Gain - 5 Day Split Routine"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.Button49)
        Me.Panel5.Controls.Add(Me.Button62)
        Me.Panel5.Controls.Add(Me.Button63)
        Me.Panel5.Controls.Add(Me.Button66)
        Me.Panel5.Controls.Add(Me.Button67)
        Me.Panel5.Location = New System.Drawing.Point(3, 120)
        Me.Panel5.Size = New System.Drawing.Size(226, 128)
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(85, 5)
        Me.Label5.Size = New System.Drawing.Size(62, 20)
        Me.Label5.Text = "Day 5"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(6, 5)
        Me.Label4.Size = New System.Drawing.Size(62, 20)
        Me.Label4.Text = "Day 4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button49
        '
        Me.Button49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button49.Location = New System.Drawing.Point(82, 93)
        Me.Button49.Size = New System.Drawing.Size(72, 30)
        Me.Button49.Text = "Forearms"
        '
        'Button62
        '
        Me.Button62.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button62.Location = New System.Drawing.Point(82, 61)
        Me.Button62.Size = New System.Drawing.Size(72, 30)
        Me.Button62.Text = "Triceps"
        '
        'Button63
        '
        Me.Button63.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button63.Location = New System.Drawing.Point(82, 29)
        Me.Button63.Size = New System.Drawing.Size(72, 30)
        Me.Button63.Text = "Biceps"
        '
        'Button66
        '
        Me.Button66.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button66.Location = New System.Drawing.Point(3, 61)
        Me.Button66.Size = New System.Drawing.Size(77, 30)
        Me.Button66.Text = "Calves"
        '
        'Button67
        '
        Me.Button67.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button67.Location = New System.Drawing.Point(3, 29)
        Me.Button67.Size = New System.Drawing.Size(77, 30)
        Me.Button67.Text = "Hamstrings"
        '
        'fiveday_musclegain
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(258, 748)
        Me.Controls.Add(Me.panel_fiveday_musclegain)
        Me.Controls.Add(Me.panel_fiveday2_musclegain)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub

End Class
