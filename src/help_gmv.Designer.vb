Partial Class help_gmv
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(help_gmv))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MenuItem1.Text = "Home"
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label86)
        Me.Panel1.Location = New System.Drawing.Point(0, 16)
        Me.Panel1.Size = New System.Drawing.Size(232, 256)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(184, 0)
        Me.PictureBox1.Size = New System.Drawing.Size(56, 16)
        Me.Label4.Location = New System.Drawing.Point(8, 156)
        Me.Label4.Size = New System.Drawing.Size(216, 32)
        Me.Label4.Text = "2) Move to the second exercise and perform 3 sets of 12-15 reps."
        Me.Label3.Location = New System.Drawing.Point(8, 120)
        Me.Label3.Size = New System.Drawing.Size(216, 32)
        Me.Label3.Text = "1) Perform 10 sets of 10 reps of the first exercise."
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline)
        Me.Label2.Location = New System.Drawing.Point(8, 94)
        Me.Label2.Size = New System.Drawing.Size(216, 24)
        Me.Label2.Text = "How To Do German Volume Training:"
        Me.Label1.Location = New System.Drawing.Point(8, 26)
        Me.Label1.Size = New System.Drawing.Size(208, 64)
        Me.Label1.Text = "Purpose: Gain muscle by performing a high volume of sets for the same muscle grou" & _
            "p."
        Me.Label86.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label86.ForeColor = System.Drawing.Color.Blue
        Me.Label86.Location = New System.Drawing.Point(16, 0)
        Me.Label86.Size = New System.Drawing.Size(168, 16)
        Me.Label86.Text = "German Volume Training"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(282, 700)
        Me.Controls.Add(Me.Panel1)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub
End Class
