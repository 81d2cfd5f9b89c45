Partial Class Bent_Over_Barbell_Rows
    Inherits System.Windows.Forms.Form

    Friend WithEvents label1 As System.Windows.Forms.Label

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)

    End Sub
    Friend WithEvents menuItem4a As MenuItem
    Friend WithEvents menuItem3a As MenuItem
    Friend WithEvents menuItem6a As MenuItem
    Friend WithEvents menuItem10a As MenuItem
    Friend WithEvents menuItem7a As MenuItem
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents menuItem8a As MenuItem
    Friend WithEvents menuItem9a As MenuItem
    Friend WithEvents Label9 As Label
    Friend WithEvents menuItem5a As MenuItem
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents menuItem1a As MenuItem
    Friend WithEvents menuItem2a As MenuItem
    Friend WithEvents mainMenu19 As MainMenu
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Panel_purpose_p1 As Panel
    Friend WithEvents equipmnent_variations As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents start_position_p1 As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents start_position_p2 As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents performance_p1 As Panel
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents Label8 As Label
    Friend WithEvents performance_p2 As Panel
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents purpose_label As Label
#Region " Windows Form Designer generated code "
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Bent_Over_Barbell_Rows))
        Me.menuItem4a = New System.Windows.Forms.MenuItem()
        Me.menuItem3a = New System.Windows.Forms.MenuItem()
        Me.menuItem6a = New System.Windows.Forms.MenuItem()
        Me.menuItem10a = New System.Windows.Forms.MenuItem()
        Me.menuItem7a = New System.Windows.Forms.MenuItem()
        Me.menuItem8a = New System.Windows.Forms.MenuItem()
        Me.menuItem9a = New System.Windows.Forms.MenuItem()
        Me.menuItem5a = New System.Windows.Forms.MenuItem()
        Me.mainMenu19 = New System.Windows.Forms.MainMenu()
        Me.menuItem1a = New System.Windows.Forms.MenuItem()
        Me.menuItem2a = New System.Windows.Forms.MenuItem()
        Me.label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel_purpose_p1 = New System.Windows.Forms.Panel()
        Me.purpose_label = New System.Windows.Forms.Label()
        Me.equipmnent_variations = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.start_position_p1 = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.start_position_p2 = New System.Windows.Forms.Panel()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.performance_p1 = New System.Windows.Forms.Panel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.performance_p2 = New System.Windows.Forms.Panel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.menuItem4a.Text = "SLOWER"
        Me.menuItem3a.Text = "PAUSE"
        Me.menuItem6a.MenuItems.Add(Me.menuItem10a)
        Me.menuItem6a.MenuItems.Add(Me.menuItem7a)
        Me.menuItem6a.MenuItems.Add(Me.menuItem8a)
        Me.menuItem6a.MenuItems.Add(Me.menuItem9a)
        Me.menuItem6a.Text = "ABOUT EXERCISE"
        Me.menuItem10a.Text = "Purpose"
        Me.menuItem7a.Text = "Equipment Variations"
        Me.menuItem8a.Text = "Starting position"
        Me.menuItem9a.Text = "Performance"
        Me.menuItem5a.Text = "CHANGE VIEW"
        Me.mainMenu19.MenuItems.Add(Me.menuItem1a)
        Me.mainMenu19.MenuItems.Add(Me.menuItem2a)
        Me.mainMenu19.MenuItems.Add(Me.menuItem6a)
        Me.menuItem1a.Text = "PLAY"
        Me.menuItem2a.MenuItems.Add(Me.menuItem3a)
        Me.menuItem2a.MenuItems.Add(Me.menuItem4a)
        Me.menuItem2a.MenuItems.Add(Me.menuItem5a)
        Me.menuItem2a.Text = "CONTROLS"
        Me.label1.ForeColor = System.Drawing.Color.Blue
        Me.label1.Location = New System.Drawing.Point(48, 0)
        Me.label1.Size = New System.Drawing.Size(136, 16)
        Me.label1.Text = "Bent-Over Barbell Rows"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(184, 0)
        Me.PictureBox1.Size = New System.Drawing.Size(56, 16)
        Me.Panel_purpose_p1.Controls.Add(purpose_label)
        Me.Panel_purpose_p1.Location = New System.Drawing.Point(8, 144)
        Me.Panel_purpose_p1.Size = New System.Drawing.Size(232, 144)
        Me.purpose_label.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.purpose_label.Location = New System.Drawing.Point(8, 16)
        Me.purpose_label.Size = New System.Drawing.Size(216, 104)
        Me.purpose_label.Text = "Purpose: This is a great exercise for adding thickness to the upper back. Second" & _
        "ary stress is placed on the traps, shoulders, arms and lower back muscle groups."
        Me.equipmnent_variations.Controls.Add(Label4)
        Me.equipmnent_variations.Location = New System.Drawing.Point(8, 144)
        Me.equipmnent_variations.Size = New System.Drawing.Size(232, 144)
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(8, 16)
        Me.Label4.Size = New System.Drawing.Size(208, 40)
        Me.Label4.Text = "Equipment variations: Barbell or smith machine."
        Me.start_position_p1.Controls.Add(PictureBox3)
        Me.start_position_p1.Controls.Add(Label5)
        Me.start_position_p1.Controls.Add(Label3)
        Me.start_position_p1.Location = New System.Drawing.Point(8, 144)
        Me.start_position_p1.Size = New System.Drawing.Size(232, 144)
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(168, 6)
        Me.PictureBox3.Size = New System.Drawing.Size(48, 16)
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(8, 8)
        Me.Label5.Size = New System.Drawing.Size(72, 20)
        Me.Label5.Text = "(page 1 of 2)"
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(8, 25)
        Me.Label3.Size = New System.Drawing.Size(208, 96)
        Me.Label3.Text = "Starting position: This exercise requires the use of a lifting belt in order to pr" & _
        "event lower back injuries. Bend over and grasp a barbell, using a slightly wider " & _
        "than shoulder-width overhand (i.e. palms down) grip."
        Me.start_position_p2.Controls.Add(PictureBox7)
        Me.start_position_p2.Controls.Add(Label6)
        Me.start_position_p2.Controls.Add(Label7)
        Me.start_position_p2.Location = New System.Drawing.Point(8, 144)
        Me.start_position_p2.Size = New System.Drawing.Size(232, 144)
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(168, 6)
        Me.PictureBox7.Size = New System.Drawing.Size(48, 16)
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Size = New System.Drawing.Size(72, 20)
        Me.Label6.Text = "(page 2 of 2)"
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(8, 25)
        Me.Label7.Size = New System.Drawing.Size(208, 112)
        Me.Label7.Text = "Position your upper body just above parallel to the floor. Keep your lower back t" & _
        "ight and slightly arched throughout the movement. Bend your knees slightly in or" & _
        "der to stabilize your body."
        Me.performance_p1.Controls.Add(PictureBox5)
        Me.performance_p1.Controls.Add(Label8)
        Me.performance_p1.Controls.Add(Label9)
        Me.performance_p1.Location = New System.Drawing.Point(8, 144)
        Me.performance_p1.Size = New System.Drawing.Size(232, 144)
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(168, 6)
        Me.PictureBox5.Size = New System.Drawing.Size(48, 16)
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(8, 8)
        Me.Label8.Size = New System.Drawing.Size(72, 20)
        Me.Label8.Text = "(page 1 of 2)"
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(8, 32)
        Me.Label9.Size = New System.Drawing.Size(208, 96)
        Me.Label9.Text = "Performance: Using a slow and controlled movement, pull the barbell strait upward" & _
        ", keeping it close to your body. Raise the barbell until the bar is at shoulder " & _
        "level. "
        Me.performance_p2.Controls.Add(PictureBox6)
        Me.performance_p2.Controls.Add(Label10)
        Me.performance_p2.Controls.Add(Label11)
        Me.performance_p2.Location = New System.Drawing.Point(8, 144)
        Me.performance_p2.Size = New System.Drawing.Size(232, 144)
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(168, 6)
        Me.PictureBox6.Size = New System.Drawing.Size(48, 16)
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(8, 8)
        Me.Label10.Size = New System.Drawing.Size(72, 20)
        Me.Label10.Text = "(page 2 of 2)"
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(8, 32)
        Me.Label11.Size = New System.Drawing.Size(208, 96)
        Me.Label11.Text = "Slowly lower the barbell back to the starting position. Repeat for the desired nu" & _
        "mber of repetitions."
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(266, 328)
        Me.Controls.Add(PictureBox1)
        Me.Controls.Add(label1)
        Me.Controls.Add(Panel_purpose_p1)
        Me.Controls.Add(performance_p1)
        Me.Controls.Add(start_position_p2)
        Me.Controls.Add(performance_p2)
        Me.Controls.Add(start_position_p1)
        Me.Controls.Add(equipmnent_variations)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Menu = Me.mainMenu19
        Me.Text = "Workout Wizard"

    End Sub
#End Region

End Class
