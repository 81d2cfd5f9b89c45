<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class GermanVolumeTraining
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.panel_threeday1_musclegain = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbRoutines = New System.Windows.Forms.ComboBox
        Me.routineOverviewBtn = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button34 = New System.Windows.Forms.Button
        Me.Button35 = New System.Windows.Forms.Button
        Me.Button36 = New System.Windows.Forms.Button
        Me.Button37 = New System.Windows.Forms.Button
        Me.Button38 = New System.Windows.Forms.Button
        Me.Button39 = New System.Windows.Forms.Button
        Me.Button42 = New System.Windows.Forms.Button
        Me.Button43 = New System.Windows.Forms.Button
        Me.Button44 = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MenuItem1.Text = "Home"
        Me.panel_threeday1_musclegain.Controls.Add(Me.Label4)
        Me.panel_threeday1_musclegain.Controls.Add(Me.cmbRoutines)
        Me.panel_threeday1_musclegain.Controls.Add(Me.routineOverviewBtn)
        Me.panel_threeday1_musclegain.Controls.Add(Me.Panel1)
        Me.panel_threeday1_musclegain.Controls.Add(Me.Label34)
        Me.panel_threeday1_musclegain.Controls.Add(Me.Label35)
        Me.panel_threeday1_musclegain.Location = New System.Drawing.Point(0, 16)
        Me.panel_threeday1_musclegain.Size = New System.Drawing.Size(232, 256)
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(11, 14)
        Me.Label4.Size = New System.Drawing.Size(152, 20)
        Me.Label4.Text = "(German Volume Training) "
        Me.cmbRoutines.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.cmbRoutines.Location = New System.Drawing.Point(11, 98)
        Me.cmbRoutines.Size = New System.Drawing.Size(182, 23)
        Me.routineOverviewBtn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.routineOverviewBtn.Location = New System.Drawing.Point(11, 68)
        Me.routineOverviewBtn.Size = New System.Drawing.Size(182, 22)
        Me.routineOverviewBtn.Text = "Routine Overview "
        Me.Panel1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Button34)
        Me.Panel1.Controls.Add(Me.Button35)
        Me.Panel1.Controls.Add(Me.Button36)
        Me.Panel1.Controls.Add(Me.Button37)
        Me.Panel1.Controls.Add(Me.Button38)
        Me.Panel1.Controls.Add(Me.Button39)
        Me.Panel1.Controls.Add(Me.Button42)
        Me.Panel1.Controls.Add(Me.Button43)
        Me.Panel1.Controls.Add(Me.Button44)
        Me.Panel1.Location = New System.Drawing.Point(3, 125)
        Me.Panel1.Size = New System.Drawing.Size(226, 128)
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(155, 5)
        Me.Label3.Size = New System.Drawing.Size(62, 20)
        Me.Label3.Text = "Day 3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(82, 5)
        Me.Label2.Size = New System.Drawing.Size(62, 20)
        Me.Label2.Text = "Day 2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(6, 5)
        Me.Label1.Size = New System.Drawing.Size(62, 20)
        Me.Label1.Text = "Day 1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button34.Location = New System.Drawing.Point(155, 93)
        Me.Button34.Size = New System.Drawing.Size(66, 30)
        Me.Button34.Text = "Triceps"
        Me.Button35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button35.Location = New System.Drawing.Point(155, 61)
        Me.Button35.Size = New System.Drawing.Size(66, 30)
        Me.Button35.Text = "Biceps"
        Me.Button36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button36.Location = New System.Drawing.Point(155, 29)
        Me.Button36.Size = New System.Drawing.Size(66, 30)
        Me.Button36.Text = "Back"
        Me.Button37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button37.Location = New System.Drawing.Point(77, 93)
        Me.Button37.Size = New System.Drawing.Size(76, 30)
        Me.Button37.Text = "Abs"
        Me.Button38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button38.Location = New System.Drawing.Point(77, 61)
        Me.Button38.Size = New System.Drawing.Size(76, 30)
        Me.Button38.Text = "Hamstrings"
        Me.Button39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button39.Location = New System.Drawing.Point(77, 29)
        Me.Button39.Size = New System.Drawing.Size(76, 30)
        Me.Button39.Text = "Quadriceps"
        Me.Button42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button42.Location = New System.Drawing.Point(3, 93)
        Me.Button42.Size = New System.Drawing.Size(72, 30)
        Me.Button42.Text = "Calves"
        Me.Button43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button43.Location = New System.Drawing.Point(3, 61)
        Me.Button43.Size = New System.Drawing.Size(72, 30)
        Me.Button43.Text = "Shoulders"
        Me.Button44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button44.Location = New System.Drawing.Point(3, 29)
        Me.Button44.Size = New System.Drawing.Size(72, 30)
        Me.Button44.Text = "Chest"
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label34.Location = New System.Drawing.Point(11, 34)
        Me.Label34.Size = New System.Drawing.Size(197, 32)
        Me.Label34.Text = "Tap any muscle group to see the exercises for that muscle group."
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label35.ForeColor = System.Drawing.Color.Blue
        Me.Label35.Location = New System.Drawing.Point(11, 0)
        Me.Label35.Size = New System.Drawing.Size(192, 16)
        Me.Label35.Text = "Muscle Gain - 3 Day Split Routine"
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(234, 397)
        Me.Controls.Add(Me.panel_threeday1_musclegain)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
#End Region

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents panel_threeday1_musclegain As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbRoutines As System.Windows.Forms.ComboBox
    Friend WithEvents routineOverviewBtn As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
