<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class journal_erase_exercise
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.wts_panel = New System.Windows.Forms.Panel
        Me.cmbExercise = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmbDate = New System.Windows.Forms.ComboBox
        Me.lvwOrder = New System.Windows.Forms.ListView
        Me.Label1 = New System.Windows.Forms.Label
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MenuItem1.Text = "Home"
        Me.wts_panel.Controls.Add(Me.cmbExercise)
        Me.wts_panel.Controls.Add(Me.Label3)
        Me.wts_panel.Controls.Add(Me.Button2)
        Me.wts_panel.Controls.Add(Me.TextBox1)
        Me.wts_panel.Controls.Add(Me.Label2)
        Me.wts_panel.Controls.Add(Me.Button1)
        Me.wts_panel.Controls.Add(Me.cmbDate)
        Me.wts_panel.Controls.Add(Me.lvwOrder)
        Me.wts_panel.Controls.Add(Me.Label1)
        Me.wts_panel.Location = New System.Drawing.Point(0, 16)
        Me.wts_panel.Size = New System.Drawing.Size(232, 256)
        Me.cmbExercise.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.cmbExercise.Location = New System.Drawing.Point(104, 86)
        Me.cmbExercise.Size = New System.Drawing.Size(120, 23)
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(8, 88)
        Me.Label3.Size = New System.Drawing.Size(96, 18)
        Me.Label3.Text = "Select Exercise:"
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button2.Location = New System.Drawing.Point(144, 112)
        Me.Button2.Size = New System.Drawing.Size(80, 24)
        Me.Button2.Text = "Erase Entry"
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox1.Location = New System.Drawing.Point(8, 58)
        Me.TextBox1.Size = New System.Drawing.Size(216, 21)
        Me.TextBox1.Text = ""
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(8, 35)
        Me.Label2.Size = New System.Drawing.Size(88, 18)
        Me.Label2.Text = "Select a Date:"
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button1.Location = New System.Drawing.Point(8, 112)
        Me.Button1.Size = New System.Drawing.Size(132, 24)
        Me.Button1.Text = "Update List|Refresh"
        Me.cmbDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.cmbDate.Location = New System.Drawing.Point(112, 32)
        Me.cmbDate.Size = New System.Drawing.Size(112, 23)
        Me.lvwOrder.Location = New System.Drawing.Point(8, 144)
        Me.lvwOrder.Size = New System.Drawing.Size(216, 104)
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(8, 0)
        Me.Label1.Size = New System.Drawing.Size(200, 20)
        Me.Label1.Text = "Training Journal - Erasing Entries"
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(506, 597)
        Me.Controls.Add(Me.wts_panel)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents wts_panel As System.Windows.Forms.Panel
    Friend WithEvents lvwOrder As System.Windows.Forms.ListView
    Friend WithEvents cmbDate As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbExercise As System.Windows.Forms.ComboBox

End Class
