' Records three sets of Hack Squats, each as a set number, a weight and a rep count, using an
' on-screen keypad made of picture boxes. The digit pictures append a digit to whichever of the
' nine text boxes has focus and copy its number into a matching integer field. The clear picture
' empties one box, or all nine if pressed twice in a row, and the next picture moves focus round
' the boxes. The save picture first makes sure the SQL Server Compact database file and its table
' exist, then copies the nine integer fields into per-set fields and inserts one row per set. Menu
' handlers open other forms through references held on formTracker.
Imports System.Data.SqlServerCe
Imports System.Data.Common
Imports System.IO
Public Class Hack_Squats_Sheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Numeric copy of TextBox1. Boxes 1 to 3 hold the first set's number, weight and reps, boxes
    ''' 4b to 6 the second set's, and 7b to 9 the third's, as the save handler maps them. Save reads
    ''' these fields, not the box text. Only the keypad, clear and save handlers change them, so a
    ''' digit typed straight into a box changes the text alone.
    ''' </summary>
    Private textbox1Value As Integer
    Private textbox2Value As Integer
    Private textbox3Value As Integer
    ''' <summary>
    ''' Named after its box TextBox4b, as textbox7bValue is after TextBox7b. Keep each field paired
    ''' with the exact box name when editing the repeated blocks below.
    ''' </summary>
    Private textbox4bValue As Integer
    Private textbox5Value As Integer
    Private textbox6Value As Integer
    Private textbox7bValue As Integer
    Private textbox8Value As Integer
    Private textbox9Value As Integer

    ''' <summary>
    ''' Set to 1 when the clear picture has just emptied a single box; a second clear press while it
    ''' is still 1 empties every box. A digit press or any box gaining focus puts it back to 0, so
    ''' clear-all needs two clear presses with nothing in between.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Holds 1 while the save handler is working and 0 otherwise. The save handler does nothing
    ''' when it finds 1, and sets it back to 0 after a finished save and after a caught database
    ''' error.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' The fields from user_name to exReps3 are filled just before the inserts and read only by the
    ''' save handler. The three rows are therefore built from one copy of the nine box values taken
    ''' at the moment of saving.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As DateTime
    Dim thisexercise As String
    ''' <summary>
    ''' Set 1 takes its values from boxes 1, 2 and 3 in the order set number, weight, reps; sets 2
    ''' and 3 follow the same pattern with their own boxes.
    ''' </summary>
    Dim exSet1 As Integer
    Dim exWeight1 As Integer
    Dim exReps1 As Integer
    Dim exSet2 As Integer
    Dim exWeight2 As Integer
    Dim exReps2 As Integer
    Dim exSet3 As Integer
    Dim exWeight3 As Integer
    Dim exReps3 As Integer

    ''' <summary>
    ''' Builds the controls through the designer code. The counters start at 0 and the value fields
    ''' at 0, so an untouched sheet saves zeros.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '
        ' The Form Designer requires this call.
        '
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Entry point when this form runs on its own: Application.Run shows it and processes window
    ''' messages until it closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Hack_Squats_Sheet)
    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, which reuse the tracked instance, this one discards any
    ''' wizard already held and shows a new one.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Close is called only when an instance exists; with none, the first branch just creates
        ' one.
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Creates the tracked form only the first time. Later calls show the same instance again,
    ''' along with whatever state it kept. The menu handlers below follow this create-once pattern,
    ''' each with its own formTracker field.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' Same create-once pattern. The instance stays referenced from formTracker after it is hidden,
    ''' so it can be shown again.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started
        End If
        formTracker.frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs
        End If
        formTracker.frmFaqs.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

    ''' <summary>
    ''' Focus goes to the first box so the keypad has a target from the start; when no box has
    ''' focus, the digit handlers change nothing.
    ''' </summary>
    Private Sub Hack_Squats_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Creates the database file and its one table on first use. If the file already exists, the
    ''' method returns without opening it, which is why the save handler can call it before every
    ''' save.
    ''' </summary>
    Private Sub CreateDatabase()

        ' The same \My Documents path appears in each connection string below and in the save
        ' handler, so they must all change together.
        If Not File.Exists("\My Documents\pww_dbase.sdf") Then
            Dim engine As SqlCeEngine = New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            ' The engine is released before a connection opens the newly created file.
            engine.Dispose()

            ' Create a connection to the new file.
            Dim c As SqlCeConnection = New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            ' Finally closes the connection even when the CREATE TABLE statement throws; the
            ' exception then still reaches the caller.
            Try
                c.Open()

                ' Create a command and run it.
                Dim sql As String = _
                    "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                ' exercise_id counts up from 0 in steps of 1 and is filled by the engine, so the
                ' inserts leave it out. The comment column is never written by this form. The text
                ' columns are fixed-length nchar, so stored names are padded to 30 or 35
                ' characters.
                Dim cmd As System.Data.SqlServerCe.SqlCeCommand
                cmd = New SqlCeCommand(sql, c)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()

            Finally
                ' Close the connection.
                c.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Appends 1 to whichever box has focus. The nine checks are separate Ifs, but only one control
    ''' can hold focus, so at most one block runs. Each digit handler below repeats this shape
    ''' exactly with its own digit, and each also handles DoubleClick so quick repeated taps are not
    ''' lost.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit press cancels a pending clear-all, so the next clear press empties only the
        ' focused box.
        clrcounter = 0
        If TextBox1.Focused = True Then
            ' Both operands are strings, so + joins them: an empty box becomes "1", and "12"
            ' becomes "121".
            TextBox1.Text = TextBox1.Text + "1"
            ' Keeps each box between 0 and 10000. When appending pushes the number past 10000, the
            ' box restarts with the pressed digit alone. For example, "1000" plus 1 gives 10001,
            ' so the box resets to "1".
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The field is refreshed from the text after the range check, so it matches what this
            ' press leaves on screen.
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "1"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "1"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "1"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "1"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "1"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "1"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Same as the 1 handler with the digit 2: the focused box gets 2 appended, is reset to "2"
    ''' above 10000, and its field is refreshed.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "2"
            ' Example: "5000" plus 2 gives 50002, which is above 10000, so the box becomes "2" and
            ' textbox1Value becomes 2.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "2"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "2"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "2"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "2"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "2"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "2"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Same as the 1 handler with the digit 3.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "3"
            ' Example: "999" plus 3 gives 9993, which is under the limit, so the box keeps "9993"
            ' and the field takes 9993.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "3"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "3"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "3"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "3"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "3"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "3"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Same as the 1 handler with the digit 4.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "4"
            ' Example: "2500" plus 4 gives 25004, so the box restarts at "4".
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "4"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "4"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If


        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "4"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "4"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "4"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "4"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Same as the 1 handler with the digit 5.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "5"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "5"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "5"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "5"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "5"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "5"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "5"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Same as the 1 handler with the digit 6.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "6"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "6"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "6"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "6"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "6"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "6"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "6"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Same as the 1 handler with the digit 7.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "7"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "7"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "7"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "7"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "7"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "7"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "7"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Same as the 1 handler with the digit 8.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "8"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "8"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "8"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "8"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "8"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "8"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "8"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Same as the 1 handler with the digit 9.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "9"
            ' Example: "1000" plus 9 gives 10009, which is over 10000, so the box becomes "9".
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "9"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "9"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "9"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "9"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "9"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "9"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Same as the 1 handler with the digit 0. This is the only digit that can reach the upper
    ''' bound exactly: "1000" plus 0 gives 10000, which fails the &gt; test and stays, the largest
    ''' value a box can hold.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "0"
            ' Example: "1001" plus 0 gives 10010, so the box resets to "0". On an empty box, 0
            ' gives "0", and a following 5 makes "05"; CDbl and CInt read that as 5 while the box
            ' still shows the leading zero.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "0"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "0"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "0"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "0"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "0"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "0"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Clear works in two steps. A press with clrcounter at 0 empties only the focused box and sets
    ''' clrcounter to 1. A second press straight after, with no digit or focus change in between,
    ''' empties all nine boxes and their fields and returns focus to TextBox1.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' The clear-all block runs before the per-box checks. Those checks then run against
        ' whichever box has focus after TextBox1.Focus(), so they can set clrcounter to 1 again.
        If clrcounter = 1 Then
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
            clrcounter = 0
            ' Moving focus to TextBox1 raises its GotFocus handler if focus actually changes, and
            ' that handler also sets clrcounter to 0.
            TextBox1.Focus()
        End If
        ' The cleared box gets both its text and its field set to zero, so a save made now stores
        ' 0 for it.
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
    ''' Entering any box cancels a pending clear-all. Two clear presses in different boxes therefore
    ''' each clear only their own box, because moving between them resets the counter.
    ''' </summary>
    Private Sub TextBox1_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        clrcounter = 0
    End Sub
    Private Sub TextBox2_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        clrcounter = 0
    End Sub
    ''' <summary>
    ''' Same reset for TextBox3; every box from 1 to 9 has one of these GotFocus handlers.
    ''' </summary>
    Private Sub TextBox3_focued(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
        clrcounter = 0
    End Sub

    Private Sub TextBox4b_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4b.GotFocus
        clrcounter = 0
    End Sub
    Private Sub TextBox5_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.GotFocus
        clrcounter = 0
    End Sub
    Private Sub TextBox6_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.GotFocus
        clrcounter = 0
    End Sub
    Private Sub TextBox7b_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7b.GotFocus
        clrcounter = 0
    End Sub
    Private Sub TextBox8_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.GotFocus
        clrcounter = 0
    End Sub
    ''' <summary>
    ''' Same reset for the last box in the sequence.
    ''' </summary>
    Private Sub TextBox9_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' The comparison is on characters, so only '0' to '9' pass. A letter such as 'a', a '-' or
        ' a '.' is dropped by setting Handled, while backspace passes because it is a control
        ' character.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9, and wraps from 9 back
    ''' to 1. With no box focused, nothing moves.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' The flag stops a chain reaction. After TextBox1.Focus(), the next test would find
        ' TextBox2 focused and move on again. Without the flag, one press starting in TextBox1
        ' would pass through every box and land back on TextBox1.
        Dim tborderflag As Integer = 0
        If TextBox1.Focused = True And tborderflag = 0 Then
            TextBox2.Focus()
            tborderflag = 1
        End If
        If TextBox2.Focused = True And tborderflag = 0 Then
            TextBox3.Focus()
            tborderflag = 1
        End If
        If TextBox3.Focused = True And tborderflag = 0 Then
            TextBox4b.Focus()
            tborderflag = 1
        End If

        If TextBox4b.Focused = True And tborderflag = 0 Then
            TextBox5.Focus()
            tborderflag = 1
        End If
        If TextBox5.Focused = True And tborderflag = 0 Then
            TextBox6.Focus()
            tborderflag = 1
        End If
        If TextBox6.Focused = True And tborderflag = 0 Then
            TextBox7b.Focus()
            tborderflag = 1
        End If

        If TextBox7b.Focused = True And tborderflag = 0 Then
            TextBox8.Focus()
            tborderflag = 1
        End If
        If TextBox8.Focused = True And tborderflag = 0 Then
            TextBox9.Focus()
            tborderflag = 1
        End If
        If TextBox9.Focused = True And tborderflag = 0 Then
            ' The last box wraps to the first. No check follows, so this step needs no guard of
            ' its own.
            TextBox1.Focus()
            tborderflag = 1
        End If

    End Sub

    ''' <summary>
    ''' Saves the three sets as three rows, then asks whether more sets follow and clears or hides
    ''' the sheet according to the answer.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Called on every save, but it does real work only when the database file is missing.
        CreateDatabase()
        ' A save that starts while another is still running finds savecounter at 1 and does
        ' nothing.
        If savecounter = 0 Then
            savecounter = 1
            ' Values are copied from the fields, not read from the box text. A box that was never
            ' filled or was cleared gives 0, because the fields start at 0 and clearing resets
            ' them.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today has a time of midnight, so every row saved on the same day carries the
            ' same date value, whatever the hour.
            workout_date = Date.Today

            ' The user name is a fixed literal; nothing on this form asks for one.
            user_name = "xxx"
            ' Fixed for this sheet; the same value is also used in both message boxes below.
            thisexercise = "Hack Squats"

            ' Declared outside the Try so the Finally block can reach it.
            Dim cn As SqlCeConnection = Nothing

            Try
                cn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                Dim command As SqlCeCommand
                Dim command2 As SqlCeCommand
                Dim command3 As SqlCeCommand

                ' All three commands are created from the same connection before it is opened, and
                ' they run on it only after the Open below.
                command = cn.CreateCommand
                command2 = cn.CreateCommand
                command3 = cn.CreateCommand

                ' The ? placeholders are filled by position, so the six Add calls must stay in the
                ' column order of the statement. The parameter names are used only to set the
                ' values afterwards.
                command.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The sizes 30 and 35 match the nchar column widths in the CREATE TABLE statement.
                command.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                command.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                command.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                command.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                command.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                command.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                command.Parameters("user_name").Value = user_name
                command.Parameters("date").Value = workout_date
                command.Parameters("exercise").Value = thisexercise
                ' Set 1 takes its number from box 1, its weight from box 2 and its reps from box
                ' 3. A set left empty is still inserted, with zeros.
                command.Parameters("set_number").Value = exSet1
                command.Parameters("weight").Value = exWeight1
                command.Parameters("reps").Value = exReps1

                ' Opened once here; the second and third inserts reuse this open connection.
                cn.Open()
                ' Each insert runs on its own. If a later one fails, the rows already written stay
                ' in the table and the failure message is still shown.
                command.ExecuteNonQuery()

                command2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                command2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                command2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                command2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                command2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                command2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                command2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                command2.Parameters("user_name").Value = user_name
                command2.Parameters("date").Value = workout_date
                command2.Parameters("exercise").Value = thisexercise
                ' Set 2 takes its values from boxes 4b, 5 and 6, in the same order.
                command2.Parameters("set_number").Value = exSet2
                command2.Parameters("weight").Value = exWeight2
                command2.Parameters("reps").Value = exReps2

                command2.ExecuteNonQuery()

                command3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                command3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                command3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                command3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                command3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                command3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                command3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                command3.Parameters("user_name").Value = user_name
                command3.Parameters("date").Value = workout_date
                command3.Parameters("exercise").Value = thisexercise
                ' Set 3 takes its values from boxes 7b, 8 and 9, in the same order.
                command3.Parameters("set_number").Value = exSet3
                command3.Parameters("weight").Value = exWeight3
                command3.Parameters("reps").Value = exReps3

                command3.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' Only SqlCeException is caught here; the message names the exercise and adds the
                ' engine's own text.
                MsgBox("Your " + thisexercise + " sets could not be saved. " + ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                ' savecounter is cleared before leaving so the user can press save again. The
                ' boxes keep their values for that retry. Exit Sub still runs the Finally block.
                savecounter = 0
                Exit Sub
            Finally
                ' Closes only a connection that is open; an error before Open leaves it closed
                ' already.
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
            End Try

            ' Yes clears the sheet for another round of three sets, No hides the form, and Cancel
            ' leaves the numbers on screen. After No or Cancel the fields keep their values, so
            ' another save would insert the same three rows again.
            Dim msgChoice As MsgBoxResult = MsgBox("Your " + thisexercise + " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If (msgChoice = MsgBoxResult.Yes) Then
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
                ' Focus returns to the first box so keypad entry starts again at set 1.
                TextBox1.Focus()
            End If

            If (msgChoice = MsgBoxResult.No) Then
                ' Hide keeps this instance and its fields alive instead of closing the form.
                Me.Hide()
            End If
            ' Cleared after every choice, so the next press of save is accepted.
            savecounter = 0
        End If

    End Sub

End Class
