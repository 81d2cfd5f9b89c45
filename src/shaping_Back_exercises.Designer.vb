Partial Class shaping_Back_exercises

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Button143 As System.Windows.Forms.Button
    Friend WithEvents Button142 As System.Windows.Forms.Button
    Friend WithEvents Button140 As System.Windows.Forms.Button
    Friend WithEvents Button138 As System.Windows.Forms.Button
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(shaping_Back_exercises))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Button143 = New System.Windows.Forms.Button
        Me.Button142 = New System.Windows.Forms.Button
        Me.Button140 = New System.Windows.Forms.Button
        Me.Button138 = New System.Windows.Forms.Button
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Home"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.Label98)
        Me.Panel1.Controls.Add(Me.Label97)
        Me.Panel1.Controls.Add(Me.Label96)
        Me.Panel1.Controls.Add(Me.Label95)
        Me.Panel1.Controls.Add(Me.Label94)
        Me.Panel1.Controls.Add(Me.Label93)
        Me.Panel1.Controls.Add(Me.Label92)
        Me.Panel1.Controls.Add(Me.Label91)
        Me.Panel1.Controls.Add(Me.Label90)
        Me.Panel1.Controls.Add(Me.Label89)
        Me.Panel1.Controls.Add(Me.Button143)
        Me.Panel1.Controls.Add(Me.Button142)
        Me.Panel1.Controls.Add(Me.Button140)
        Me.Panel1.Controls.Add(Me.Button138)
        Me.Panel1.Controls.Add(Me.Label88)
        Me.Panel1.Controls.Add(Me.Label87)
        Me.Panel1.Controls.Add(Me.Label86)
        Me.Panel1.Location = New System.Drawing.Point(0, 16)
        Me.Panel1.Size = New System.Drawing.Size(240, 256)
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button2.Location = New System.Drawing.Point(2, 225)
        Me.Button2.Size = New System.Drawing.Size(175, 22)
        Me.Button2.Text = "Show All Midback Exercises"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button1.Location = New System.Drawing.Point(2, 199)
        Me.Button1.Size = New System.Drawing.Size(175, 22)
        Me.Button1.Text = "Show All 'Lats' Exercises"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(171, 168)
        Me.PictureBox6.Size = New System.Drawing.Size(17, 22)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(171, 140)
        Me.PictureBox5.Size = New System.Drawing.Size(17, 22)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(171, 112)
        Me.PictureBox4.Size = New System.Drawing.Size(17, 22)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(171, 84)
        Me.PictureBox3.Size = New System.Drawing.Size(17, 22)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'Label98
        '
        Me.Label98.Location = New System.Drawing.Point(204, 171)
        Me.Label98.Size = New System.Drawing.Size(40, 20)
        Me.Label98.Text = "12-15"
        '
        'Label97
        '
        Me.Label97.Location = New System.Drawing.Point(204, 143)
        Me.Label97.Size = New System.Drawing.Size(40, 20)
        Me.Label97.Text = "12-15"
        '
        'Label96
        '
        Me.Label96.Location = New System.Drawing.Point(204, 116)
        Me.Label96.Size = New System.Drawing.Size(40, 20)
        Me.Label96.Text = "12-15"
        '
        'Label95
        '
        Me.Label95.Location = New System.Drawing.Point(204, 88)
        Me.Label95.Size = New System.Drawing.Size(40, 20)
        Me.Label95.Text = "12-15"
        '
        'Label94
        '
        Me.Label94.Location = New System.Drawing.Point(190, 171)
        Me.Label94.Size = New System.Drawing.Size(21, 20)
        Me.Label94.Text = "3"
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(190, 143)
        Me.Label93.Size = New System.Drawing.Size(21, 20)
        Me.Label93.Text = "3"
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(190, 116)
        Me.Label92.Size = New System.Drawing.Size(21, 20)
        Me.Label92.Text = "3"
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(190, 88)
        Me.Label91.Size = New System.Drawing.Size(21, 20)
        Me.Label91.Text = "3"
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(210, 68)
        Me.Label90.Size = New System.Drawing.Size(32, 20)
        Me.Label90.Text = "Reps"
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(182, 68)
        Me.Label89.Size = New System.Drawing.Size(32, 20)
        Me.Label89.Text = "Sets"
        '
        'Button143
        '
        Me.Button143.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button143.Location = New System.Drawing.Point(2, 169)
        Me.Button143.Size = New System.Drawing.Size(166, 20)
        Me.Button143.Text = "Chins"
        '
        'Button142
        '
        Me.Button142.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button142.Location = New System.Drawing.Point(2, 141)
        Me.Button142.Size = New System.Drawing.Size(166, 20)
        Me.Button142.Text = "Seated Cable Rows"
        '
        'Button140
        '
        Me.Button140.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button140.Location = New System.Drawing.Point(2, 113)
        Me.Button140.Size = New System.Drawing.Size(166, 20)
        Me.Button140.Text = "Reverse-Grip Barbell Rows"
        '
        'Button138
        '
        Me.Button138.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button138.Location = New System.Drawing.Point(2, 85)
        Me.Button138.Size = New System.Drawing.Size(166, 20)
        Me.Button138.Text = "Machine Pullovers"
        '
        'Label88
        '
        Me.Label88.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label88.Location = New System.Drawing.Point(2, 67)
        Me.Label88.Size = New System.Drawing.Size(117, 20)
        Me.Label88.Text = "Exercises for: Back"
        '
        'Label87
        '
        Me.Label87.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label87.Location = New System.Drawing.Point(2, 18)
        Me.Label87.Size = New System.Drawing.Size(213, 47)
        Me.Label87.Text = "Tap on any exercise to view a demonstration. Tap a worksheet to make a journal ent" & _
            "ry."
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label86.ForeColor = System.Drawing.Color.Blue
        Me.Label86.Location = New System.Drawing.Point(2, 0)
        Me.Label86.Size = New System.Drawing.Size(192, 16)
        Me.Label86.Text = "Shaping - Back Exercises"
        '
        'shaping_Back_exercises
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(282, 735)
        Me.Controls.Add(Me.Panel1)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub

End Class
