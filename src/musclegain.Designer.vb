Partial Class musclegain
    Inherits System.Windows.Forms.Form

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel_musclegain As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.Panel_musclegain = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label52 = New System.Windows.Forms.Label
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MenuItem1.Text = "Home"
        Me.Panel_musclegain.Controls.Add(Me.Label3)
        Me.Panel_musclegain.Controls.Add(Me.Label1)
        Me.Panel_musclegain.Controls.Add(Me.Button1)
        Me.Panel_musclegain.Controls.Add(Me.Button2)
        Me.Panel_musclegain.Controls.Add(Me.Button3)
        Me.Panel_musclegain.Controls.Add(Me.Label52)
        Me.Panel_musclegain.Location = New System.Drawing.Point(0, 16)
        Me.Panel_musclegain.Size = New System.Drawing.Size(232, 256)
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(11, 80)
        Me.Label3.Size = New System.Drawing.Size(213, 42)
        Me.Label3.Text = "Please select the number of days (per week) you will be weight training."
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(11, 24)
        Me.Label1.Size = New System.Drawing.Size(213, 56)
        Me.Label1.Text = "We offer different split routines depending on how often you wish to workout. "
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button1.Location = New System.Drawing.Point(4, 125)
        Me.Button1.Size = New System.Drawing.Size(72, 30)
        Me.Button1.Text = "3 Days"
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button2.Location = New System.Drawing.Point(80, 125)
        Me.Button2.Size = New System.Drawing.Size(72, 30)
        Me.Button2.Text = "4 Days"
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button3.Location = New System.Drawing.Point(155, 125)
        Me.Button3.Size = New System.Drawing.Size(72, 30)
        Me.Button3.Text = "5 Days"
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label52.ForeColor = System.Drawing.Color.Blue
        Me.Label52.Location = New System.Drawing.Point(11, 0)
        Me.Label52.Size = New System.Drawing.Size(168, 20)
        Me.Label52.Text = "Muscle Gain Routines"
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.Controls.Add(Me.Panel_musclegain)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub

End Class
