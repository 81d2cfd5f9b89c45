Partial Public Class lower_abs
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Friend WithEvents lower_absB_Panel As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Button139 As System.Windows.Forms.Button
    Friend WithEvents Button141 As System.Windows.Forms.Button
    Friend WithEvents Button147 As System.Windows.Forms.Button
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents PictureBox45 As System.Windows.Forms.PictureBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents routineOverviewBtn As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Button137 As System.Windows.Forms.Button
    Friend WithEvents Button136 As System.Windows.Forms.Button
    Friend WithEvents Button114 As System.Windows.Forms.Button
    Friend WithEvents Button126 As System.Windows.Forms.Button
    Friend WithEvents Button127 As System.Windows.Forms.Button
    Friend WithEvents Button128 As System.Windows.Forms.Button
    Friend WithEvents Button129 As System.Windows.Forms.Button
    Friend WithEvents Button134 As System.Windows.Forms.Button
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(lower_abs))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.lower_abs_Panel = New System.Windows.Forms.Panel
        Me.routineOverviewBtn = New System.Windows.Forms.Button
        Me.PictureBox43 = New System.Windows.Forms.PictureBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button137 = New System.Windows.Forms.Button
        Me.Button136 = New System.Windows.Forms.Button
        Me.Button114 = New System.Windows.Forms.Button
        Me.Button126 = New System.Windows.Forms.Button
        Me.Button127 = New System.Windows.Forms.Button
        Me.Button128 = New System.Windows.Forms.Button
        Me.Button129 = New System.Windows.Forms.Button
        Me.Button134 = New System.Windows.Forms.Button
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.lower_absB_Panel = New System.Windows.Forms.Panel
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button139 = New System.Windows.Forms.Button
        Me.Button141 = New System.Windows.Forms.Button
        Me.Button147 = New System.Windows.Forms.Button
        Me.Label84 = New System.Windows.Forms.Label
        Me.PictureBox45 = New System.Windows.Forms.PictureBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Home"
        '
        'lower_abs_Panel
        '
        Me.lower_abs_Panel.Controls.Add(Me.routineOverviewBtn)
        Me.lower_abs_Panel.Controls.Add(Me.PictureBox43)
        Me.lower_abs_Panel.Controls.Add(Me.Label78)
        Me.lower_abs_Panel.Controls.Add(Me.Panel12)
        Me.lower_abs_Panel.Controls.Add(Me.Label80)
        Me.lower_abs_Panel.Controls.Add(Me.Label81)
        Me.lower_abs_Panel.Location = New System.Drawing.Point(0, 16)
        Me.lower_abs_Panel.Size = New System.Drawing.Size(232, 256)
        '
        'routineOverviewBtn
        '
        Me.routineOverviewBtn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.routineOverviewBtn.Location = New System.Drawing.Point(8, 88)
        Me.routineOverviewBtn.Size = New System.Drawing.Size(182, 22)
        Me.routineOverviewBtn.Text = "Routine Overview "
        '
        'PictureBox43
        '
        Me.PictureBox43.Image = CType(resources.GetObject("PictureBox43.Image"), System.Drawing.Image)
        Me.PictureBox43.Location = New System.Drawing.Point(142, 31)
        Me.PictureBox43.Size = New System.Drawing.Size(48, 16)
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label78.Location = New System.Drawing.Point(8, 32)
        Me.Label78.Size = New System.Drawing.Size(80, 16)
        Me.Label78.Text = "(page 1 of 2)"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel12.Controls.Add(Me.Label3)
        Me.Panel12.Controls.Add(Me.Label2)
        Me.Panel12.Controls.Add(Me.Label1)
        Me.Panel12.Controls.Add(Me.Button137)
        Me.Panel12.Controls.Add(Me.Button136)
        Me.Panel12.Controls.Add(Me.Button114)
        Me.Panel12.Controls.Add(Me.Button126)
        Me.Panel12.Controls.Add(Me.Button127)
        Me.Panel12.Controls.Add(Me.Button128)
        Me.Panel12.Controls.Add(Me.Button129)
        Me.Panel12.Controls.Add(Me.Button134)
        Me.Panel12.Location = New System.Drawing.Point(3, 120)
        Me.Panel12.Size = New System.Drawing.Size(229, 130)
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
        'Button137
        '
        Me.Button137.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button137.Location = New System.Drawing.Point(148, 93)
        Me.Button137.Size = New System.Drawing.Size(78, 30)
        Me.Button137.Text = "Calves"
        '
        'Button136
        '
        Me.Button136.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button136.Location = New System.Drawing.Point(3, 93)
        Me.Button136.Size = New System.Drawing.Size(72, 30)
        Me.Button136.Text = "Thighs"
        '
        'Button114
        '
        Me.Button114.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button114.Location = New System.Drawing.Point(77, 61)
        Me.Button114.Size = New System.Drawing.Size(69, 30)
        Me.Button114.Text = "REST"
        '
        'Button126
        '
        Me.Button126.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button126.Location = New System.Drawing.Point(3, 61)
        Me.Button126.Size = New System.Drawing.Size(72, 30)
        Me.Button126.Text = "Quads"
        '
        'Button127
        '
        Me.Button127.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button127.Location = New System.Drawing.Point(148, 29)
        Me.Button127.Size = New System.Drawing.Size(78, 30)
        Me.Button127.Text = "Abs"
        '
        'Button128
        '
        Me.Button128.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button128.Location = New System.Drawing.Point(148, 61)
        Me.Button128.Size = New System.Drawing.Size(78, 30)
        Me.Button128.Text = "Hamstrings"
        '
        'Button129
        '
        Me.Button129.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button129.Location = New System.Drawing.Point(77, 29)
        Me.Button129.Size = New System.Drawing.Size(69, 30)
        Me.Button129.Text = "REST"
        '
        'Button134
        '
        Me.Button134.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button134.Location = New System.Drawing.Point(3, 29)
        Me.Button134.Size = New System.Drawing.Size(72, 30)
        Me.Button134.Text = "Abs"
        '
        'Label80
        '
        Me.Label80.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label80.Location = New System.Drawing.Point(8, 52)
        Me.Label80.Size = New System.Drawing.Size(202, 32)
        Me.Label80.Text = "Tap any muscle group to see the exercises for that muscle group."
        '
        'Label81
        '
        Me.Label81.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label81.ForeColor = System.Drawing.Color.Blue
        Me.Label81.Location = New System.Drawing.Point(8, 0)
        Me.Label81.Size = New System.Drawing.Size(189, 33)
        Me.Label81.Text = "Shaping and Toning Routines (Lower Body and Abs)"
        '
        'lower_absB_Panel
        '
        Me.lower_absB_Panel.Controls.Add(Me.Panel13)
        Me.lower_absB_Panel.Controls.Add(Me.Label84)
        Me.lower_absB_Panel.Controls.Add(Me.PictureBox45)
        Me.lower_absB_Panel.Controls.Add(Me.Label83)
        Me.lower_absB_Panel.Controls.Add(Me.Label82)
        Me.lower_absB_Panel.Location = New System.Drawing.Point(0, 16)
        Me.lower_absB_Panel.Size = New System.Drawing.Size(232, 256)
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel13.Controls.Add(Me.Label4)
        Me.Panel13.Controls.Add(Me.Button139)
        Me.Panel13.Controls.Add(Me.Button141)
        Me.Panel13.Controls.Add(Me.Button147)
        Me.Panel13.Location = New System.Drawing.Point(3, 120)
        Me.Panel13.Size = New System.Drawing.Size(85, 130)
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(6, 5)
        Me.Label4.Size = New System.Drawing.Size(62, 20)
        Me.Label4.Text = "Day 4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button139
        '
        Me.Button139.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button139.Location = New System.Drawing.Point(3, 93)
        Me.Button139.Size = New System.Drawing.Size(72, 30)
        Me.Button139.Text = "REST"
        '
        'Button141
        '
        Me.Button141.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button141.Location = New System.Drawing.Point(3, 61)
        Me.Button141.Size = New System.Drawing.Size(72, 30)
        Me.Button141.Text = "REST"
        '
        'Button147
        '
        Me.Button147.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button147.Location = New System.Drawing.Point(3, 29)
        Me.Button147.Size = New System.Drawing.Size(72, 30)
        Me.Button147.Text = "REST"
        '
        'Label84
        '
        Me.Label84.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label84.Location = New System.Drawing.Point(8, 52)
        Me.Label84.Size = New System.Drawing.Size(190, 29)
        Me.Label84.Text = "Tap any muscle group to see the exercises for that muscle group."
        '
        'PictureBox45
        '
        Me.PictureBox45.Image = CType(resources.GetObject("PictureBox45.Image"), System.Drawing.Image)
        Me.PictureBox45.Location = New System.Drawing.Point(142, 31)
        Me.PictureBox45.Size = New System.Drawing.Size(48, 16)
        '
        'Label83
        '
        Me.Label83.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label83.Location = New System.Drawing.Point(8, 32)
        Me.Label83.Size = New System.Drawing.Size(80, 16)
        Me.Label83.Text = "(page 2 of 2)"
        '
        'Label82
        '
        Me.Label82.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label82.ForeColor = System.Drawing.Color.Blue
        Me.Label82.Location = New System.Drawing.Point(8, 0)
        Me.Label82.Size = New System.Drawing.Size(189, 33)
        Me.Label82.Text = "Shaping and Toning Routines (Lower Body and Abs)"
        '
        'lower_abs
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(274, 610)
        Me.Controls.Add(Me.lower_abs_Panel)
        Me.Controls.Add(Me.lower_absB_Panel)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents lower_abs_Panel As System.Windows.Forms.Panel
    Friend WithEvents PictureBox43 As System.Windows.Forms.PictureBox
End Class
