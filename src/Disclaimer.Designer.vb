Partial Class Disclaimer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents next_btn As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents disclaimerp1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents back_btn As System.Windows.Forms.PictureBox
    Friend WithEvents disclaimerp2 As System.Windows.Forms.Panel
    Friend WithEvents disclaimerp3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Disclaimer))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.disclaimerp1 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.next_btn = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.disclaimerp2 = New System.Windows.Forms.Panel()
        Me.back_btn = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.disclaimerp3 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MenuItem1.Text = "Home"
        Me.disclaimerp1.Controls.Add(Me.Label18)
        Me.disclaimerp1.Controls.Add(Me.next_btn)
        Me.disclaimerp1.Controls.Add(Me.Label2)
        Me.disclaimerp1.Controls.Add(Me.Label1)
        Me.disclaimerp1.Controls.Add(Me.Label86)
        Me.disclaimerp1.Location = New System.Drawing.Point(0, 16)
        Me.disclaimerp1.Size = New System.Drawing.Size(232, 256)
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.Point(8, 24)
        Me.Label18.Size = New System.Drawing.Size(72, 16)
        Me.Label18.Text = "(page 1 of 3)"
        Me.next_btn.Image = CType(resources.GetObject("next_btn.Image"), System.Drawing.Image)
        Me.next_btn.Location = New System.Drawing.Point(168, 8)
        Me.next_btn.Size = New System.Drawing.Size(56, 16)
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(8, 75)
        Me.Label2.Size = New System.Drawing.Size(216, 152)
        Me.Label2.Text = "Consult a qualified medical physician prior to beginning any type of exercise pro" & _
        "gram. Brightpath Fitness Labs is not responsible for any injuries or disabilit" & _
        "ies that may occur while using this system. The advice given by this program is " & _
        "in no way intended to supplement or replace the advice of a qualified medical ex" & _
        "pert. "
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Size = New System.Drawing.Size(216, 32)
        Me.Label1.Text = "Please read before using this system. "
        Me.Label86.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label86.ForeColor = System.Drawing.Color.Blue
        Me.Label86.Location = New System.Drawing.Point(8, 8)
        Me.Label86.Size = New System.Drawing.Size(80, 16)
        Me.Label86.Text = "Disclaimer"
        Me.disclaimerp2.Controls.Add(Me.back_btn)
        Me.disclaimerp2.Controls.Add(Me.Label3)
        Me.disclaimerp2.Controls.Add(Me.PictureBox1)
        Me.disclaimerp2.Controls.Add(Me.Label4)
        Me.disclaimerp2.Controls.Add(Me.Label5)
        Me.disclaimerp2.Controls.Add(Me.Label6)
        Me.disclaimerp2.Location = New System.Drawing.Point(0, 16)
        Me.disclaimerp2.Size = New System.Drawing.Size(232, 256)
        Me.back_btn.Image = CType(resources.GetObject("back_btn.Image"), System.Drawing.Image)
        Me.back_btn.Location = New System.Drawing.Point(112, 8)
        Me.back_btn.Size = New System.Drawing.Size(48, 16)
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(8, 24)
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.Text = "(page 2 of 3)"
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(168, 8)
        Me.PictureBox1.Size = New System.Drawing.Size(56, 16)
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(8, 130)
        Me.Label4.Size = New System.Drawing.Size(216, 96)
        Me.Label4.Text = "To the fullest extent permitted by law, Brightpath Fitness Labs shall not be lia" & _
        "ble for damages, costs, or losses of any nature arising from (a) any products or" & _
        " services obtained from this program; "
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(8, 48)
        Me.Label5.Size = New System.Drawing.Size(216, 80)
        Me.Label5.Text = "The information in this program should not be used to diagnose a health problem or" & _
        " disease, or to determine any health-related treatment program, including weight" & _
        " loss, diet or exercise. "
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.Text = "Disclaimer"
        Me.disclaimerp3.Controls.Add(Me.Label11)
        Me.disclaimerp3.Controls.Add(Me.PictureBox2)
        Me.disclaimerp3.Controls.Add(Me.Label7)
        Me.disclaimerp3.Controls.Add(Me.Label8)
        Me.disclaimerp3.Controls.Add(Me.Label9)
        Me.disclaimerp3.Controls.Add(Me.Label10)
        Me.disclaimerp3.Location = New System.Drawing.Point(0, 16)
        Me.disclaimerp3.Size = New System.Drawing.Size(232, 256)
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(8, 216)
        Me.Label11.Size = New System.Drawing.Size(216, 24)
        Me.Label11.Text = "Thank you."
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(112, 8)
        Me.PictureBox2.Size = New System.Drawing.Size(48, 16)
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(8, 24)
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.Text = "(page 3 of 3)"
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(8, 168)
        Me.Label8.Size = New System.Drawing.Size(216, 48)
        Me.Label8.Text = "Use of the Pocket Workout Wizard(TM) confirms your agreement to the above terms an" & _
        "d conditions. "
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(8, 48)
        Me.Label9.Size = New System.Drawing.Size(216, 120)
        Me.Label9.Text = "(b) the use or operation of this program; or (c) information displayed in this pr" & _
        "ogram, including direct, indirect, consequential, special, punitive, or incident" & _
        "al damages (even if Brightpath Fitness Labs has been advised of the possibilit" & _
        "y of such damages). "
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(8, 8)
        Me.Label10.Size = New System.Drawing.Size(80, 16)
        Me.Label10.Text = "Disclaimer"
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(330, 343)
        Me.Controls.Add(Me.disclaimerp1)
        Me.Controls.Add(Me.disclaimerp3)
        Me.Controls.Add(Me.disclaimerp2)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub

End Class
