<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fourday_gmv
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(fourday_gmv))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.panel_fourday_musclegain = New System.Windows.Forms.Panel
        Me.cmbRoutines = New System.Windows.Forms.ComboBox
        Me.routineOverviewBtn = New System.Windows.Forms.Button
        Me.PictureBox21 = New System.Windows.Forms.PictureBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.threeday_mg_box = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button31 = New System.Windows.Forms.Button
        Me.Button32 = New System.Windows.Forms.Button
        Me.Button33 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.panel_fourday_musclegainB = New System.Windows.Forms.Panel
        Me.PictureBox22 = New System.Windows.Forms.PictureBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button53 = New System.Windows.Forms.Button
        Me.Button54 = New System.Windows.Forms.Button
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MainMenu1
        '
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Home"
        '
        'panel_fourday_musclegain
        '
        Me.panel_fourday_musclegain.Controls.Add(Me.Label5)
        Me.panel_fourday_musclegain.Controls.Add(Me.cmbRoutines)
        Me.panel_fourday_musclegain.Controls.Add(Me.routineOverviewBtn)
        Me.panel_fourday_musclegain.Controls.Add(Me.PictureBox21)
        Me.panel_fourday_musclegain.Controls.Add(Me.Label36)
        Me.panel_fourday_musclegain.Controls.Add(Me.Label13)
        Me.panel_fourday_musclegain.Controls.Add(Me.Label11)
        Me.panel_fourday_musclegain.Controls.Add(Me.threeday_mg_box)
        Me.panel_fourday_musclegain.Location = New System.Drawing.Point(0, 16)
        Me.panel_fourday_musclegain.Size = New System.Drawing.Size(232, 256)
        '
        'cmbRoutines
        '
        Me.cmbRoutines.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.cmbRoutines.Location = New System.Drawing.Point(8, 102)
        Me.cmbRoutines.Size = New System.Drawing.Size(182, 23)
        '
        'routineOverviewBtn
        '
        Me.routineOverviewBtn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.routineOverviewBtn.Location = New System.Drawing.Point(8, 78)
        Me.routineOverviewBtn.Size = New System.Drawing.Size(182, 22)
        Me.routineOverviewBtn.Text = "Routine Overview "
        '
        'PictureBox21
        '
        Me.PictureBox21.Image = CType(resources.GetObject("PictureBox21.Image"), System.Drawing.Image)
        Me.PictureBox21.Location = New System.Drawing.Point(144, 32)
        Me.PictureBox21.Size = New System.Drawing.Size(48, 16)
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label36.Location = New System.Drawing.Point(8, 32)
        Me.Label36.Size = New System.Drawing.Size(100, 16)
        Me.Label36.Text = "(page 1 of 2)"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(8, 48)
        Me.Label13.Size = New System.Drawing.Size(197, 32)
        Me.Label13.Text = "Tap any muscle group to see the exercises for that muscle group."
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(8, 0)
        Me.Label11.Size = New System.Drawing.Size(192, 16)
        Me.Label11.Text = "Muscle Gain - 4 Day Split Routine"
        '
        'threeday_mg_box
        '
        Me.threeday_mg_box.BackColor = System.Drawing.Color.LightSkyBlue
        Me.threeday_mg_box.Controls.Add(Me.Label3)
        Me.threeday_mg_box.Controls.Add(Me.Label2)
        Me.threeday_mg_box.Controls.Add(Me.Label1)
        Me.threeday_mg_box.Controls.Add(Me.Button31)
        Me.threeday_mg_box.Controls.Add(Me.Button32)
        Me.threeday_mg_box.Controls.Add(Me.Button33)
        Me.threeday_mg_box.Controls.Add(Me.Button30)
        Me.threeday_mg_box.Controls.Add(Me.Button29)
        Me.threeday_mg_box.Controls.Add(Me.Button28)
        Me.threeday_mg_box.Controls.Add(Me.Button24)
        Me.threeday_mg_box.Controls.Add(Me.Button8)
        Me.threeday_mg_box.Location = New System.Drawing.Point(3, 128)
        Me.threeday_mg_box.Size = New System.Drawing.Size(226, 128)
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(157, 5)
        Me.Label3.Size = New System.Drawing.Size(62, 20)
        Me.Label3.Text = "Day 3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(84, 5)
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
        'Button31
        '
        Me.Button31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button31.Location = New System.Drawing.Point(150, 94)
        Me.Button31.Size = New System.Drawing.Size(75, 30)
        Me.Button31.Text = "Abs"
        '
        'Button32
        '
        Me.Button32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button32.Location = New System.Drawing.Point(150, 61)
        Me.Button32.Size = New System.Drawing.Size(75, 30)
        Me.Button32.Text = "Hamstrings"
        '
        'Button33
        '
        Me.Button33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button33.Location = New System.Drawing.Point(150, 28)
        Me.Button33.Size = New System.Drawing.Size(75, 30)
        Me.Button33.Text = "Back"
        '
        'Button30
        '
        Me.Button30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button30.Location = New System.Drawing.Point(75, 94)
        Me.Button30.Size = New System.Drawing.Size(73, 30)
        Me.Button30.Text = "Calves"
        '
        'Button29
        '
        Me.Button29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button29.Location = New System.Drawing.Point(75, 61)
        Me.Button29.Size = New System.Drawing.Size(73, 30)
        Me.Button29.Text = "Shoulders"
        '
        'Button28
        '
        Me.Button28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button28.Location = New System.Drawing.Point(75, 28)
        Me.Button28.Size = New System.Drawing.Size(73, 30)
        Me.Button28.Text = "Chest"
        '
        'Button24
        '
        Me.Button24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button24.Location = New System.Drawing.Point(1, 61)
        Me.Button24.Size = New System.Drawing.Size(72, 30)
        Me.Button24.Text = "Abs"
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button8.Location = New System.Drawing.Point(1, 28)
        Me.Button8.Size = New System.Drawing.Size(72, 30)
        Me.Button8.Text = "Quads"
        '
        'panel_fourday_musclegainB
        '
        Me.panel_fourday_musclegainB.Controls.Add(Me.Label6)
        Me.panel_fourday_musclegainB.Controls.Add(Me.PictureBox22)
        Me.panel_fourday_musclegainB.Controls.Add(Me.Label37)
        Me.panel_fourday_musclegainB.Controls.Add(Me.Panel2)
        Me.panel_fourday_musclegainB.Controls.Add(Me.Label39)
        Me.panel_fourday_musclegainB.Controls.Add(Me.Label40)
        Me.panel_fourday_musclegainB.Location = New System.Drawing.Point(0, 16)
        Me.panel_fourday_musclegainB.Size = New System.Drawing.Size(232, 256)
        '
        'PictureBox22
        '
        Me.PictureBox22.Image = CType(resources.GetObject("PictureBox22.Image"), System.Drawing.Image)
        Me.PictureBox22.Location = New System.Drawing.Point(144, 32)
        Me.PictureBox22.Size = New System.Drawing.Size(48, 16)
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label37.Location = New System.Drawing.Point(8, 32)
        Me.Label37.Size = New System.Drawing.Size(100, 16)
        Me.Label37.Text = "(page 2 of 2)"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Button25)
        Me.Panel2.Controls.Add(Me.Button53)
        Me.Panel2.Controls.Add(Me.Button54)
        Me.Panel2.Location = New System.Drawing.Point(3, 128)
        Me.Panel2.Size = New System.Drawing.Size(85, 128)
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(6, 5)
        Me.Label4.Size = New System.Drawing.Size(62, 20)
        Me.Label4.Text = "Day 4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button25
        '
        Me.Button25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button25.Location = New System.Drawing.Point(1, 94)
        Me.Button25.Size = New System.Drawing.Size(72, 30)
        Me.Button25.Text = "Calves"
        '
        'Button53
        '
        Me.Button53.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button53.Location = New System.Drawing.Point(1, 61)
        Me.Button53.Size = New System.Drawing.Size(72, 30)
        Me.Button53.Text = "Triceps"
        '
        'Button54
        '
        Me.Button54.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button54.Location = New System.Drawing.Point(1, 28)
        Me.Button54.Size = New System.Drawing.Size(72, 30)
        Me.Button54.Text = "Biceps"
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label39.Location = New System.Drawing.Point(8, 48)
        Me.Label39.Size = New System.Drawing.Size(197, 32)
        Me.Label39.Text = "Tap any muscle group to see the exercises for that muscle group."
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label40.ForeColor = System.Drawing.Color.Blue
        Me.Label40.Location = New System.Drawing.Point(8, 0)
        Me.Label40.Size = New System.Drawing.Size(192, 16)
        Me.Label40.Text = "Muscle Gain - 4 Day Split Routine"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(8, 14)
        Me.Label5.Size = New System.Drawing.Size(152, 18)
        Me.Label5.Text = "(German Volume Training) "
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(8, 14)
        Me.Label6.Size = New System.Drawing.Size(152, 18)
        Me.Label6.Text = "(German Volume Training) "
        '
        'fourday_gmv
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(250, 665)
        Me.Controls.Add(Me.panel_fourday_musclegain)
        Me.Controls.Add(Me.panel_fourday_musclegainB)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents panel_fourday_musclegain As System.Windows.Forms.Panel
    Friend WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents threeday_mg_box As System.Windows.Forms.Panel
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents panel_fourday_musclegainB As System.Windows.Forms.Panel
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents routineOverviewBtn As System.Windows.Forms.Button
    Friend WithEvents Button53 As System.Windows.Forms.Button
    Friend WithEvents Button54 As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbRoutines As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
