Partial Class quad_exercises_allp2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents chest_exercises As System.Windows.Forms.Panel
    Friend WithEvents Button138 As System.Windows.Forms.Button
    Friend WithEvents Button140 As System.Windows.Forms.Button
    Friend WithEvents Button142 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(quad_exercises_allp2))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.chest_exercises = New System.Windows.Forms.Panel()
        Me.Button138 = New System.Windows.Forms.Button()
        Me.Button140 = New System.Windows.Forms.Button()
        Me.Button142 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Home"
        '
        'chest_exercises
        '
        Me.chest_exercises.Controls.Add(Me.PictureBox2)
        Me.chest_exercises.Controls.Add(Me.PictureBox4)
        Me.chest_exercises.Controls.Add(Me.PictureBox3)
        Me.chest_exercises.Controls.Add(Me.PictureBox1)
        Me.chest_exercises.Controls.Add(Me.Button142)
        Me.chest_exercises.Controls.Add(Me.Button140)
        Me.chest_exercises.Controls.Add(Me.Button138)
        Me.chest_exercises.Controls.Add(Me.Label8)
        Me.chest_exercises.Controls.Add(Me.Label87)
        Me.chest_exercises.Controls.Add(Me.Label86)
        Me.chest_exercises.Location = New System.Drawing.Point(0, 16)
        Me.chest_exercises.Size = New System.Drawing.Size(232, 256)
        '
        'Button138
        '
        Me.Button138.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button138.Location = New System.Drawing.Point(4, 96)
        Me.Button138.Size = New System.Drawing.Size(198, 22)
        Me.Button138.Text = "Leg Press"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(206, 96)
        Me.PictureBox1.Size = New System.Drawing.Size(25, 22)
        '
        'Button140
        '
        Me.Button140.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button140.Location = New System.Drawing.Point(4, 128)
        Me.Button140.Size = New System.Drawing.Size(198, 22)
        Me.Button140.Text = "Lunges"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(206, 128)
        Me.PictureBox3.Size = New System.Drawing.Size(25, 22)
        '
        'Button142
        '
        Me.Button142.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button142.Location = New System.Drawing.Point(4, 160)
        Me.Button142.Size = New System.Drawing.Size(198, 22)
        Me.Button142.Text = "Leg Extensions"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(206, 160)
        Me.PictureBox4.Size = New System.Drawing.Size(25, 22)
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(168, 72)
        Me.PictureBox2.Size = New System.Drawing.Size(48, 16)
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(8, 72)
        Me.Label8.Size = New System.Drawing.Size(72, 16)
        Me.Label8.Text = "(page 2 of 2)"
        '
        'Label87
        '
        Me.Label87.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label87.Location = New System.Drawing.Point(8, 25)
        Me.Label87.Size = New System.Drawing.Size(203, 47)
        Me.Label87.Text = "Tap on any exercise to view a demonstration. Tap a worksheet to make a journal en" & _
            "try."
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label86.ForeColor = System.Drawing.Color.Blue
        Me.Label86.Location = New System.Drawing.Point(11, 0)
        Me.Label86.Size = New System.Drawing.Size(192, 16)
        Me.Label86.Text = "Quadricep Exercises"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'quad_exercises_allp2
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(298, 740)
        Me.Controls.Add(Me.chest_exercises)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub

End Class
