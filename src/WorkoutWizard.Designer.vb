Partial Public Class WorkoutWizard
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1_home As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents logs As System.Windows.Forms.PictureBox
    Friend WithEvents anatomy As System.Windows.Forms.PictureBox
    Friend WithEvents shaping As System.Windows.Forms.PictureBox
    Friend WithEvents muscle_gain As System.Windows.Forms.PictureBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)

    End Sub

    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(WorkoutWizard))
        Me.Panel1_home = New System.Windows.Forms.Panel
        Me.Label32 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.logs = New System.Windows.Forms.PictureBox
        Me.anatomy = New System.Windows.Forms.PictureBox
        Me.shaping = New System.Windows.Forms.PictureBox
        Me.muscle_gain = New System.Windows.Forms.PictureBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        '
        'Panel1_home
        '
        Me.Panel1_home.Controls.Add(Me.Label32)
        Me.Panel1_home.Controls.Add(Me.PictureBox4)
        Me.Panel1_home.Controls.Add(Me.logs)
        Me.Panel1_home.Controls.Add(Me.anatomy)
        Me.Panel1_home.Controls.Add(Me.shaping)
        Me.Panel1_home.Controls.Add(Me.muscle_gain)
        Me.Panel1_home.Location = New System.Drawing.Point(0, 4)
        Me.Panel1_home.Size = New System.Drawing.Size(232, 270)
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(8, 25)
        Me.Label32.Size = New System.Drawing.Size(224, 15)
        Me.Label32.Text = "What would you like to do today?"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(48, 0)
        Me.PictureBox4.Size = New System.Drawing.Size(144, 18)
        '
        'logs
        '
        Me.logs.Image = CType(resources.GetObject("logs.Image"), System.Drawing.Image)
        Me.logs.Location = New System.Drawing.Point(120, 148)
        Me.logs.Size = New System.Drawing.Size(105, 104)
        '
        'anatomy
        '
        Me.anatomy.Image = CType(resources.GetObject("anatomy.Image"), System.Drawing.Image)
        Me.anatomy.Location = New System.Drawing.Point(8, 148)
        Me.anatomy.Size = New System.Drawing.Size(105, 105)
        '
        'shaping
        '
        Me.shaping.Image = CType(resources.GetObject("shaping.Image"), System.Drawing.Image)
        Me.shaping.Location = New System.Drawing.Point(120, 45)
        Me.shaping.Size = New System.Drawing.Size(105, 105)
        '
        'muscle_gain
        '
        Me.muscle_gain.Image = CType(resources.GetObject("muscle_gain.Image"), System.Drawing.Image)
        Me.muscle_gain.Location = New System.Drawing.Point(8, 45)
        Me.muscle_gain.Size = New System.Drawing.Size(105, 105)
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem7)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem6)
        '
        'MenuItem1
        '
        Me.MenuItem1.Enabled = False
        Me.MenuItem1.Text = "Home"
        '
        'MenuItem2
        '
        Me.MenuItem2.MenuItems.Add(Me.MenuItem3)
        Me.MenuItem2.MenuItems.Add(Me.MenuItem4)
        Me.MenuItem2.MenuItems.Add(Me.MenuItem9)
        Me.MenuItem2.MenuItems.Add(Me.MenuItem10)
        Me.MenuItem2.MenuItems.Add(Me.MenuItem11)
        Me.MenuItem2.MenuItems.Add(Me.MenuItem5)
        Me.MenuItem2.Text = "Options"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "Muscle Gain"
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "Shaping and Toning"
        '
        'MenuItem9
        '
        Me.MenuItem9.Text = "-"
        '
        'MenuItem10
        '
        Me.MenuItem10.Text = "Anatomy Chart"
        '
        'MenuItem11
        '
        Me.MenuItem11.Text = "-"
        '
        'MenuItem5
        '
        Me.MenuItem5.Text = "Training Journal"
        '
        'MenuItem7
        '
        Me.MenuItem7.MenuItems.Add(Me.MenuItem12)
        Me.MenuItem7.MenuItems.Add(Me.MenuItem13)
        Me.MenuItem7.MenuItems.Add(Me.MenuItem14)
        Me.MenuItem7.MenuItems.Add(Me.MenuItem8)
        Me.MenuItem7.Text = "Help"
        '
        'MenuItem12
        '
        Me.MenuItem12.Text = "Moving Around The Program"
        '
        'MenuItem13
        '
        Me.MenuItem13.Text = "Saving Your Workouts"
        '
        'MenuItem14
        '
        Me.MenuItem14.Text = "Viewing Your Workouts"
        '
        'MenuItem8
        '
        Me.MenuItem8.Text = "About S.F.L."
        '
        'MenuItem6
        '
        Me.MenuItem6.Text = "Disclaimer"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(8, 255)
        Me.Label1.Size = New System.Drawing.Size(216, 17)
        Me.Label1.Text = "© 2005 Sample Fitness Labs"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'WorkoutWizard
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(234, 343)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1_home)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Workout Wizard"

    End Sub

End Class
