Partial Public Class calf_exercises_all
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    MyBase.Dispose(disposing)
  End Sub

  Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
  Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents Button138 As System.Windows.Forms.Button
  Friend WithEvents Button140 As System.Windows.Forms.Button
  Friend WithEvents Button2 As System.Windows.Forms.Button
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
  Friend WithEvents Label87 As System.Windows.Forms.Label
  Friend WithEvents Label86 As System.Windows.Forms.Label

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(calf_exercises_all))
    Me.MainMenu1 = New System.Windows.Forms.MainMenu
    Me.MenuItem1 = New System.Windows.Forms.MenuItem
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.Button138 = New System.Windows.Forms.Button
    Me.Button140 = New System.Windows.Forms.Button
    Me.Button2 = New System.Windows.Forms.Button
    Me.PictureBox1 = New System.Windows.Forms.PictureBox
    Me.PictureBox2 = New System.Windows.Forms.PictureBox
    Me.PictureBox3 = New System.Windows.Forms.PictureBox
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
    Me.Panel1.Controls.Add(Me.PictureBox3)
    Me.Panel1.Controls.Add(Me.PictureBox2)
    Me.Panel1.Controls.Add(Me.PictureBox1)
    Me.Panel1.Controls.Add(Me.Button2)
    Me.Panel1.Controls.Add(Me.Button140)
    Me.Panel1.Controls.Add(Me.Button138)
    Me.Panel1.Controls.Add(Me.Label87)
    Me.Panel1.Controls.Add(Me.Label86)
    Me.Panel1.Location = New System.Drawing.Point(0, 16)
    Me.Panel1.Size = New System.Drawing.Size(232, 256)
    '
    'Button138
    '
    Me.Button138.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
    Me.Button138.Location = New System.Drawing.Point(8, 80)
    Me.Button138.Size = New System.Drawing.Size(176, 24)
    Me.Button138.Text = "Standing Calf Raises"
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.Location = New System.Drawing.Point(192, 82)
    Me.PictureBox1.Size = New System.Drawing.Size(25, 22)
    '
    'Button140
    '
    Me.Button140.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
    Me.Button140.Location = New System.Drawing.Point(8, 112)
    Me.Button140.Size = New System.Drawing.Size(176, 24)
    Me.Button140.Text = "Seated Calf Raises"
    '
    'PictureBox2
    '
    Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
    Me.PictureBox2.Location = New System.Drawing.Point(192, 114)
    Me.PictureBox2.Size = New System.Drawing.Size(25, 22)
    '
    'Button2
    '
    Me.Button2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
    Me.Button2.Location = New System.Drawing.Point(8, 144)
    Me.Button2.Size = New System.Drawing.Size(176, 24)
    Me.Button2.Text = "One-leg Dumbbell Calf Raises"
    '
    'PictureBox3
    '
    Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
    Me.PictureBox3.Location = New System.Drawing.Point(192, 146)
    Me.PictureBox3.Size = New System.Drawing.Size(25, 22)
    '
    'Label87
    '
    Me.Label87.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
    Me.Label87.Location = New System.Drawing.Point(8, 25)
    Me.Label87.Size = New System.Drawing.Size(203, 52)
    Me.Label87.Text = "Tap on any exercise to view a demonstration. Tap a worksheet to make a journal en" & _
      "try."
    '
    'Label86
    '
    Me.Label86.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
    Me.Label86.ForeColor = System.Drawing.Color.Blue
    Me.Label86.Location = New System.Drawing.Point(11, 0)
    Me.Label86.Size = New System.Drawing.Size(192, 16)
    Me.Label86.Text = "Calf Exercises"
    Me.Label86.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'calf_exercises_all
    '
    Me.BackColor = System.Drawing.Color.White
    Me.ClientSize = New System.Drawing.Size(282, 475)
    Me.Controls.Add(Me.Panel1)
    Me.Menu = Me.MainMenu1
    Me.Text = "Workout Wizard"

  End Sub

End Class
