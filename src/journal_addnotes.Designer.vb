Partial Class journal_addnotes
    Inherits System.Windows.Forms.Form

    Friend WithEvents date_panel As System.Windows.Forms.Panel
    Friend WithEvents notes_panel As System.Windows.Forms.Panel

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Worsheetbtn As System.Windows.Forms.Button
    Friend WithEvents cmbDate As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lvwOrder As System.Windows.Forms.ListView
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.date_panel = New System.Windows.Forms.Panel
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Worsheetbtn = New System.Windows.Forms.Button
        Me.cmbDate = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lvwOrder = New System.Windows.Forms.ListView
        Me.notes_panel = New System.Windows.Forms.Panel
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        '
        'date_panel
        '
        Me.date_panel.Controls.Add(Me.TextBox1)
        Me.date_panel.Controls.Add(Me.Label2)
        Me.date_panel.Controls.Add(Me.Button1)
        Me.date_panel.Controls.Add(Me.Worsheetbtn)
        Me.date_panel.Controls.Add(Me.cmbDate)
        Me.date_panel.Controls.Add(Me.Label1)
        Me.date_panel.Controls.Add(Me.lvwOrder)
        Me.date_panel.Location = New System.Drawing.Point(0, 16)
        Me.date_panel.Size = New System.Drawing.Size(232, 256)
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox1.Location = New System.Drawing.Point(8, 64)
        Me.TextBox1.Size = New System.Drawing.Size(216, 21)
        Me.TextBox1.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Size = New System.Drawing.Size(128, 20)
        Me.Label2.Text = "Please Select A Date:"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button1.Location = New System.Drawing.Point(8, 96)
        Me.Button1.Size = New System.Drawing.Size(136, 24)
        Me.Button1.Text = "Update List | Refresh"
        '
        'Worsheetbtn
        '
        Me.Worsheetbtn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Worsheetbtn.Location = New System.Drawing.Point(147, 96)
        Me.Worsheetbtn.Size = New System.Drawing.Size(77, 24)
        Me.Worsheetbtn.Text = "Add Notes"
        '
        'cmbDate
        '
        Me.cmbDate.Location = New System.Drawing.Point(144, 28)
        Me.cmbDate.Size = New System.Drawing.Size(80, 22)
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(8, 0)
        Me.Label1.Size = New System.Drawing.Size(184, 20)
        Me.Label1.Text = "Training Journal - Adding Notes"
        '
        'lvwOrder
        '
        Me.lvwOrder.Location = New System.Drawing.Point(8, 136)
        Me.lvwOrder.Size = New System.Drawing.Size(216, 112)
        '
        'notes_panel
        '
        Me.notes_panel.Controls.Add(Me.Button4)
        Me.notes_panel.Controls.Add(Me.Label3)
        Me.notes_panel.Controls.Add(Me.Button3)
        Me.notes_panel.Controls.Add(Me.Button2)
        Me.notes_panel.Controls.Add(Me.TextBox2)
        Me.notes_panel.Location = New System.Drawing.Point(0, 16)
        Me.notes_panel.Size = New System.Drawing.Size(232, 256)
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button4.Location = New System.Drawing.Point(138, 140)
        Me.Button4.Size = New System.Drawing.Size(42, 24)
        Me.Button4.Text = "CLR"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(6, 0)
        Me.Label3.Size = New System.Drawing.Size(200, 16)
        Me.Label3.Text = "Enter your notes in the box below."
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button3.Location = New System.Drawing.Point(6, 140)
        Me.Button3.Size = New System.Drawing.Size(130, 24)
        Me.Button3.Text = "Select Another Date"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button2.Location = New System.Drawing.Point(182, 140)
        Me.Button2.Size = New System.Drawing.Size(43, 24)
        Me.Button2.Text = "Save"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox2.Location = New System.Drawing.Point(8, 22)
        Me.TextBox2.Multiline = True
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox2.Size = New System.Drawing.Size(216, 112)
        Me.TextBox2.Text = ""
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Home"
        '
        'journal_addnotes
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(386, 437)
        Me.Controls.Add(Me.date_panel)
        Me.Controls.Add(Me.notes_panel)
        Me.Menu = Me.MainMenu1

    End Sub

End Class
