Partial Class sfourday
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(sfourday))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.panel_fourday_shaping = New System.Windows.Forms.Panel
        Me.routineOverviewBtn = New System.Windows.Forms.Button
        Me.PictureBox32 = New System.Windows.Forms.PictureBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button92 = New System.Windows.Forms.Button
        Me.Button91 = New System.Windows.Forms.Button
        Me.Button81 = New System.Windows.Forms.Button
        Me.Button82 = New System.Windows.Forms.Button
        Me.Button83 = New System.Windows.Forms.Button
        Me.Button84 = New System.Windows.Forms.Button
        Me.Button85 = New System.Windows.Forms.Button
        Me.Button88 = New System.Windows.Forms.Button
        Me.Button89 = New System.Windows.Forms.Button
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.panel_fourday_shapingB = New System.Windows.Forms.Panel
        Me.PictureBox35 = New System.Windows.Forms.PictureBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button94 = New System.Windows.Forms.Button
        Me.Button102 = New System.Windows.Forms.Button
        Me.Button103 = New System.Windows.Forms.Button
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MenuItem1.Text = "Home"
        '
        'panel_fourday_shaping
        '
        Me.panel_fourday_shaping.Controls.Add(Me.routineOverviewBtn)
        Me.panel_fourday_shaping.Controls.Add(Me.PictureBox32)
        Me.panel_fourday_shaping.Controls.Add(Me.Label54)
        Me.panel_fourday_shaping.Controls.Add(Me.Panel6)
        Me.panel_fourday_shaping.Controls.Add(Me.Label56)
        Me.panel_fourday_shaping.Controls.Add(Me.Label57)
        Me.panel_fourday_shaping.Location = New System.Drawing.Point(0, 16)
        Me.panel_fourday_shaping.Size = New System.Drawing.Size(232, 256)
        '
        'routineOverviewBtn
        '
        Me.routineOverviewBtn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.routineOverviewBtn.Location = New System.Drawing.Point(8, 84)
        Me.routineOverviewBtn.Size = New System.Drawing.Size(182, 22)
        Me.routineOverviewBtn.Text = "Routine Overview "
        '
        'PictureBox32
        '
        Me.PictureBox32.Image = CType(resources.GetObject("PictureBox32.Image"), System.Drawing.Image)
        Me.PictureBox32.Location = New System.Drawing.Point(142, 28)
        Me.PictureBox32.Size = New System.Drawing.Size(48, 16)
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label54.Location = New System.Drawing.Point(8, 29)
        Me.Label54.Size = New System.Drawing.Size(80, 16)
        Me.Label54.Text = "(page 1 of 2)"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Controls.Add(Me.Button92)
        Me.Panel6.Controls.Add(Me.Button91)
        Me.Panel6.Controls.Add(Me.Button81)
        Me.Panel6.Controls.Add(Me.Button82)
        Me.Panel6.Controls.Add(Me.Button83)
        Me.Panel6.Controls.Add(Me.Button84)
        Me.Panel6.Controls.Add(Me.Button85)
        Me.Panel6.Controls.Add(Me.Button88)
        Me.Panel6.Controls.Add(Me.Button89)
        Me.Panel6.Location = New System.Drawing.Point(3, 112)
        Me.Panel6.Size = New System.Drawing.Size(229, 136)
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
        'Button92
        '
        Me.Button92.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button92.Location = New System.Drawing.Point(77, 93)
        Me.Button92.Size = New System.Drawing.Size(73, 30)
        Me.Button92.Text = "Calves"
        '
        'Button91
        '
        Me.Button91.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button91.Location = New System.Drawing.Point(3, 61)
        Me.Button91.Size = New System.Drawing.Size(72, 30)
        Me.Button91.Text = "Thighs"
        '
        'Button81
        '
        Me.Button81.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button81.Location = New System.Drawing.Point(152, 93)
        Me.Button81.Size = New System.Drawing.Size(75, 30)
        Me.Button81.Text = "Abs"
        '
        'Button82
        '
        Me.Button82.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button82.Location = New System.Drawing.Point(152, 61)
        Me.Button82.Size = New System.Drawing.Size(75, 30)
        Me.Button82.Text = "Hamstrings"
        '
        'Button83
        '
        Me.Button83.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button83.Location = New System.Drawing.Point(152, 29)
        Me.Button83.Size = New System.Drawing.Size(75, 30)
        Me.Button83.Text = "Back"
        '
        'Button84
        '
        Me.Button84.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button84.Location = New System.Drawing.Point(77, 61)
        Me.Button84.Size = New System.Drawing.Size(73, 30)
        Me.Button84.Text = "Shoulders"
        '
        'Button85
        '
        Me.Button85.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button85.Location = New System.Drawing.Point(77, 29)
        Me.Button85.Size = New System.Drawing.Size(73, 30)
        Me.Button85.Text = "Chest"
        '
        'Button88
        '
        Me.Button88.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button88.Location = New System.Drawing.Point(3, 93)
        Me.Button88.Size = New System.Drawing.Size(72, 30)
        Me.Button88.Text = "Abs"
        '
        'Button89
        '
        Me.Button89.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button89.Location = New System.Drawing.Point(3, 29)
        Me.Button89.Size = New System.Drawing.Size(72, 30)
        Me.Button89.Text = "Quads"
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label56.Location = New System.Drawing.Point(8, 48)
        Me.Label56.Size = New System.Drawing.Size(202, 32)
        Me.Label56.Text = "Tap any muscle group to see the exercises for that muscle group."
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label57.ForeColor = System.Drawing.Color.Blue
        Me.Label57.Location = New System.Drawing.Point(8, 0)
        Me.Label57.Size = New System.Drawing.Size(222, 31)
        Me.Label57.Text = "Shaping and Toning - 4 Day Split Routine"
        '
        'panel_fourday_shapingB
        '
        Me.panel_fourday_shapingB.Controls.Add(Me.PictureBox35)
        Me.panel_fourday_shapingB.Controls.Add(Me.Label58)
        Me.panel_fourday_shapingB.Controls.Add(Me.Panel7)
        Me.panel_fourday_shapingB.Controls.Add(Me.Label60)
        Me.panel_fourday_shapingB.Controls.Add(Me.Label61)
        Me.panel_fourday_shapingB.Location = New System.Drawing.Point(0, 16)
        Me.panel_fourday_shapingB.Size = New System.Drawing.Size(232, 256)
        '
        'PictureBox35
        '
        Me.PictureBox35.Image = CType(resources.GetObject("PictureBox35.Image"), System.Drawing.Image)
        Me.PictureBox35.Location = New System.Drawing.Point(142, 29)
        Me.PictureBox35.Size = New System.Drawing.Size(48, 16)
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label58.Location = New System.Drawing.Point(8, 29)
        Me.Label58.Size = New System.Drawing.Size(80, 16)
        Me.Label58.Text = "(page 2 of 2)"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Controls.Add(Me.Button94)
        Me.Panel7.Controls.Add(Me.Button102)
        Me.Panel7.Controls.Add(Me.Button103)
        Me.Panel7.Location = New System.Drawing.Point(3, 112)
        Me.Panel7.Size = New System.Drawing.Size(85, 136)
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(6, 5)
        Me.Label4.Size = New System.Drawing.Size(62, 20)
        Me.Label4.Text = "Day 4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button94
        '
        Me.Button94.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button94.Location = New System.Drawing.Point(3, 61)
        Me.Button94.Size = New System.Drawing.Size(72, 30)
        Me.Button94.Text = "Triceps "
        '
        'Button102
        '
        Me.Button102.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button102.Location = New System.Drawing.Point(3, 93)
        Me.Button102.Size = New System.Drawing.Size(72, 30)
        Me.Button102.Text = "Calves"
        '
        'Button103
        '
        Me.Button103.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button103.Location = New System.Drawing.Point(3, 29)
        Me.Button103.Size = New System.Drawing.Size(72, 30)
        Me.Button103.Text = "Biceps"
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label60.Location = New System.Drawing.Point(8, 48)
        Me.Label60.Size = New System.Drawing.Size(202, 32)
        Me.Label60.Text = "Tap any muscle group to see the exercises for that muscle group."
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label61.ForeColor = System.Drawing.Color.Blue
        Me.Label61.Location = New System.Drawing.Point(8, 0)
        Me.Label61.Size = New System.Drawing.Size(222, 31)
        Me.Label61.Text = "Shaping and Toning - 4 Day Split Routine"
        '
        'sfourday
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(346, 406)
        Me.Controls.Add(Me.panel_fourday_shaping)
        Me.Controls.Add(Me.panel_fourday_shapingB)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents panel_fourday_shaping As System.Windows.Forms.Panel
    Friend WithEvents PictureBox32 As System.Windows.Forms.PictureBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Button92 As System.Windows.Forms.Button
    Friend WithEvents Button91 As System.Windows.Forms.Button
    Friend WithEvents Button81 As System.Windows.Forms.Button
    Friend WithEvents Button82 As System.Windows.Forms.Button
    Friend WithEvents Button83 As System.Windows.Forms.Button
    Friend WithEvents Button84 As System.Windows.Forms.Button
    Friend WithEvents Button85 As System.Windows.Forms.Button
    Friend WithEvents Button88 As System.Windows.Forms.Button
    Friend WithEvents Button89 As System.Windows.Forms.Button
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents panel_fourday_shapingB As System.Windows.Forms.Panel
    Friend WithEvents PictureBox35 As System.Windows.Forms.PictureBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Button94 As System.Windows.Forms.Button
    Friend WithEvents routineOverviewBtn As System.Windows.Forms.Button
    Friend WithEvents Button102 As System.Windows.Forms.Button
    Friend WithEvents Button103 As System.Windows.Forms.Button
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
