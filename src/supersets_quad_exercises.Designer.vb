Partial Class supersets_quad_exercises
    Inherits System.Windows.Forms.Form

    Friend WithEvents chest_exercises As System.Windows.Forms.Panel
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Button140 As System.Windows.Forms.Button
    Friend WithEvents Button138 As System.Windows.Forms.Button
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(supersets_quad_exercises))
        Me.chest_exercises = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Button140 = New System.Windows.Forms.Button
        Me.Button138 = New System.Windows.Forms.Button
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.chest_exercises.Controls.Add(Me.Button2)
        Me.chest_exercises.Controls.Add(Me.Label1)
        Me.chest_exercises.Controls.Add(Me.Button1)
        Me.chest_exercises.Controls.Add(Me.PictureBox3)
        Me.chest_exercises.Controls.Add(Me.PictureBox2)
        Me.chest_exercises.Controls.Add(Me.Label96)
        Me.chest_exercises.Controls.Add(Me.Label95)
        Me.chest_exercises.Controls.Add(Me.Label92)
        Me.chest_exercises.Controls.Add(Me.Label91)
        Me.chest_exercises.Controls.Add(Me.Label90)
        Me.chest_exercises.Controls.Add(Me.Label89)
        Me.chest_exercises.Controls.Add(Me.Button140)
        Me.chest_exercises.Controls.Add(Me.Button138)
        Me.chest_exercises.Controls.Add(Me.Label88)
        Me.chest_exercises.Controls.Add(Me.Label87)
        Me.chest_exercises.Controls.Add(Me.Label86)
        Me.chest_exercises.Location = New System.Drawing.Point(0, 16)
        Me.chest_exercises.Size = New System.Drawing.Size(232, 256)
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button1.Location = New System.Drawing.Point(4, 179)
        Me.Button1.Size = New System.Drawing.Size(184, 22)
        Me.Button1.Text = "Show All Quad Exercises"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(152, 144)
        Me.PictureBox3.Size = New System.Drawing.Size(25, 22)
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(152, 112)
        Me.PictureBox2.Size = New System.Drawing.Size(25, 22)
        '
        'Label96
        '
        Me.Label96.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label96.Location = New System.Drawing.Point(200, 148)
        Me.Label96.Size = New System.Drawing.Size(32, 20)
        Me.Label96.Text = "12"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label95
        '
        Me.Label95.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label95.Location = New System.Drawing.Point(200, 115)
        Me.Label95.Size = New System.Drawing.Size(35, 20)
        Me.Label95.Text = "6"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label92
        '
        Me.Label92.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label92.Location = New System.Drawing.Point(180, 148)
        Me.Label92.Size = New System.Drawing.Size(21, 20)
        Me.Label92.Text = "2"
        '
        'Label91
        '
        Me.Label91.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label91.Location = New System.Drawing.Point(180, 115)
        Me.Label91.Size = New System.Drawing.Size(21, 20)
        Me.Label91.Text = "2"
        '
        'Label90
        '
        Me.Label90.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label90.Location = New System.Drawing.Point(197, 92)
        Me.Label90.Size = New System.Drawing.Size(38, 20)
        Me.Label90.Text = "Reps"
        '
        'Label89
        '
        Me.Label89.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label89.Location = New System.Drawing.Point(168, 92)
        Me.Label89.Size = New System.Drawing.Size(32, 20)
        Me.Label89.Text = "Sets"
        '
        'Button140
        '
        Me.Button140.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button140.Location = New System.Drawing.Point(4, 112)
        Me.Button140.Size = New System.Drawing.Size(141, 22)
        Me.Button140.Text = "Squats"
        '
        'Button138
        '
        Me.Button138.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button138.Location = New System.Drawing.Point(4, 144)
        Me.Button138.Size = New System.Drawing.Size(141, 22)
        Me.Button138.Text = "Leg Extensions"
        '
        'Label88
        '
        Me.Label88.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label88.Location = New System.Drawing.Point(4, 92)
        Me.Label88.Size = New System.Drawing.Size(149, 16)
        Me.Label88.Text = "Exercises for: Quadriceps"
        '
        'Label87
        '
        Me.Label87.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label87.Location = New System.Drawing.Point(4, 36)
        Me.Label87.Size = New System.Drawing.Size(213, 52)
        Me.Label87.Text = "Tap on any exercise to view a demonstration. Tap a worksheet to make a journal en" & _
            "try."
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label86.ForeColor = System.Drawing.Color.Blue
        Me.Label86.Location = New System.Drawing.Point(4, 0)
        Me.Label86.Size = New System.Drawing.Size(205, 16)
        Me.Label86.Text = "Muscle Gain - Quadriceps  Exercises"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Home"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(3, 16)
        Me.Label1.Size = New System.Drawing.Size(73, 20)
        Me.Label1.Text = "(Supersets) "
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button2.Location = New System.Drawing.Point(76, 14)
        Me.Button2.Size = New System.Drawing.Size(22, 19)
        Me.Button2.Text = "?"
        '
        'supersets_quad_exercises
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(298, 748)
        Me.Controls.Add(Me.chest_exercises)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub

End Class
