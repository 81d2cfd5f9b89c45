<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sthreeday
#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.panel_threeday_shaping = New System.Windows.Forms.Panel()
        Me.routineOverviewBtn = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button57 = New System.Windows.Forms.Button()
        Me.Button61 = New System.Windows.Forms.Button()
        Me.Button64 = New System.Windows.Forms.Button()
        Me.Button69 = New System.Windows.Forms.Button()
        Me.Button70 = New System.Windows.Forms.Button()
        Me.Button71 = New System.Windows.Forms.Button()
        Me.Button74 = New System.Windows.Forms.Button()
        Me.Button75 = New System.Windows.Forms.Button()
        Me.Button76 = New System.Windows.Forms.Button()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Home"
        '
        'panel_threeday_shaping
        '
        Me.panel_threeday_shaping.Controls.Add(Me.routineOverviewBtn)
        Me.panel_threeday_shaping.Controls.Add(Me.Panel4)
        Me.panel_threeday_shaping.Controls.Add(Me.Label50)
        Me.panel_threeday_shaping.Controls.Add(Me.Label51)
        Me.panel_threeday_shaping.Location = New System.Drawing.Point(0, 16)
        Me.panel_threeday_shaping.Size = New System.Drawing.Size(232, 256)
        '
        'routineOverviewBtn
        '
        Me.routineOverviewBtn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.routineOverviewBtn.Location = New System.Drawing.Point(11, 80)
        Me.routineOverviewBtn.Size = New System.Drawing.Size(182, 22)
        Me.routineOverviewBtn.Text = "Routine Overview "
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Button57)
        Me.Panel4.Controls.Add(Me.Button61)
        Me.Panel4.Controls.Add(Me.Button64)
        Me.Panel4.Controls.Add(Me.Button69)
        Me.Panel4.Controls.Add(Me.Button70)
        Me.Panel4.Controls.Add(Me.Button71)
        Me.Panel4.Controls.Add(Me.Button74)
        Me.Panel4.Controls.Add(Me.Button75)
        Me.Panel4.Controls.Add(Me.Button76)
        Me.Panel4.Location = New System.Drawing.Point(3, 112)
        Me.Panel4.Size = New System.Drawing.Size(226, 136)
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
        'Button57
        '
        Me.Button57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button57.Location = New System.Drawing.Point(155, 93)
        Me.Button57.Size = New System.Drawing.Size(66, 30)
        Me.Button57.Text = "Triceps"
        '
        'Button61
        '
        Me.Button61.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button61.Location = New System.Drawing.Point(155, 61)
        Me.Button61.Size = New System.Drawing.Size(66, 30)
        Me.Button61.Text = "Biceps"
        '
        'Button64
        '
        Me.Button64.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button64.Location = New System.Drawing.Point(155, 29)
        Me.Button64.Size = New System.Drawing.Size(66, 30)
        Me.Button64.Text = "Back"
        '
        'Button69
        '
        Me.Button69.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button69.Location = New System.Drawing.Point(77, 93)
        Me.Button69.Size = New System.Drawing.Size(76, 30)
        Me.Button69.Text = "Abs"
        '
        'Button70
        '
        Me.Button70.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button70.Location = New System.Drawing.Point(77, 61)
        Me.Button70.Size = New System.Drawing.Size(76, 30)
        Me.Button70.Text = "Hamstrings"
        '
        'Button71
        '
        Me.Button71.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button71.Location = New System.Drawing.Point(77, 29)
        Me.Button71.Size = New System.Drawing.Size(76, 30)
        Me.Button71.Text = "Quads"
        '
        'Button74
        '
        Me.Button74.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button74.Location = New System.Drawing.Point(3, 93)
        Me.Button74.Size = New System.Drawing.Size(72, 30)
        Me.Button74.Text = "Calves"
        '
        'Button75
        '
        Me.Button75.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button75.Location = New System.Drawing.Point(3, 61)
        Me.Button75.Size = New System.Drawing.Size(72, 30)
        Me.Button75.Text = "Shoulders"
        '
        'Button76
        '
        Me.Button76.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button76.Location = New System.Drawing.Point(3, 29)
        Me.Button76.Size = New System.Drawing.Size(72, 30)
        Me.Button76.Text = "Chest"
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label50.Location = New System.Drawing.Point(11, 37)
        Me.Label50.Size = New System.Drawing.Size(202, 32)
        Me.Label50.Text = "Tap any muscle group to see the exercises for that muscle group."
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label51.ForeColor = System.Drawing.Color.Blue
        Me.Label51.Location = New System.Drawing.Point(8, 0)
        Me.Label51.Size = New System.Drawing.Size(192, 28)
        Me.Label51.Text = "Shaping and Toning - 3 Day Split Routine"
        '
        'sthreeday
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(266, 453)
        Me.Controls.Add(Me.panel_threeday_shaping)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents panel_threeday_shaping As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Button57 As System.Windows.Forms.Button
    Friend WithEvents Button61 As System.Windows.Forms.Button
    Friend WithEvents Button64 As System.Windows.Forms.Button
    Friend WithEvents Button69 As System.Windows.Forms.Button
    Friend WithEvents Button70 As System.Windows.Forms.Button
    Friend WithEvents Button71 As System.Windows.Forms.Button
    Friend WithEvents Button74 As System.Windows.Forms.Button
    Friend WithEvents Button75 As System.Windows.Forms.Button
    Friend WithEvents Button76 As System.Windows.Forms.Button
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents routineOverviewBtn As System.Windows.Forms.Button
End Class
