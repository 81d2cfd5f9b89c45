Partial Class journal_dates
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents wts_panel As System.Windows.Forms.Panel
    Friend WithEvents lvwOrder As System.Windows.Forms.ListView
    Friend WithEvents cmbDate As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.wts_panel = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmbDate = New System.Windows.Forms.ComboBox()
        Me.lvwOrder = New System.Windows.Forms.ListView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MenuItem1.Text = "Home"
        Me.wts_panel.Controls.Add(Me.TextBox1)
        Me.wts_panel.Controls.Add(Me.Label2)
        Me.wts_panel.Controls.Add(Me.Button1)
        Me.wts_panel.Controls.Add(Me.cmbDate)
        Me.wts_panel.Controls.Add(Me.lvwOrder)
        Me.wts_panel.Controls.Add(Me.Label1)
        Me.wts_panel.Location = New System.Drawing.Point(0, 16)
        Me.wts_panel.Size = New System.Drawing.Size(232, 256)
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox1.Location = New System.Drawing.Point(8, 58)
        Me.TextBox1.Size = New System.Drawing.Size(216, 21)
        Me.TextBox1.Text = ""
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(8, 35)
        Me.Label2.Size = New System.Drawing.Size(96, 18)
        Me.Label2.Text = "Select a Date:"
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button1.Location = New System.Drawing.Point(8, 82)
        Me.Button1.Size = New System.Drawing.Size(160, 20)
        Me.Button1.Text = "Update List | Refresh"
        Me.cmbDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.cmbDate.Location = New System.Drawing.Point(112, 32)
        Me.cmbDate.Size = New System.Drawing.Size(112, 23)
        Me.lvwOrder.Location = New System.Drawing.Point(8, 110)
        Me.lvwOrder.Size = New System.Drawing.Size(216, 140)
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(8, 0)
        Me.Label1.Size = New System.Drawing.Size(216, 20)
        Me.Label1.Text = "Training Journal - Workouts By Date"
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.Controls.Add(Me.wts_panel)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub

End Class
