Partial Public Class routine_overview
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Friend WithEvents routine_overview_panel As System.Windows.Forms.Panel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents next_btn As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents routine_overview_panel1b As System.Windows.Forms.Panel
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents routine_overview_panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents routine_overview_panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents next_btn2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents back_btn As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents routine_overview_panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(routine_overview))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.routine_overview_panel = New System.Windows.Forms.Panel
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.next_btn = New System.Windows.Forms.PictureBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.routine_overview_panel1b = New System.Windows.Forms.Panel
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.routine_overview_panel3 = New System.Windows.Forms.Panel
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.routine_overview_panel2 = New System.Windows.Forms.Panel
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.next_btn2 = New System.Windows.Forms.PictureBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.back_btn = New System.Windows.Forms.PictureBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.routine_overview_panel4 = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MenuItem1.Text = "Home"
        Me.routine_overview_panel.Controls.Add(Me.Label28)
        Me.routine_overview_panel.Controls.Add(Me.Label18)
        Me.routine_overview_panel.Controls.Add(Me.next_btn)
        Me.routine_overview_panel.Controls.Add(Me.Label14)
        Me.routine_overview_panel.Controls.Add(Me.Label16)
        Me.routine_overview_panel.Location = New System.Drawing.Point(0, 16)
        Me.routine_overview_panel.Size = New System.Drawing.Size(232, 256)
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(8, 48)
        Me.Label28.Size = New System.Drawing.Size(81, 16)
        Me.Label28.Text = "Warming Up: "
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.Point(8, 24)
        Me.Label18.Size = New System.Drawing.Size(72, 16)
        Me.Label18.Text = "(page 1 of 5)"
        Me.next_btn.Image = CType(resources.GetObject("next_btn.Image"), System.Drawing.Image)
        Me.next_btn.Location = New System.Drawing.Point(168, 8)
        Me.next_btn.Size = New System.Drawing.Size(56, 16)
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(8, 8)
        Me.Label14.Size = New System.Drawing.Size(112, 16)
        Me.Label14.Text = "Routine Overview  "
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(8, 48)
        Me.Label16.Size = New System.Drawing.Size(216, 144)
        Me.Label16.Text = "                        Proper warm up is essential and will go a long way in" & _
    " terms of preventing injuries. Prior to the actual worksets, perform one or two " & _
    "warm up sets in order to prepare the muscle group for the work ahead. The importa" & _
    "nt thing to remember about warming up is that you are only trying to prepare the" & _
    " muscle for the worksets.  "
        Me.routine_overview_panel1b.Controls.Add(Me.PictureBox9)
        Me.routine_overview_panel1b.Controls.Add(Me.Label27)
        Me.routine_overview_panel1b.Controls.Add(Me.Label1)
        Me.routine_overview_panel1b.Controls.Add(Me.PictureBox7)
        Me.routine_overview_panel1b.Controls.Add(Me.Label26)
        Me.routine_overview_panel1b.Location = New System.Drawing.Point(0, 16)
        Me.routine_overview_panel1b.Size = New System.Drawing.Size(232, 256)
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(112, 8)
        Me.PictureBox9.Size = New System.Drawing.Size(48, 16)
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label27.Location = New System.Drawing.Point(8, 48)
        Me.Label27.Size = New System.Drawing.Size(216, 144)
        Me.Label27.Text = "Don’t use to much time or energy warming up. Save your energy for the actual wor" & _
    "ksets! Most people can adequately warm up a muscle group by performing 12-15 rep" & _
    "s using a weight that is about 50% of the weight that they will be using during " & _
    "the workset. "
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.Text = "(page 2 of 5)"
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(168, 8)
        Me.PictureBox7.Size = New System.Drawing.Size(48, 16)
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(8, 8)
        Me.Label26.Size = New System.Drawing.Size(112, 16)
        Me.Label26.Text = "Routine Overview  "
        Me.routine_overview_panel3.Controls.Add(Me.Label30)
        Me.routine_overview_panel3.Controls.Add(Me.Label22)
        Me.routine_overview_panel3.Controls.Add(Me.Label21)
        Me.routine_overview_panel3.Controls.Add(Me.PictureBox5)
        Me.routine_overview_panel3.Controls.Add(Me.Label20)
        Me.routine_overview_panel3.Controls.Add(Me.PictureBox6)
        Me.routine_overview_panel3.Location = New System.Drawing.Point(0, 16)
        Me.routine_overview_panel3.Size = New System.Drawing.Size(232, 256)
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label30.ForeColor = System.Drawing.Color.Blue
        Me.Label30.Location = New System.Drawing.Point(8, 49)
        Me.Label30.Size = New System.Drawing.Size(50, 16)
        Me.Label30.Text = "Weight:"
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label22.Location = New System.Drawing.Point(8, 48)
        Me.Label22.Size = New System.Drawing.Size(213, 121)
        Me.Label22.Text = "              The amount of weight that you use during the exercises has little" & _
    " to do with your level of intensity during the workouts. What matters is that you" & _
    " are using a weight that is heavy, for you. When you can perform the required am" & _
    "ount of reps in good form, increase the weight. "
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label21.Location = New System.Drawing.Point(8, 24)
        Me.Label21.Size = New System.Drawing.Size(81, 20)
        Me.Label21.Text = "(page 4 of 5)"
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(168, 8)
        Me.PictureBox5.Size = New System.Drawing.Size(48, 16)
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(8, 8)
        Me.Label20.Size = New System.Drawing.Size(104, 16)
        Me.Label20.Text = "Routine Overview  "
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(112, 8)
        Me.PictureBox6.Size = New System.Drawing.Size(48, 16)
        Me.routine_overview_panel2.Controls.Add(Me.Label31)
        Me.routine_overview_panel2.Controls.Add(Me.Label19)
        Me.routine_overview_panel2.Controls.Add(Me.next_btn2)
        Me.routine_overview_panel2.Controls.Add(Me.Label15)
        Me.routine_overview_panel2.Controls.Add(Me.back_btn)
        Me.routine_overview_panel2.Controls.Add(Me.Label17)
        Me.routine_overview_panel2.Location = New System.Drawing.Point(0, 16)
        Me.routine_overview_panel2.Size = New System.Drawing.Size(232, 256)
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label31.ForeColor = System.Drawing.Color.Blue
        Me.Label31.Location = New System.Drawing.Point(8, 49)
        Me.Label31.Size = New System.Drawing.Size(57, 16)
        Me.Label31.Text = "Intensity:"
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label19.Location = New System.Drawing.Point(8, 24)
        Me.Label19.Size = New System.Drawing.Size(74, 15)
        Me.Label19.Text = "(page 3 of 5)"
        Me.next_btn2.Image = CType(resources.GetObject("next_btn2.Image"), System.Drawing.Image)
        Me.next_btn2.Location = New System.Drawing.Point(168, 8)
        Me.next_btn2.Size = New System.Drawing.Size(48, 16)
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(8, 8)
        Me.Label15.Size = New System.Drawing.Size(104, 16)
        Me.Label15.Text = "Routine Overview  "
        Me.back_btn.Image = CType(resources.GetObject("back_btn.Image"), System.Drawing.Image)
        Me.back_btn.Location = New System.Drawing.Point(112, 8)
        Me.back_btn.Size = New System.Drawing.Size(48, 16)
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label17.Location = New System.Drawing.Point(8, 48)
        Me.Label17.Size = New System.Drawing.Size(192, 160)
        Me.Label17.Text = "                  The focus of this routine is intensity. Intensity (as far a" & _
    "s we are concerned) means training with 100% effort in a goal oriented fashion. Y" & _
    "es, you must have a specific goal that you are focused on in order to train with " & _
    "true intensity. Intensity is the ability to push your limits while constantly st" & _
    "riving for a higher level."
        Me.routine_overview_panel4.Controls.Add(Me.Label29)
        Me.routine_overview_panel4.Controls.Add(Me.Label25)
        Me.routine_overview_panel4.Controls.Add(Me.Label23)
        Me.routine_overview_panel4.Controls.Add(Me.Label24)
        Me.routine_overview_panel4.Controls.Add(Me.PictureBox8)
        Me.routine_overview_panel4.Location = New System.Drawing.Point(0, 16)
        Me.routine_overview_panel4.Size = New System.Drawing.Size(232, 256)
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(8, 48)
        Me.Label29.Size = New System.Drawing.Size(64, 16)
        Me.Label29.Text = "Worksets: "
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label25.Location = New System.Drawing.Point(8, 48)
        Me.Label25.Size = New System.Drawing.Size(200, 136)
        Me.Label25.Text = "                    Worksets are the sets that follow a good warm up. You sho" & _
    "uld be focused and really pushing yourself during the worksets. The number of se" & _
    "ts listed in each routine refer to the actual number of worksets that you need t" & _
    "o complete (i.e. they do not include the warm up sets). "
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label23.Location = New System.Drawing.Point(8, 24)
        Me.Label23.Size = New System.Drawing.Size(80, 20)
        Me.Label23.Text = "(page 5 of 5)"
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(8, 8)
        Me.Label24.Size = New System.Drawing.Size(104, 16)
        Me.Label24.Text = "Routine Overview  "
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(112, 8)
        Me.PictureBox8.Size = New System.Drawing.Size(48, 16)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(234, 476)
        Me.Controls.Add(Me.routine_overview_panel)
        Me.Controls.Add(Me.routine_overview_panel4)
        Me.Controls.Add(Me.routine_overview_panel2)
        Me.Controls.Add(Me.routine_overview_panel3)
        Me.Controls.Add(Me.routine_overview_panel1b)
        Me.Menu = Me.MainMenu1
        Me.Text = "Workout Wizard"

    End Sub

End Class
