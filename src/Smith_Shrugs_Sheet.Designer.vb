Partial Class Smith_Shrugs_Sheet
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents ScrollingPanel As System.Windows.Forms.Panel
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents WorksheetPanel As System.Windows.Forms.Panel
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4b As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7b As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents border As System.Windows.Forms.Panel
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents excLabel As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Smith_Shrugs_Sheet))
        Me.WorksheetPanel = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.excLabel = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ScrollingPanel = New System.Windows.Forms.Panel
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox7b = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox4b = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.border = New System.Windows.Forms.Panel
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        '
        'WorksheetPanel
        '
        Me.WorksheetPanel.BackColor = System.Drawing.Color.FromArgb(CType(221, Byte), CType(250, Byte), CType(255, Byte))
        Me.WorksheetPanel.Controls.Add(Me.Label5)
        Me.WorksheetPanel.Controls.Add(Me.Label4)
        Me.WorksheetPanel.Controls.Add(Me.Label2)
        Me.WorksheetPanel.Controls.Add(Me.excLabel)
        Me.WorksheetPanel.Controls.Add(Me.Label3)
        Me.WorksheetPanel.Controls.Add(Me.ScrollingPanel)
        Me.WorksheetPanel.Location = New System.Drawing.Point(2, 2)
        Me.WorksheetPanel.Size = New System.Drawing.Size(222, 112)
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(183, 8)
        Me.Label5.Size = New System.Drawing.Size(36, 16)
        Me.Label5.Text = "Reps"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(130, 8)
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.Text = "Weight"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.Text = "Exercise"
        '
        'excLabel
        '
        Me.excLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.excLabel.Location = New System.Drawing.Point(8, 32)
        Me.excLabel.Size = New System.Drawing.Size(88, 48)
        Me.excLabel.Text = "Smith Shrugs"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(102, 8)
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.Text = "Set"
        '
        'ScrollingPanel
        '
        Me.ScrollingPanel.BackColor = System.Drawing.Color.FromArgb(CType(221, Byte), CType(250, Byte), CType(255, Byte))
        Me.ScrollingPanel.Controls.Add(Me.TextBox9)
        Me.ScrollingPanel.Controls.Add(Me.TextBox8)
        Me.ScrollingPanel.Controls.Add(Me.TextBox7b)
        Me.ScrollingPanel.Controls.Add(Me.TextBox6)
        Me.ScrollingPanel.Controls.Add(Me.TextBox5)
        Me.ScrollingPanel.Controls.Add(Me.TextBox4b)
        Me.ScrollingPanel.Controls.Add(Me.TextBox3)
        Me.ScrollingPanel.Controls.Add(Me.TextBox2)
        Me.ScrollingPanel.Controls.Add(Me.TextBox1)
        Me.ScrollingPanel.Location = New System.Drawing.Point(97, 25)
        Me.ScrollingPanel.Size = New System.Drawing.Size(122, 82)
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(85, 56)
        Me.TextBox9.Size = New System.Drawing.Size(32, 22)
        Me.TextBox9.Text = ""
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(38, 56)
        Me.TextBox8.Size = New System.Drawing.Size(36, 22)
        Me.TextBox8.Text = ""
        '
        'TextBox7b
        '
        Me.TextBox7b.Location = New System.Drawing.Point(8, 56)
        Me.TextBox7b.Size = New System.Drawing.Size(20, 22)
        Me.TextBox7b.Text = ""
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(85, 32)
        Me.TextBox6.Size = New System.Drawing.Size(32, 22)
        Me.TextBox6.Text = ""
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(38, 32)
        Me.TextBox5.Size = New System.Drawing.Size(36, 22)
        Me.TextBox5.Text = ""
        '
        'TextBox4b
        '
        Me.TextBox4b.Location = New System.Drawing.Point(8, 32)
        Me.TextBox4b.Size = New System.Drawing.Size(20, 22)
        Me.TextBox4b.Text = ""
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(85, 8)
        Me.TextBox3.Size = New System.Drawing.Size(32, 22)
        Me.TextBox3.Text = ""
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(38, 8)
        Me.TextBox2.Size = New System.Drawing.Size(36, 22)
        Me.TextBox2.Text = ""
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(8, 8)
        Me.TextBox1.Size = New System.Drawing.Size(20, 22)
        Me.TextBox1.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 136)
        Me.PictureBox1.Size = New System.Drawing.Size(48, 28)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(64, 136)
        Me.PictureBox2.Size = New System.Drawing.Size(48, 28)
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(120, 136)
        Me.PictureBox3.Size = New System.Drawing.Size(48, 28)
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(8, 168)
        Me.PictureBox4.Size = New System.Drawing.Size(48, 28)
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(64, 168)
        Me.PictureBox5.Size = New System.Drawing.Size(48, 28)
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(120, 168)
        Me.PictureBox6.Size = New System.Drawing.Size(48, 28)
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(8, 200)
        Me.PictureBox7.Size = New System.Drawing.Size(48, 28)
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(64, 200)
        Me.PictureBox8.Size = New System.Drawing.Size(48, 28)
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(120, 200)
        Me.PictureBox9.Size = New System.Drawing.Size(48, 28)
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(8, 232)
        Me.PictureBox10.Size = New System.Drawing.Size(72, 28)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(96, 232)
        Me.PictureBox11.Size = New System.Drawing.Size(72, 28)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(176, 136)
        Me.PictureBox12.Size = New System.Drawing.Size(56, 28)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(176, 232)
        Me.PictureBox13.Size = New System.Drawing.Size(56, 28)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'border
        '
        Me.border.BackColor = System.Drawing.Color.LightGray
        Me.border.Controls.Add(Me.WorksheetPanel)
        Me.border.Location = New System.Drawing.Point(2, 7)
        Me.border.Size = New System.Drawing.Size(226, 115)
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Home"
        '
        'Smith_Shrugs_Sheet
        '
        Me.BackColor = System.Drawing.Color.Snow
        Me.ClientSize = New System.Drawing.Size(450, 748)
        Me.Controls.Add(Me.border)
        Me.Controls.Add(Me.PictureBox13)
        Me.Controls.Add(Me.PictureBox12)
        Me.Controls.Add(Me.PictureBox11)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub

End Class
