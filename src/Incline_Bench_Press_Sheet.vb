' Runs a keypad-driven data-entry form that records three rows of set number, weight and reps for
' one exercise and stores each row in a local SQL Server Compact database. The on-screen digit
' images append to whichever of the nine text boxes has focus and mirror the result into integer
' fields. A clear image empties the focused box, and a second press in a row empties all boxes. A
' next image steps focus through the boxes in entry order. The save image copies the mirrored
' integers into per-row snapshot fields, creates the database file and table on first use, and
' inserts one row per set. Menu handlers open the program's other forms through shared slots held
' in formTracker.
Partial Class Incline_Bench_Press_Sheet

    ''' <summary>
    ''' The base constructor runs first and then InitializeComponent, which builds the text boxes,
    ''' keypad images and menu that every handler below reads. Fields keep their declared defaults
    ''' until the user starts entering values.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Integer mirrors of the nine boxes: boxes 1 to 3 hold the first row's set number, weight and
    ''' reps, 4b to 6 the second row, and 7b to 9 the third. The keypad handlers update them, the
    ''' clear paths zero them, and the save handler reads only these fields, not the box text.
    ''' </summary>
    Private textbox1Value As Integer
    Private textbox2Value As Integer
    Private textbox3Value As Integer
    ''' <summary>
    ''' Start of the second row: set number. The third row starts at textbox7bValue. This split
    ''' matches how the save handler maps the boxes to exSet2 and exSet3.
    ''' </summary>
    Private textbox4bValue As Integer
    Private textbox5Value As Integer
    Private textbox6Value As Integer
    Private textbox7bValue As Integer
    Private textbox8Value As Integer
    Private textbox9Value As Integer

    ''' <summary>
    ''' Two-press clear state, either 0 or 1. A clear press on a focused box sets it to 1. Any digit
    ''' press or any box gaining focus sets it back to 0. A clear press while it is still 1 wipes
    ''' all nine boxes.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while the save handler is storing rows. Both the failure path and the normal end
    ''' set it back to 0, so every later save click runs again.
    ''' </summary>
    Private savecounter As Integer = 0
    ''' <summary>
    ''' These three values are filled in at save time and written into every inserted row alongside
    ''' the set data.
    ''' </summary>
    Private user_name As String
    Private workout_date As Date
    Private thisexercise As String

    ''' <summary>
    ''' Snapshot of the first row, copied from textbox1Value to textbox3Value just before inserting.
    ''' The command parameters read these snapshots, not the live mirrors.
    ''' </summary>
    Private exSet1 As Integer
    Private exWeight1 As Integer
    Private exReps1 As Integer

    ''' <summary>
    ''' Snapshot of the second row, copied from textbox4bValue, textbox5Value and textbox6Value.
    ''' </summary>
    Private exSet2 As Integer
    Private exWeight2 As Integer
    Private exReps2 As Integer

    ''' <summary>
    ''' Snapshot of the third row, copied from textbox7bValue, textbox8Value and textbox9Value.
    ''' </summary>
    Private exSet3 As Integer
    Private exWeight3 As Integer
    Private exReps3 As Integer

#Region " The Main Menu "

    ''' <summary>
    ''' Entry point that makes this sheet the application's main window. Application.Run returns
    ''' only when this form closes, so hiding it with Me.Hide leaves the message loop running.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Incline_Bench_Press_Sheet)
    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, this one always ends with a brand-new WorkoutWizard. If an
    ''' instance is already stored in formTracker, it is closed first and replaced, so none of its
    ''' entered values carry over.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            'If the form hasn't been loaded yet, then instantiate a new one
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            'Close the instance so that values will not be retained
            formTracker.frmWorkoutWizard.Close()
            'Else instantiate a new one to reset all values
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        ' Both branches leave a fresh instance in the slot, so Show always displays an unused
        ' wizard.
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Shows the shaping form through its formTracker slot. An instance is created only when the
    ''' slot is Nothing, so a form opened earlier is shown again with whatever state it kept.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            'If the form hasn't been loaded yet, then instantiate a new one
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub

    ''' <summary>
    ''' Shows the anatomy form, reusing any instance already held in formTracker, the same way as
    ''' the shaping menu.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            'If the form hasn't been loaded yet, then instantiate a new one
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub

    ''' <summary>
    ''' Shows the wts form, creating it only the first time and otherwise reusing the stored
    ''' instance.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            'If the form hasn't been loaded yet, then instantiate a new one
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub

    ''' <summary>
    ''' Shows the traininglogs form from its formTracker slot, building it only when the slot is
    ''' still empty.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            'If the form hasn't been loaded yet, then instantiate a new one
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    ''' <summary>
    ''' Shows the exDemos form, reusing an earlier instance if formTracker already holds one.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            'If the form hasn't been loaded yet, then instantiate a new one
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub

    ''' <summary>
    ''' Shows the musclegain form through the frmMuscleGain slot, created on first use and reused
    ''' after that.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            'If the form hasn't been loaded yet, then instantiate a new one
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

#End Region


    ''' <summary>
    ''' On load, the first box (first row's set number) gets focus so the first keypad press has a
    ''' target. Every digit handler writes only to a box that has focus.
    ''' </summary>
    Private Sub Incline_Bench_Press_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TextBox1.Focus()
    End Sub


    ''' <summary>
    ''' Builds the database on first use: if the .sdf file is missing, it creates the file and then
    ''' the Workout_ppc table inside it. When the file already exists, nothing is checked or
    ''' changed, so the table is assumed to be there. The save handler calls this before every save.
    ''' </summary>
    Private Sub CreateDatabase()
        ' The path is rooted at the device's My Documents folder, and the same path appears in
        ' both connection strings below, so all three must change together.
        If Not IO.File.Exists("\My Documents\pww_dbase.sdf") Then

            ' SqlCeEngine.CreateDatabase creates an empty database file at the data source path.
            ' The engine is disposed before a connection opens the new file.
            Dim engine As New SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            engine.Dispose()

            ' A separate connection is opened on the newly created file to run the DDL. The
            ' Finally block closes it even if the CREATE TABLE fails.
            Dim conn As New SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                conn.Open()

                ' exercise_id starts at 0 and rises by 1 for each inserted row. The nchar widths
                ' of 30 and 35 match the parameter sizes used by the inserts. The comment column
                ' is never filled by this form's inserts.
                Dim tblstring As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim tblcmd As New SqlServerCe.SqlCeCommand(tblstring, conn)
                tblcmd.CommandType = System.Data.CommandType.Text
                tblcmd.ExecuteNonQuery()
            Finally
                ' Runs whether or not the CREATE TABLE succeeded, so the connection is not left
                ' open on the file.
                conn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 1. Only one box can have focus, so at most one of the nine blocks runs. That
    ''' block appends the digit to the box text, restarts at the digit alone if the number would
    ''' exceed 10000, and copies the result into the box's mirror field. For example, "12" becomes
    ''' "121", and textbox1Value becomes 121.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit press cancels a pending second clear press, so clearing all boxes needs two
        ' clear presses in a row.
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "1"
            ' The cap keeps every value at or below 10000. For example, "1000" plus "1" gives
            ' "10001", which is over the cap, so the box restarts as "1". An empty box becomes
            ' just "1", which always converts.
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "1"
            End If
            ' After the cap check, the text is at most 10000, so CInt always fits in an Integer.
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            ' Same append-and-cap sequence for the first row's weight box.
            TextBox2.Text = TextBox2.Text + "1"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "1"
            End If
            ' Weight mirror for row one, later copied to exWeight1.
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            ' First row's reps box. The same 10000 cap applies to reps and set numbers as to
            ' weights.
            TextBox3.Text = TextBox3.Text + "1"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        ' Second row's set number box, whose mirror feeds exSet2 at save time.
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "1"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "1"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        ' Third row's set number box, whose mirror feeds exSet3.
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "1"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "1"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 2. It works the same way as the digit 1 handler: append to the focused box,
    ''' restart at "2" above 10000, then mirror the value. For example, "999" becomes "9992", while
    ''' "9999" would give "99992", so the box becomes "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        ' Cancels any armed clear-all, as in every digit handler.
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "2"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "2"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "2"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "2"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "2"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If


        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "2"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "2"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 3, using the same focused-box append, cap and mirror steps. For example, "45"
    ''' becomes "453", and the mirror for that box becomes 453.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "3"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "3"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "3"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "3"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "3"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "3"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "3"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 4. For example, "2000" plus "4" gives "20004", which is over 10000, so the box
    ''' is reset to "4" and its mirror to 4.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "4"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "4"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "4"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "4"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "4"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "4"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "4"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 5. A leading zero already in the box stays in the text, but not in the number:
    ''' "0" plus "5" shows "05", while CInt stores 5 in the mirror field.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "5"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "5"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "5"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "5"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "5"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If


        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "5"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "5"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 6, with the same append, 10000 cap and integer mirror for whichever box has
    ''' focus.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "6"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "6"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "6"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "6"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "6"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "6"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "6"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 7. For example, "100" becomes "1007", which stays under the cap and is mirrored
    ''' as 1007.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "7"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "7"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "7"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "7"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "7"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "7"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "7"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 8. For example, "5000" plus "8" gives "50008", which exceeds the cap, so the
    ''' box restarts as "8".
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "8"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "8"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "8"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "8"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "8"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If


        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "8"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "8"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 9. For example, "9999" plus "9" gives "99999", which is over 10000, so the box
    ''' is reset to "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "9"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "9"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "9"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "9"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "9"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "9"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "9"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 0. Because the cap test is strictly greater than 10000, "1000" plus "0" gives
    ''' "10000" and is kept, which is the largest value a box can hold. Pressing 0 again gives
    ''' "100000", so the box restarts as "0".
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "0"
            ' The exact value 10000 passes this test; only larger values reset the box.
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "0"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "0"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "0"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "0"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "0"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "0"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Clear key with two stages. The first press empties only the focused box and arms clrcounter.
    ''' A second press straight after, with no digit entered and no focus change in between, empties
    ''' all nine boxes and returns focus to the first set-number box.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' The clear-all branch runs before the per-box checks, so a second press first wipes
        ' everything and then falls through to the focused-box checks below.
        If (clrcounter = 1) Then
            TextBox1.Text = ""
            textbox1Value = 0
            TextBox2.Text = ""
            textbox2Value = 0
            TextBox3.Text = ""
            textbox3Value = 0
            TextBox4b.Text = ""
            textbox4bValue = 0
            TextBox5.Text = ""
            textbox5Value = 0
            TextBox6.Text = ""
            textbox6Value = 0
            TextBox7b.Text = ""
            textbox7bValue = 0
            TextBox8.Text = ""
            textbox8Value = 0
            TextBox9.Text = ""
            textbox9Value = 0
            ' The counter is reset before moving focus. Giving TextBox1 focus also runs its
            ' GotFocus handler, which sets the counter to 0.
            clrcounter = 0
            TextBox1.Focus()
        End If

        ' Only the focused box is emptied and its mirror zeroed. Setting clrcounter to 1 arms the
        ' next clear press to wipe all boxes.
        If TextBox1.Focused = True Then
            TextBox1.Text = ""
            textbox1Value = 0
            clrcounter = 1
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = ""
            textbox2Value = 0
            clrcounter = 1
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = ""
            textbox3Value = 0
            clrcounter = 1
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = ""
            textbox4bValue = 0
            clrcounter = 1
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = ""
            textbox5Value = 0
            clrcounter = 1
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = ""
            textbox6Value = 0
            clrcounter = 1
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = ""
            textbox7bValue = 0
            clrcounter = 1
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = ""
            textbox8Value = 0
            clrcounter = 1
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = ""
            textbox9Value = 0
            clrcounter = 1
        End If
    End Sub

    ''' <summary>
    ''' Moving into any box cancels a pending clear-all, so a clear in one box followed by a clear
    ''' in another box never wipes the whole sheet. The same applies to each handler below.
    ''' </summary>
    Private Sub TextBox1_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        clrcounter = 0
    End Sub

    Private Sub TextBox2_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        clrcounter = 0
    End Sub

    Private Sub TextBox3_focued(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
        clrcounter = 0
    End Sub

    Private Sub TextBox4b_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4b.GotFocus
        clrcounter = 0
    End Sub

    Private Sub TextBox5_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.GotFocus
        clrcounter = 0
    End Sub

    Private Sub TextBox6_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.GotFocus
        clrcounter = 0
    End Sub

    Private Sub TextBox7b_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7b.GotFocus
        clrcounter = 0
    End Sub

    Private Sub TextBox8_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.GotFocus
        clrcounter = 0
    End Sub

    Private Sub TextBox9_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Any key outside '0' to '9' that is not a control character is rejected by marking the
        ' event handled, so the box never receives it. Backspace passes because Char.IsControl is
        ' true for it.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next key that moves focus one box forward in entry order (1, 2, 3, 4b, 5, 6, 7b, 8, 9) and
    ''' wraps from box 9 back to box 1. If no box has focus, nothing happens.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Without this flag, the check after a move would see the newly focused box and move
        ' again. Focus would run through every later box and end on TextBox1, because the checks
        ' run top to bottom.
        Dim moved As Integer = 0

        If TextBox1.Focused = True And moved = 0 Then
            TextBox2.Focus()
            moved = 1
        End If

        If TextBox2.Focused = True And moved = 0 Then
            TextBox3.Focus()
            moved = 1
        End If

        If TextBox3.Focused = True And moved = 0 Then
            TextBox4b.Focus()
            moved = 1
        End If

        If TextBox4b.Focused = True And moved = 0 Then
            TextBox5.Focus()
            moved = 1
        End If

        If TextBox5.Focused = True And moved = 0 Then
            TextBox6.Focus()
            moved = 1
        End If

        If TextBox6.Focused = True And moved = 0 Then
            TextBox7b.Focus()
            moved = 1
        End If

        If TextBox7b.Focused = True And moved = 0 Then
            TextBox8.Focus()
            moved = 1
        End If

        If TextBox8.Focused = True And moved = 0 Then
            TextBox9.Focus()
            moved = 1
        End If

        ' The last box wraps to the first. The flag stops this line from firing after an earlier
        ' check in the same click has already moved focus forward to TextBox9.
        If TextBox9.Focused = True And moved = 0 Then
            TextBox1.Focus()
            moved = 1
        End If
    End Sub

    ''' <summary>
    ''' Save key. It makes sure the database exists, snapshots the three rows, and inserts them as
    ''' three rows that share the same user, date and exercise. Then it asks whether more sets
    ''' follow: Yes clears the sheet for new entries, No hides the form, and Cancel leaves the
    ''' entries on screen.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        ' Runs outside the Try below, so an exception while creating the database or table is not
        ' turned into the save-failure message.
        CreateDatabase()

        ' The body runs only when no save is marked in progress. Setting the flag here and
        ' clearing it on every exit path keeps the guard at 1 only while the inserts and dialog
        ' are running.
        If savecounter = 0 Then
            savecounter = 1
            ' Values are taken from the integer mirrors, not re-read from the box text. A box that
            ' was never filled contributes 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value

            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value

            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' Today carries only the date, with the time at midnight, so all sets saved on one day
            ' get the same date value.
            workout_date = Today
            ' The user name is a fixed literal, and the exercise name is fixed to this sheet's
            ' exercise. Both go into every inserted row.
            user_name = "xxx"
            thisexercise = "Incline Bench Press"

            Dim cnn As SqlServerCe.SqlCeConnection = Nothing
            Try
                ' The connection string must point at the same file that CreateDatabase just
                ' checked or created.
                cnn = New SqlServerCe.SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' All three commands are created from cnn before it opens. Opening it once at the
                ' first insert serves all three commands.
                Dim cmd As SqlServerCe.SqlCeCommand = cnn.CreateCommand()
                Dim cmd1 As SqlServerCe.SqlCeCommand = cnn.CreateCommand()
                Dim cmd2 As SqlServerCe.SqlCeCommand = cnn.CreateCommand()
                ' SQL Server Compact binds '?' placeholders by position. The order in which
                ' parameters are added below must match the column list: user_name, date,
                ' exercise, set_number, weight, reps.
                cmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                ' The declared nchar sizes of 30 and 35 match the column widths in the CREATE
                ' TABLE statement.
                cmd.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                cmd.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                cmd.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                cmd.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))


                ' Parameter names are used only to look up each parameter for its value. The
                ' binding itself follows the order in which the parameters were added.
                cmd.Parameters("user_name").Value = user_name
                cmd.Parameters("date").Value = workout_date
                cmd.Parameters("exercise").Value = thisexercise
                cmd.Parameters("set_number").Value = exSet1
                cmd.Parameters("weight").Value = exWeight1
                cmd.Parameters("reps").Value = exReps1

                ' The connection opens here, just before the first insert, and stays open for the
                ' second and third inserts.
                cnn.Open()
                cmd.ExecuteNonQuery()


                ' This second command is identical in shape to the first, with fresh parameters
                ' bound to the second row's snapshot.
                cmd1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                cmd1.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd1.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                cmd1.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd1.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))


                cmd1.Parameters("user_name").Value = user_name
                cmd1.Parameters("date").Value = workout_date
                cmd1.Parameters("exercise").Value = thisexercise
                cmd1.Parameters("set_number").Value = exSet2
                cmd1.Parameters("weight").Value = exWeight2
                cmd1.Parameters("reps").Value = exReps2

                ' If this insert or the next one fails, the rows already inserted remain in the
                ' table, because no transaction wraps the three inserts.
                cmd1.ExecuteNonQuery()

                ' This third command carries the third row's snapshot, using the same column list
                ' and parameter order.
                cmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                cmd2.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd2.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                cmd2.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd2.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))


                cmd2.Parameters("user_name").Value = user_name
                cmd2.Parameters("date").Value = workout_date
                cmd2.Parameters("exercise").Value = thisexercise
                cmd2.Parameters("set_number").Value = exSet3
                cmd2.Parameters("weight").Value = exWeight3
                cmd2.Parameters("reps").Value = exReps3

                cmd2.ExecuteNonQuery()

            Catch sqx As SqlServerCe.SqlCeException
                ' The message reports the failure with the library's own text. The entries stay in
                ' the boxes, so the user can try the save again.
                MsgBox("Your " + thisexercise + " sets could not all be saved. " + sqx.Message, MsgBoxStyle.OkOnly, "Workout Wizard")
                ' Resetting the flag before leaving lets the next click attempt the save again.
                savecounter = 0
                ' Exit Sub still runs the Finally block, so the connection is closed before the
                ' handler returns.
                Exit Sub
            Finally
                ' The connection is closed only if it reached the open state. A failure before
                ' Open leaves nothing to close.
                If cnn.State = ConnectionState.Open Then
                    cnn.Close()
                End If
            End Try

            Dim msg As MsgBoxResult
            ' This prompt is reached only after all three inserts succeed, because the Catch block
            ' exits the handler.
            msg = MsgBox("Your " + thisexercise + " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")

            ' Yes clears all nine boxes and their mirrors and refocuses the first box, ready for
            ' the next three sets of the same exercise.
            If msg = MsgBoxResult.Yes Then
                TextBox1.Text = ""
                textbox1Value = 0
                TextBox2.Text = ""
                textbox2Value = 0
                TextBox3.Text = ""
                textbox3Value = 0
                TextBox4b.Text = ""
                textbox4bValue = 0
                TextBox5.Text = ""
                textbox5Value = 0
                TextBox6.Text = ""
                textbox6Value = 0
                TextBox7b.Text = ""
                textbox7bValue = 0
                TextBox8.Text = ""
                textbox8Value = 0
                TextBox9.Text = ""
                textbox9Value = 0
                TextBox1.Focus()
            End If
            ' No hides the form instead of closing it. If this is the startup form,
            ' Application.Run keeps the program running. Cancel matches neither branch and leaves
            ' everything as it is.
            If msg = MsgBoxResult.No Then
                Me.Hide()
            End If
            ' The flag goes back to 0 after the dialog, whatever the answer was.
            savecounter = 0

        End If


    End Sub
End Class
