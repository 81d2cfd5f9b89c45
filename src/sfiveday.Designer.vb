Partial Public Class sfiveday
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)

    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents panel_fiveday_shaping As System.Windows.Forms.Panel
    Friend WithEvents PictureBox36 As System.Windows.Forms.PictureBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Button93 As System.Windows.Forms.Button
    Friend WithEvents Button95 As System.Windows.Forms.Button
    Friend WithEvents Button96 As System.Windows.Forms.Button
    Friend WithEvents Button97 As System.Windows.Forms.Button
    Friend WithEvents Button98 As System.Windows.Forms.Button
    Friend WithEvents Button100 As System.Windows.Forms.Button
    Friend WithEvents Button106 As System.Windows.Forms.Button
    Friend WithEvents Button107 As System.Windows.Forms.Button
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents panel_fiveday_shapingB As System.Windows.Forms.Panel
    Friend WithEvents PictureBox39 As System.Windows.Forms.PictureBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Button99 As System.Windows.Forms.Button
    Friend WithEvents Button109 As System.Windows.Forms.Button
    Friend WithEvents Button110 As System.Windows.Forms.Button
    Friend WithEvents Button113 As System.Windows.Forms.Button
    Friend WithEvents Button117 As System.Windows.Forms.Button
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents routineOverviewBtn As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(sfiveday))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.panel_fiveday_shaping = New System.Windows.Forms.Panel
        Me.routineOverviewBtn = New System.Windows.Forms.Button
        Me.PictureBox36 = New System.Windows.Forms.PictureBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button93 = New System.Windows.Forms.Button
        Me.Button95 = New System.Windows.Forms.Button
        Me.Button96 = New System.Windows.Forms.Button
        Me.Button97 = New System.Windows.Forms.Button
        Me.Button98 = New System.Windows.Forms.Button
        Me.Button100 = New System.Windows.Forms.Button
        Me.Button106 = New System.Windows.Forms.Button
        Me.Button107 = New System.Windows.Forms.Button
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.panel_fiveday_shapingB = New System.Windows.Forms.Panel
        Me.PictureBox39 = New System.Windows.Forms.PictureBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button99 = New System.Windows.Forms.Button
        Me.Button109 = New System.Windows.Forms.Button
        Me.Button110 = New System.Windows.Forms.Button
        Me.Button113 = New System.Windows.Forms.Button
        Me.Button117 = New System.Windows.Forms.Button
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Home"
        '
        'panel_fiveday_shaping
        '
        Me.panel_fiveday_shaping.Controls.Add(Me.routineOverviewBtn)
        Me.panel_fiveday_shaping.Controls.Add(Me.PictureBox36)
        Me.panel_fiveday_shaping.Controls.Add(Me.Label62)
        Me.panel_fiveday_shaping.Controls.Add(Me.Panel8)
        Me.panel_fiveday_shaping.Controls.Add(Me.Label64)
        Me.panel_fiveday_shaping.Controls.Add(Me.Label65)
        Me.panel_fiveday_shaping.Location = New System.Drawing.Point(0, 16)
        Me.panel_fiveday_shaping.Size = New System.Drawing.Size(232, 256)
        '
        'routineOverviewBtn
        '
        Me.routineOverviewBtn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.routineOverviewBtn.Location = New System.Drawing.Point(8, 84)
        Me.routineOverviewBtn.Size = New System.Drawing.Size(182, 22)
        Me.routineOverviewBtn.Text = "Routine Overview "
        '
        'PictureBox36
        '
        Me.PictureBox36.Image = CType(resources.GetObject("PictureBox36.Image"), System.Drawing.Image)
        Me.PictureBox36.Location = New System.Drawing.Point(142, 31)
        Me.PictureBox36.Size = New System.Drawing.Size(48, 16)
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label62.Location = New System.Drawing.Point(8, 32)
        Me.Label62.Size = New System.Drawing.Size(80, 16)
        Me.Label62.Text = "(page 1 of 2)"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel8.Controls.Add(Me.Label3)
        Me.Panel8.Controls.Add(Me.Label2)
        Me.Panel8.Controls.Add(Me.Label1)
        Me.Panel8.Controls.Add(Me.Button93)
        Me.Panel8.Controls.Add(Me.Button95)
        Me.Panel8.Controls.Add(Me.Button96)
        Me.Panel8.Controls.Add(Me.Button97)
        Me.Panel8.Controls.Add(Me.Button98)
        Me.Panel8.Controls.Add(Me.Button100)
        Me.Panel8.Controls.Add(Me.Button106)
        Me.Panel8.Controls.Add(Me.Button107)
        Me.Panel8.Location = New System.Drawing.Point(3, 112)
        Me.Panel8.Size = New System.Drawing.Size(229, 136)
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(155, 5)
        Me.Label3.Size = New System.Drawing.Size(62, 20)
        Me.Label3.Text = "Day 3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(82, 5)
        Me.Label2.Size = New System.Drawing.Size(62, 20)
        Me.Label2.Text = "Day 2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(6, 5)
        Me.Label1.Size = New System.Drawing.Size(62, 20)
        Me.Label1.Text = "Day 1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button93
        '
        Me.Button93.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button93.Location = New System.Drawing.Point(77, 61)
        Me.Button93.Size = New System.Drawing.Size(72, 30)
        Me.Button93.Text = "Calves"
        '
        'Button95
        '
        Me.Button95.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button95.Location = New System.Drawing.Point(3, 61)
        Me.Button95.Size = New System.Drawing.Size(72, 30)
        Me.Button95.Text = "Thighs"
        '
        'Button96
        '
        Me.Button96.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button96.Location = New System.Drawing.Point(152, 93)
        Me.Button96.Size = New System.Drawing.Size(72, 30)
        Me.Button96.Text = "Abs"
        '
        'Button97
        '
        Me.Button97.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button97.Location = New System.Drawing.Point(152, 61)
        Me.Button97.Size = New System.Drawing.Size(72, 30)
        Me.Button97.Text = "Shoulders"
        '
        'Button98
        '
        Me.Button98.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button98.Location = New System.Drawing.Point(152, 29)
        Me.Button98.Size = New System.Drawing.Size(72, 30)
        Me.Button98.Text = "Back"
        '
        'Button100
        '
        Me.Button100.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button100.Location = New System.Drawing.Point(77, 29)
        Me.Button100.Size = New System.Drawing.Size(72, 30)
        Me.Button100.Text = "Chest"
        '
        'Button106
        '
        Me.Button106.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button106.Location = New System.Drawing.Point(3, 93)
        Me.Button106.Size = New System.Drawing.Size(72, 30)
        Me.Button106.Text = "Abs"
        '
        'Button107
        '
        Me.Button107.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button107.Location = New System.Drawing.Point(3, 29)
        Me.Button107.Size = New System.Drawing.Size(72, 30)
        Me.Button107.Text = "Quads"
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label64.Location = New System.Drawing.Point(8, 48)
        Me.Label64.Size = New System.Drawing.Size(202, 32)
        Me.Label64.Text = "Tap any muscle group to see the exercises for that muscle group."
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label65.ForeColor = System.Drawing.Color.Blue
        Me.Label65.Location = New System.Drawing.Point(8, 0)
        Me.Label65.Size = New System.Drawing.Size(222, 31)
        Me.Label65.Text = "Shaping and Toning - 5 Day Split Routine"
        '
        'panel_fiveday_shapingB
        '
        Me.panel_fiveday_shapingB.Controls.Add(Me.PictureBox39)
        Me.panel_fiveday_shapingB.Controls.Add(Me.Label66)
        Me.panel_fiveday_shapingB.Controls.Add(Me.Panel9)
        Me.panel_fiveday_shapingB.Controls.Add(Me.Label68)
        Me.panel_fiveday_shapingB.Controls.Add(Me.Label69)
        Me.panel_fiveday_shapingB.Location = New System.Drawing.Point(0, 16)
        Me.panel_fiveday_shapingB.Size = New System.Drawing.Size(232, 256)
        '
        'PictureBox39
        '
        Me.PictureBox39.Image = CType(resources.GetObject("PictureBox39.Image"), System.Drawing.Image)
        Me.PictureBox39.Location = New System.Drawing.Point(142, 31)
        Me.PictureBox39.Size = New System.Drawing.Size(48, 16)
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label66.Location = New System.Drawing.Point(8, 32)
        Me.Label66.Size = New System.Drawing.Size(80, 16)
        Me.Label66.Text = "(page 2 of 2)"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel9.Controls.Add(Me.Label5)
        Me.Panel9.Controls.Add(Me.Label4)
        Me.Panel9.Controls.Add(Me.Button99)
        Me.Panel9.Controls.Add(Me.Button109)
        Me.Panel9.Controls.Add(Me.Button110)
        Me.Panel9.Controls.Add(Me.Button113)
        Me.Panel9.Controls.Add(Me.Button117)
        Me.Panel9.Location = New System.Drawing.Point(3, 112)
        Me.Panel9.Size = New System.Drawing.Size(163, 136)
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(84, 5)
        Me.Label5.Size = New System.Drawing.Size(62, 20)
        Me.Label5.Text = "Day 5"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(6, 5)
        Me.Label4.Size = New System.Drawing.Size(62, 20)
        Me.Label4.Text = "Day 4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button99
        '
        Me.Button99.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button99.Location = New System.Drawing.Point(82, 61)
        Me.Button99.Size = New System.Drawing.Size(72, 30)
        Me.Button99.Text = "Triceps"
        '
        'Button109
        '
        Me.Button109.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button109.Location = New System.Drawing.Point(3, 61)
        Me.Button109.Size = New System.Drawing.Size(77, 30)
        Me.Button109.Text = "Calves"
        '
        'Button110
        '
        Me.Button110.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button110.Location = New System.Drawing.Point(82, 93)
        Me.Button110.Size = New System.Drawing.Size(72, 30)
        Me.Button110.Text = "Forearms"
        '
        'Button113
        '
        Me.Button113.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button113.Location = New System.Drawing.Point(82, 29)
        Me.Button113.Size = New System.Drawing.Size(72, 30)
        Me.Button113.Text = "Biceps"
        '
        'Button117
        '
        Me.Button117.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button117.Location = New System.Drawing.Point(3, 29)
        Me.Button117.Size = New System.Drawing.Size(77, 30)
        Me.Button117.Text = "Hamstrings"
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label68.Location = New System.Drawing.Point(8, 48)
        Me.Label68.Size = New System.Drawing.Size(202, 32)
        Me.Label68.Text = "Tap any muscle group to see the exercises for that muscle group."
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label69.ForeColor = System.Drawing.Color.Blue
        Me.Label69.Location = New System.Drawing.Point(8, 0)
        Me.Label69.Size = New System.Drawing.Size(222, 31)
        Me.Label69.Text = "Shaping and Toning - 5 Day Split Routine"
        '
        'sfiveday
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(298, 590)
        Me.Controls.Add(Me.panel_fiveday_shaping)
        Me.Controls.Add(Me.panel_fiveday_shapingB)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub

End Class
