Partial Public Class Dumbbell_Leg_Curls
    Inherits System.Windows.Forms.Form


#Region "form property declarations"
#Region "label property declarations"
    Friend WithEvents label1 As System.Windows.Forms.Label
#End Region

#Region "Panel property declarations"
#Region "Panel_purpose_p1 "
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_purpose_p1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents purpose_label As System.Windows.Forms.Label
    Friend WithEvents equipmnent_variations As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents start_position_p1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents start_position_p2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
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
    Friend WithEvents Panel_purpose_p2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
#End Region
#End Region

#Region "menuitem property declarations"
#Region "Change exercise"
    Friend WithEvents menuItem4a As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem3a As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem6a As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem10a As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem7a As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem8a As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem9a As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem5a As System.Windows.Forms.MenuItem
    Friend WithEvents mainMenu19 As System.Windows.Forms.MainMenu
    Friend WithEvents menuItem1a As System.Windows.Forms.MenuItem
    Friend WithEvents menuItem2a As System.Windows.Forms.MenuItem
#End Region
#End Region

#End Region


    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)

        MyBase.Dispose(disposing)

    End Sub


#Region "form auto-generated code"


    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Dumbbell_Leg_Curls))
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
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.Label15 = New System.Windows.Forms.Label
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
        Me.Panel_purpose_p2 = New System.Windows.Forms.Panel
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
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
        Me.label1.Text = "Dumbbell Leg Curls"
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
        Me.Panel_purpose_p1.Controls.Add(Me.PictureBox9)
        Me.Panel_purpose_p1.Controls.Add(Me.Label15)
        Me.Panel_purpose_p1.Controls.Add(Me.purpose_label)
        Me.Panel_purpose_p1.Location = New System.Drawing.Point(8, 144)
        Me.Panel_purpose_p1.Size = New System.Drawing.Size(232, 144)
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(168, 6)
        Me.PictureBox9.Size = New System.Drawing.Size(48, 16)
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(8, 8)
        Me.Label15.Size = New System.Drawing.Size(72, 20)
        Me.Label15.Text = "(page 1 of 2)"
        '
        'purpose_label
        '
        Me.purpose_label.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.purpose_label.Location = New System.Drawing.Point(8, 32)
        Me.purpose_label.Size = New System.Drawing.Size(216, 88)
        Me.purpose_label.Text = "Purpose: Isolate and develop the hamstrings. There is minimum secondary involvemen" & _
            "t of other muscle groups during this exercise. (Note: Using a leg curl machine i" & _
            "s recommended since"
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
        Me.Label4.Size = New System.Drawing.Size(208, 48)
        Me.Label4.Text = "Equipment variations: Lying leg curl machine,  standing leg curl machine or dumbb" & _
            "ell (between feet)."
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
        Me.Label3.Size = New System.Drawing.Size(216, 96)
        Me.Label3.Text = "Starting position: Lie face down on a decline bench. Your head should be pointing" & _
            " toward the high end of the bench. Allow your training partner to place the dumb" & _
            "bell between your feet. Use extreme caution when"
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
        Me.Label7.Text = "performing this movement, making sure that you have a firm hold of the dumbbell be" & _
            "tween your feet throughout the entire movement. Grasp the top of the decline ben" & _
            "ch in order to stabilize your body."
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
        Me.Label9.Location = New System.Drawing.Point(8, 25)
        Me.Label9.Size = New System.Drawing.Size(216, 100)
        Me.Label9.Text = "Performance: Using the strength in your hamstrings, slowly curl your legs up towar" & _
            "d your glutes. Pause for 1-2 seconds at the top of the movement and focus on con" & _
            "tracting your hamstrings as hard as possible. "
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
        Me.Label11.Location = New System.Drawing.Point(8, 25)
        Me.Label11.Size = New System.Drawing.Size(216, 112)
        Me.Label11.Text = "Slowly return to the starting position. Repeat for the desired number of repetiti" & _
            "ons."
        '
        'Panel_purpose_p2
        '
        Me.Panel_purpose_p2.Controls.Add(Me.PictureBox8)
        Me.Panel_purpose_p2.Controls.Add(Me.Label14)
        Me.Panel_purpose_p2.Controls.Add(Me.Label13)
        Me.Panel_purpose_p2.Location = New System.Drawing.Point(8, 144)
        Me.Panel_purpose_p2.Size = New System.Drawing.Size(232, 144)
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(168, 6)
        Me.PictureBox8.Size = New System.Drawing.Size(48, 16)
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(8, 8)
        Me.Label14.Size = New System.Drawing.Size(72, 20)
        Me.Label14.Text = "(page 2 of 2)"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(8, 32)
        Me.Label13.Size = New System.Drawing.Size(216, 88)
        Me.Label13.Text = "it allows for a more complete range of motion during the exercise. However, if you" & _
            " do not have access to a leg curl machine, this is a very good alternative.)"
        '
        'Dumbbell_Leg_Curls
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(362, 344)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.Panel_purpose_p1)
        Me.Controls.Add(Me.performance_p2)
        Me.Controls.Add(Me.performance_p1)
        Me.Controls.Add(Me.start_position_p2)
        Me.Controls.Add(Me.start_position_p1)
        Me.Controls.Add(Me.equipmnent_variations)
        Me.Controls.Add(Me.Panel_purpose_p2)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Menu = Me.mainMenu19
        Me.Text = "Workout Wizard"

    End Sub
#End Region

End Class
