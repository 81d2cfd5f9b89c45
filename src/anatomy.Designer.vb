Partial Class anatomy
    Inherits System.Windows.Forms.Form

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel_anatomy As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Label52 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.Panel_anatomy = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Label52 = New System.Windows.Forms.Label
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MenuItem1.Text = "Home"
        Me.Panel_anatomy.Controls.Add(Me.Button1)
        Me.Panel_anatomy.Controls.Add(Me.Button2)
        Me.Panel_anatomy.Controls.Add(Me.Button3)
        Me.Panel_anatomy.Controls.Add(Me.Button4)
        Me.Panel_anatomy.Controls.Add(Me.Button5)
        Me.Panel_anatomy.Controls.Add(Me.Button6)
        Me.Panel_anatomy.Controls.Add(Me.Button7)
        Me.Panel_anatomy.Controls.Add(Me.Button8)
        Me.Panel_anatomy.Controls.Add(Me.Button9)
        Me.Panel_anatomy.Controls.Add(Me.Button10)
        Me.Panel_anatomy.Controls.Add(Me.Button11)
        Me.Panel_anatomy.Controls.Add(Me.Button12)
        Me.Panel_anatomy.Controls.Add(Me.Button13)
        Me.Panel_anatomy.Controls.Add(Me.Button14)
        Me.Panel_anatomy.Controls.Add(Me.Button15)
        Me.Panel_anatomy.Controls.Add(Me.Button16)
        Me.Panel_anatomy.Controls.Add(Me.Label52)
        Me.Panel_anatomy.Location = New System.Drawing.Point(0, 16)
        Me.Panel_anatomy.Size = New System.Drawing.Size(232, 256)
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button1.Location = New System.Drawing.Point(4, 24)
        Me.Button1.Size = New System.Drawing.Size(110, 26)
        Me.Button1.Text = "Chest"
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button2.Location = New System.Drawing.Point(4, 52)
        Me.Button2.Size = New System.Drawing.Size(110, 26)
        Me.Button2.Text = "Shoulders"
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button3.Location = New System.Drawing.Point(4, 80)
        Me.Button3.Size = New System.Drawing.Size(110, 26)
        Me.Button3.Text = "Trapezius"
        Me.Button4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button4.Location = New System.Drawing.Point(4, 108)
        Me.Button4.Size = New System.Drawing.Size(110, 26)
        Me.Button4.Text = "Biceps"
        Me.Button5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button5.Location = New System.Drawing.Point(4, 136)
        Me.Button5.Size = New System.Drawing.Size(110, 26)
        Me.Button5.Text = "Triceps"
        Me.Button6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button6.Location = New System.Drawing.Point(4, 164)
        Me.Button6.Size = New System.Drawing.Size(110, 26)
        Me.Button6.Text = "Forearms"
        Me.Button7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button7.Location = New System.Drawing.Point(4, 192)
        Me.Button7.Size = New System.Drawing.Size(110, 26)
        Me.Button7.Text = "Abs"
        Me.Button8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button8.Location = New System.Drawing.Point(4, 220)
        Me.Button8.Size = New System.Drawing.Size(110, 26)
        Me.Button8.Text = "Lats"
        Me.Button9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button9.Location = New System.Drawing.Point(118, 24)
        Me.Button9.Size = New System.Drawing.Size(110, 26)
        Me.Button9.Text = "Midback"
        Me.Button10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button10.Location = New System.Drawing.Point(118, 52)
        Me.Button10.Size = New System.Drawing.Size(110, 26)
        Me.Button10.Text = "Lower Back"
        Me.Button11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button11.Location = New System.Drawing.Point(118, 80)
        Me.Button11.Size = New System.Drawing.Size(110, 26)
        Me.Button11.Text = "Glutes"
        Me.Button12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button12.Location = New System.Drawing.Point(118, 108)
        Me.Button12.Size = New System.Drawing.Size(110, 26)
        Me.Button12.Text = "Quadriceps"
        Me.Button13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button13.Location = New System.Drawing.Point(118, 136)
        Me.Button13.Size = New System.Drawing.Size(110, 26)
        Me.Button13.Text = "Hamstrings"
        Me.Button14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button14.Location = New System.Drawing.Point(118, 164)
        Me.Button14.Size = New System.Drawing.Size(110, 26)
        Me.Button14.Text = "Calves"
        Me.Button15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button15.Location = New System.Drawing.Point(118, 192)
        Me.Button15.Size = New System.Drawing.Size(110, 26)
        Me.Button15.Text = "Outer Thigh"
        Me.Button16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Button16.Location = New System.Drawing.Point(118, 220)
        Me.Button16.Size = New System.Drawing.Size(110, 26)
        Me.Button16.Text = "Inner Thigh"
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label52.ForeColor = System.Drawing.Color.Blue
        Me.Label52.Location = New System.Drawing.Point(11, 0)
        Me.Label52.Size = New System.Drawing.Size(168, 20)
        Me.Label52.Text = "Anatomy Chart"
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.Controls.Add(Me.Panel_anatomy)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub

End Class
