Partial Public Class Bench_Kickbacks
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents menuItem4a As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem3a As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem6a As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem10a As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem7a As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem8a As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem9a As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem5a As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem1a As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem2a As System.Windows.Forms.MenuItem
    Friend WithEvents mainMenu19 As System.Windows.Forms.MainMenu
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_purpose_p1 As System.Windows.Forms.Panel
    Friend WithEvents equipmnent_variations As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents start_position_p1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents start_position_p2 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents performance_p1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents performance_p2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents purpose_label As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
      Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Bench_Kickbacks))
      Me.menuItem4a = New System.Windows.Forms.MenuItem
      Me.menuItem3a = New System.Windows.Forms.MenuItem
      Me.menuItem6a = New System.Windows.Forms.MenuItem
      Me.menuItem10a = New System.Windows.Forms.MenuItem
      Me.menuItem7a = New System.Windows.Forms.MenuItem
      Me.menuItem8a = New System.Windows.Forms.MenuItem
      Me.menuItem9a = New System.Windows.Forms.MenuItem
      Me.menuItem5a = New System.Windows.Forms.MenuItem
      Me.mainMenu19 = New System.Windows.Forms.MainMenu
      Me.menuItem1a = New System.Windows.Forms.MenuItem
      Me.menuItem2a = New System.Windows.Forms.MenuItem
      Me.label1 = New System.Windows.Forms.Label
      Me.PictureBox1 = New System.Windows.Forms.PictureBox
      Me.Panel_purpose_p1 = New System.Windows.Forms.Panel
      Me.purpose_label = New System.Windows.Forms.Label
      Me.equipmnent_variations = New System.Windows.Forms.Panel
      Me.Label4 = New System.Windows.Forms.Label
      Me.start_position_p1 = New System.Windows.Forms.Panel
      Me.PictureBox3 = New System.Windows.Forms.PictureBox
      Me.Label5 = New System.Windows.Forms.Label
      Me.Label3 = New System.Windows.Forms.Label
      Me.start_position_p2 = New System.Windows.Forms.Panel
      Me.PictureBox7 = New System.Windows.Forms.PictureBox
      Me.Label6 = New System.Windows.Forms.Label
      Me.Label7 = New System.Windows.Forms.Label
      Me.performance_p1 = New System.Windows.Forms.Panel
      Me.PictureBox5 = New System.Windows.Forms.PictureBox
      Me.Label8 = New System.Windows.Forms.Label
      Me.Label9 = New System.Windows.Forms.Label
      Me.performance_p2 = New System.Windows.Forms.Panel
      Me.PictureBox6 = New System.Windows.Forms.PictureBox
      Me.Label10 = New System.Windows.Forms.Label
      Me.Label11 = New System.Windows.Forms.Label
    '
    'menuItem4a
    '
    Me.menuItem4a.Text = "SLOWER"
    '
    'menuItem3a
    '
    Me.menuItem3a.Text = "PAUSE"
    '
    'menuItem6a
    '
    Me.menuItem6a.MenuItems.Add(Me.menuItem10a)
    Me.menuItem6a.MenuItems.Add(Me.menuItem7a)
    Me.menuItem6a.MenuItems.Add(Me.menuItem8a)
    Me.menuItem6a.MenuItems.Add(Me.menuItem9a)
    Me.menuItem6a.Text = "ABOUT EXERCISE"
    '
    'menuItem10a
    '
    Me.menuItem10a.Text = "Purpose"
    '
    'menuItem7a
    '
    Me.menuItem7a.Text = "Equipment Variations"
    '
    'menuItem8a
    '
    Me.menuItem8a.Text = "Starting position"
    '
    'menuItem9a
    '
    Me.menuItem9a.Text = "Performance"
    '
    'menuItem5a
    '
    Me.menuItem5a.Text = "CHANGE VIEW"
    '
    'mainMenu19
    '
    Me.mainMenu19.MenuItems.Add(Me.menuItem1a)
    Me.mainMenu19.MenuItems.Add(Me.menuItem2a)
    Me.mainMenu19.MenuItems.Add(Me.menuItem6a)
    '
    'menuItem1a
    '
    Me.menuItem1a.Text = "PLAY"
    '
    'menuItem2a
    '
    Me.menuItem2a.MenuItems.Add(Me.menuItem3a)
    Me.menuItem2a.MenuItems.Add(Me.menuItem4a)
    Me.menuItem2a.MenuItems.Add(Me.menuItem5a)
    Me.menuItem2a.Text = "CONTROLS"
    '
    'label1
    '
    Me.label1.ForeColor = System.Drawing.Color.Blue
    Me.label1.Location = New System.Drawing.Point(48, 0)
    Me.label1.Size = New System.Drawing.Size(136, 16)
    Me.label1.Text = "Bench Kickbacks"
    Me.label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.Location = New System.Drawing.Point(184, 0)
    Me.PictureBox1.Size = New System.Drawing.Size(56, 16)
    '
    'Panel_purpose_p1
    '
    Me.Panel_purpose_p1.Controls.Add(Me.purpose_label)
    Me.Panel_purpose_p1.Location = New System.Drawing.Point(8, 144)
    Me.Panel_purpose_p1.Size = New System.Drawing.Size(232, 144)
    '
    'purpose_label
    '
    Me.purpose_label.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
    Me.purpose_label.Location = New System.Drawing.Point(8, 16)
    Me.purpose_label.Size = New System.Drawing.Size(216, 104)
    Me.purpose_label.Text = "Purpose: Emphasis is placed on the gluteus maximus (i.e. buttocks)."
    '
    'equipmnent_variations
    '
    Me.equipmnent_variations.Controls.Add(Me.Label4)
    Me.equipmnent_variations.Location = New System.Drawing.Point(8, 144)
    Me.equipmnent_variations.Size = New System.Drawing.Size(232, 144)
    '
    'Label4
    '
    Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
    Me.Label4.Location = New System.Drawing.Point(8, 16)
    Me.Label4.Size = New System.Drawing.Size(208, 40)
    Me.Label4.Text = "Equipment variations: Flat bench or floor mat."
    '
    'start_position_p1
    '
    Me.start_position_p1.Controls.Add(Me.PictureBox3)
    Me.start_position_p1.Controls.Add(Me.Label5)
    Me.start_position_p1.Controls.Add(Me.Label3)
    Me.start_position_p1.Location = New System.Drawing.Point(8, 144)
    Me.start_position_p1.Size = New System.Drawing.Size(232, 144)
    '
    'PictureBox3
    '
    Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
    Me.PictureBox3.Location = New System.Drawing.Point(168, 6)
    Me.PictureBox3.Size = New System.Drawing.Size(48, 16)
    '
    'Label5
    '
    Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
    Me.Label5.Location = New System.Drawing.Point(8, 8)
    Me.Label5.Size = New System.Drawing.Size(72, 20)
    Me.Label5.Text = "(page 1 of 2)"
    '
    'Label3
    '
    Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
    Me.Label3.Location = New System.Drawing.Point(8, 25)
    Me.Label3.Size = New System.Drawing.Size(208, 96)
    Me.Label3.Text = "Starting position: Position your body in a kneeling position on a flat bench. Gras" & _
        "p the bench with your hands in order to keep your body stabilized throughout the" & _
        " movement."
    '
    'start_position_p2
    '
    Me.start_position_p2.Controls.Add(Me.PictureBox7)
    Me.start_position_p2.Controls.Add(Me.Label6)
    Me.start_position_p2.Controls.Add(Me.Label7)
    Me.start_position_p2.Location = New System.Drawing.Point(8, 144)
    Me.start_position_p2.Size = New System.Drawing.Size(232, 144)
    '
    'PictureBox7
    '
    Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
    Me.PictureBox7.Location = New System.Drawing.Point(168, 6)
    Me.PictureBox7.Size = New System.Drawing.Size(48, 16)
    '
    'Label6
    '
    Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
    Me.Label6.Location = New System.Drawing.Point(8, 8)
    Me.Label6.Size = New System.Drawing.Size(72, 20)
    Me.Label6.Text = "(page 2 of 2)"
    '
    'Label7
    '
    Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
    Me.Label7.Location = New System.Drawing.Point(8, 25)
    Me.Label7.Size = New System.Drawing.Size(208, 112)
    Me.Label7.Text = "Your back should be slightly above parallel to the floor, with your head up. Brin" & _
        "g one leg up toward your chest."
    '
    'performance_p1
    '
    Me.performance_p1.Controls.Add(Me.PictureBox5)
    Me.performance_p1.Controls.Add(Me.Label8)
    Me.performance_p1.Controls.Add(Me.Label9)
    Me.performance_p1.Location = New System.Drawing.Point(8, 144)
    Me.performance_p1.Size = New System.Drawing.Size(232, 144)
    '
    'PictureBox5
    '
    Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
    Me.PictureBox5.Location = New System.Drawing.Point(168, 6)
    Me.PictureBox5.Size = New System.Drawing.Size(48, 16)
    '
    'Label8
    '
    Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
    Me.Label8.Location = New System.Drawing.Point(8, 8)
    Me.Label8.Size = New System.Drawing.Size(72, 20)
    Me.Label8.Text = "(page 1 of 2)"
    '
    'Label9
    '
    Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
    Me.Label9.Location = New System.Drawing.Point(8, 32)
    Me.Label9.Size = New System.Drawing.Size(208, 96)
    Me.Label9.Text = "Performance: Using a slow and controlled movement, kick the working leg up and ba" & _
        "ck as high as possible. Focus on contracting the buttocks at the top of the move" & _
        "ment. Bring the leg back down, "
    '
    'performance_p2
    '
    Me.performance_p2.Controls.Add(Me.PictureBox6)
    Me.performance_p2.Controls.Add(Me.Label10)
    Me.performance_p2.Controls.Add(Me.Label11)
    Me.performance_p2.Location = New System.Drawing.Point(8, 144)
    Me.performance_p2.Size = New System.Drawing.Size(232, 144)
    '
    'PictureBox6
    '
    Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
    Me.PictureBox6.Location = New System.Drawing.Point(168, 6)
    Me.PictureBox6.Size = New System.Drawing.Size(48, 16)
    '
    'Label10
    '
    Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
    Me.Label10.Location = New System.Drawing.Point(8, 8)
    Me.Label10.Size = New System.Drawing.Size(72, 20)
    Me.Label10.Text = "(page 2 of 2)"
    '
    'Label11
    '
    Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
    Me.Label11.Location = New System.Drawing.Point(8, 32)
    Me.Label11.Size = New System.Drawing.Size(208, 96)
    Me.Label11.Text = "making sure to keep it from touching the bench when returning to the starting pos" & _
        "ition. Repeat the movement for the desired number of repetitions and then perfo" & _
        "rm it for the other leg."
    '
    'Bench_Kickbacks
    '
    Me.BackColor = System.Drawing.Color.White
    Me.ClientSize = New System.Drawing.Size(586, 664)
    Me.Controls.Add(Me.PictureBox1)
    Me.Controls.Add(Me.label1)
    Me.Controls.Add(Me.Panel_purpose_p1)
    Me.Controls.Add(Me.performance_p1)
    Me.Controls.Add(Me.start_position_p2)
    Me.Controls.Add(Me.performance_p2)
    Me.Controls.Add(Me.start_position_p1)
    Me.Controls.Add(Me.equipmnent_variations)
    Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
    Me.Menu = Me.mainMenu19
    Me.Text = "Workout Wizard"

  End Sub
End Class
