Partial Public Class gmv_chest_exercises

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Button142 As System.Windows.Forms.Button
    Friend WithEvents Button138 As System.Windows.Forms.Button
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
#End Region

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(gmv_chest_exercises))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Button142 = New System.Windows.Forms.Button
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
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.Label97)
        Me.Panel1.Controls.Add(Me.Label95)
        Me.Panel1.Controls.Add(Me.Label93)
        Me.Panel1.Controls.Add(Me.Label91)
        Me.Panel1.Controls.Add(Me.Label90)
        Me.Panel1.Controls.Add(Me.Label89)
        Me.Panel1.Controls.Add(Me.Button142)
        Me.Panel1.Controls.Add(Me.Button138)
        Me.Panel1.Controls.Add(Me.Label88)
        Me.Panel1.Controls.Add(Me.Label87)
        Me.Panel1.Controls.Add(Me.Label86)
        Me.Panel1.Location = New System.Drawing.Point(0, 16)
        Me.Panel1.Size = New System.Drawing.Size(232, 256)
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button2.Location = New System.Drawing.Point(168, 16)
        Me.Button2.Size = New System.Drawing.Size(22, 19)
        Me.Button2.Text = "?"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(3, 16)
        Me.Label4.Size = New System.Drawing.Size(157, 20)
        Me.Label4.Text = "(German Volume Training) "
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button1.Location = New System.Drawing.Point(4, 208)
        Me.Button1.Size = New System.Drawing.Size(156, 22)
        Me.Button1.Text = "Show All Chest Exercises"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(139, 145)
        Me.PictureBox5.Size = New System.Drawing.Size(25, 22)
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(139, 111)
        Me.PictureBox2.Size = New System.Drawing.Size(25, 22)
        '
        'Label97
        '
        Me.Label97.Location = New System.Drawing.Point(186, 147)
        Me.Label97.Size = New System.Drawing.Size(40, 20)
        Me.Label97.Text = "12-15"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label95
        '
        Me.Label95.Location = New System.Drawing.Point(196, 115)
        Me.Label95.Size = New System.Drawing.Size(24, 20)
        Me.Label95.Text = "10"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(168, 147)
        Me.Label93.Size = New System.Drawing.Size(16, 20)
        Me.Label93.Text = "3"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(168, 115)
        Me.Label91.Size = New System.Drawing.Size(21, 20)
        Me.Label91.Text = "10"
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(196, 91)
        Me.Label90.Size = New System.Drawing.Size(32, 20)
        Me.Label90.Text = "Reps"
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(164, 91)
        Me.Label89.Size = New System.Drawing.Size(32, 20)
        Me.Label89.Text = "Sets"
        '
        'Button142
        '
        Me.Button142.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button142.Location = New System.Drawing.Point(4, 145)
        Me.Button142.Size = New System.Drawing.Size(127, 20)
        Me.Button142.Text = "Dumbbell Flyes"
        '
        'Button138
        '
        Me.Button138.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button138.Location = New System.Drawing.Point(4, 111)
        Me.Button138.Size = New System.Drawing.Size(127, 20)
        Me.Button138.Text = "Bench Press"
        '
        'Label88
        '
        Me.Label88.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label88.Location = New System.Drawing.Point(4, 91)
        Me.Label88.Size = New System.Drawing.Size(117, 20)
        Me.Label88.Text = "Exercises for: Chest"
        '
        'Label87
        '
        Me.Label87.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label87.Location = New System.Drawing.Point(4, 36)
        Me.Label87.Size = New System.Drawing.Size(213, 47)
        Me.Label87.Text = "Tap on any exercise to view a demonstration. Tap a worksheet to make a journal en" & _
        "try."
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label86.ForeColor = System.Drawing.Color.Blue
        Me.Label86.Location = New System.Drawing.Point(4, 0)
        Me.Label86.Size = New System.Drawing.Size(188, 16)
        Me.Label86.Text = "Muscle Gain - Chest Exercises"
        '
        'gmv_chest_exercises
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(282, 677)
        Me.Controls.Add(Me.Panel1)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem

End Class
