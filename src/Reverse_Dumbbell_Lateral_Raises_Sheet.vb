' Runs a data-entry sheet for one exercise, where an on-screen keypad of picture boxes types
' digits into nine text boxes, arranged as three sets of set number, weight and reps. Each digit
' key appends to whichever box has focus, keeps that box at 10000 or below, and mirrors the number
' into a matching integer field. One picture box steps focus through the boxes in a loop. Another
' clears one box or, on a second press, all nine, and uses clrcounter as the state it shares with
' the digit keys and GotFocus handlers. The save picture box first makes sure the SQL Server CE
' file and its Workout_ppc table exist, then writes one row per set from the integer fields and
' asks whether more sets follow. Menu handlers open other forms through single instances kept on
' formTracker.
Imports System.data
Imports System.Data.SqlServerCe
Imports System.Data.SqlClient
Imports System.Math
Imports System.IO

Partial Public Class Reverse_Dumbbell_Lateral_Raises_Sheet

    ''' <summary>
    ''' Builds the form's controls through the designer call. Fields with initializers, such as
    ''' clrcounter and savecounter starting at 0, are set before this body runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Entry point when this form is started on its own. Application.Run shows a new instance and
    ''' keeps its message loop going until that form closes, so the Me.Hide() in the save handler
    ''' hides the sheet without ending the loop.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Reverse_Dumbbell_Lateral_Raises_Sheet)
    End Sub

    ''' <summary>
    ''' Opens the workout wizard form through the formTracker.frmWorkoutWizard slot. Unlike the
    ''' other menu handlers, which reuse whatever instance their slot holds, this one closes any
    ''' existing wizard and stores a new one, so each click shows a freshly constructed wizard.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' Closing first keeps a single wizard open. The slot is then pointed at the
            ' replacement, so the closed instance is no longer reachable from formTracker.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Shows the shaping form and creates it only when its formTracker slot is empty. Later clicks
    ''' show the same stored instance again instead of building another.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping

        End If
        formTracker.frmshaping.Show()
    End Sub

    ''' <summary>
    ''' Same single-instance pattern for the anatomy form: a Nothing slot gets a new form, and an
    ''' existing one is shown again as it was left.
    ''' </summary>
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

    ''' <summary>
    ''' The demos form follows the same rule, so any state it holds carries over between openings
    ''' while the stored instance lives.
    ''' </summary>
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

    ''' <summary>
    ''' Like the other help-page handlers, it makes a new instance only while the slot is Nothing
    ''' and otherwise shows the stored one.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

    ''' <summary>
    ''' The keypad handlers only write into a box that reports Focused, so giving TextBox1 focus
    ''' here lets the first key presses land in the first set's box without a tap on it.
    ''' </summary>
    Private Sub Reverse_Dumbbell_Lateral_Raises_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set so that when form loads, focus on Textbox1
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Makes sure the local database file exists with its Workout_ppc table before the save handler
    ''' inserts into it. It only acts when the file is missing: it creates the empty file, then
    ''' opens it and runs one CREATE TABLE. If the file is already there, nothing is checked or
    ''' changed, so an existing file without the table is left as it is. The same path literal
    ''' appears in the engine and connection strings here and in the save handler's connection
    ''' string, so moving the file means changing all of them.
    ''' </summary>
    Private Sub CreateDatabase()
        'Set the file pathway to the sdf file
        Dim PWW_Sdf_Path As String = "\My Documents\pww_dbase.sdf"

        ' Set Up Connection to Second Database
        Dim Connection As SqlCeConnection = Nothing

        ' Check if file exists.
        If File.Exists(PWW_Sdf_Path) = False Then

            ' SqlCeEngine works on the file itself rather than through an open connection.
            ' CreateDatabase writes a new, empty database at the path in its connection string,
            ' which is why it sits inside the File.Exists check.
            Dim DatabaseEngine As SqlCeEngine
            DatabaseEngine = New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            DatabaseEngine.CreateDatabase()
            ' The engine is disposed before the connection below opens the same file.
            DatabaseEngine.Dispose()

            'set up the connection to the database
            Connection = New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            ' The Finally closes the connection whether or not the CREATE TABLE succeeds. An
            ' exception from Open or ExecuteNonQuery still leaves this method, and because the
            ' save handler calls it outside its own Try, it leaves the click handler too.
            Try
                Connection.Open()


                'Create Workout_ppc table in Database
                Dim Command As SqlCeCommand
                ' This is the schema every insert on this form targets. exercise_id is an identity
                ' column seeded at 0 and stepping by 1, so the first row gets 0 and the next gets
                ' 1, and the inserts never supply it. comment is nchar(255) and is not in the
                ' insert column list, so saved rows leave it NULL. nchar columns are fixed length,
                ' so shorter values are padded with spaces to 30 or 35 characters.
                Dim CreateSql As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Command = New SqlCeCommand(CreateSql, Connection)
                Command.CommandType = CommandType.Text
                ' Runs once, right after the file is created, so the table is there before the
                ' first insert reaches it.
                Command.ExecuteNonQuery()

            Finally
                Connection.Close()
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Clear-key state shared by the clear handler, the digit keys and the GotFocus handlers. A
    ''' value of 0 means the next clear press empties only the focused box; 1 means the previous
    ''' press already did that and the next one empties all nine. Any digit press or focus change
    ''' sets it back to 0.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 at the start of a save. The save handler only saves when it reads 0, and it sets
    ''' this back to 0 on the SqlCeException path and after the closing prompt.
    ''' </summary>
    Private savecounter As Integer = 0
    ''' <summary>
    ''' Integer copies of the nine boxes, updated by the digit and clear keys each time they change
    ''' a box's text. The save handler reads these fields, not the Text properties, so the rows it
    ''' writes hold the values last stored here.
    ''' </summary>
    Private textbox1Value As Integer
    Private textbox2Value As Integer
    Private textbox3Value As Integer
    Private textbox4bValue As Integer
    Private textbox5Value As Integer
    Private textbox6Value As Integer
    Private textbox7bValue As Integer
    Private textbox8Value As Integer
    Private textbox9Value As Integer

    ''' <summary>
    ''' Digit key 1, and the model for keys 2 to 9 and 0. It appends its digit to the focused box;
    ''' if the new text read as a number is above 10000, it replaces the whole text with just that
    ''' digit; then it stores the result as an integer. For example, 1000 followed by 1 gives 10001,
    ''' which is too large, so the box becomes 1, while 100 followed by 1 gives 1001 and is kept.
    ''' Click and DoubleClick both run it, and with no focused box nothing changes.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        'Set the click counter to zero
        clrcounter = 0

        'Determines which text box has the focus & 
        'inserts a "1" in the position of the cursor
        If TextBox1.Focused = True Then
            ' Appending to an empty box just gives the digit, so the first press on a cleared box
            ' yields 1.
            TextBox1.Text = TextBox1.Text & "1"

            'The inputs are not allowed to exceed the maximum numbers indicated.
            If TextBox1.Text > 10000 Then
                ' The comparison works on the text converted to a number, so 10000 itself is kept
                ' and any value from 10001 up is replaced by the single digit.
                TextBox1.Text = "1"
            End If

            'Assign a number to variable and convert to integer for table 
            textbox1Value = CInt(TextBox1.Text)
        End If

        ' The same three steps for the first set's weight box. Only one control can hold focus at
        ' a time, so at most one of these blocks changes anything per press.
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "1"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "1"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        ' TextBox4b starts the second set's triple of set number, weight and reps, which the save
        ' handler copies into exSet2, exWeight2 and exReps2.
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "1"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "1"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        ' TextBox7b starts the third set's triple, copied at save time into exSet3, exWeight3 and
        ' exReps3.
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "1"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "1"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Digit key 2, built like key 1: append, reset to 2 if the value passes 10000, then mirror
    ''' into the integer field. For instance, 5000 followed by 2 gives 50002, which is over the
    ''' limit, so the box shows 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "2"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "2"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "2"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "2"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "2"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "2"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Digit key 3 with the same append, limit and mirror steps; 999 followed by 3 gives 9993,
    ''' which is kept.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "3"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "3"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "3"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "3"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "3"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "3"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 4; 2500 followed by 4 gives 25004, so the box resets to 4 and its field holds 4.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "4"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "4"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "4"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "4"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "4"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "4"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "4"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 5, same pattern; here the reset value is 5, so 1000 then 5 leaves 5 rather than
    ''' 10005.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "5"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If


        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "5"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "5"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "5"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "5"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "5"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "5"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Digit key 6, same pattern as the other digit keys. It also sets clrcounter back to 0, so a
    ''' later clear press starts with the focused box only.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "6"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "6"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "6"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "6"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "6"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "6"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "6"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Digit key 7, same pattern; 12 followed by 7 gives 127, which is well under the limit.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "7"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "7"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "7"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "7"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "7"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "7"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "7"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Digit key 8, same pattern; 9999 followed by 8 gives 99998, which is over 10000, so the box
    ''' becomes 8.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "8"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "8"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "8"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "8"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "8"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "8"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "8"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Digit key 9, same pattern; the reset writes 9 in place of the over-limit text.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "9"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "9"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "9"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "9"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "9"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "9"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "9"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Zero key. It is the only digit key that can turn 1000 into exactly 10000, which is not above
    ''' the limit and is kept; one more zero gives 100000, and the box resets to 0. Because digits
    ''' are appended as text, zeros typed first stay in the box, so 0 then 5 shows 05 while the
    ''' integer field holds 5.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "0"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "0"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "0"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "0"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "0"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "0"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "0"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Clear key, with two stages driven by clrcounter. With clrcounter at 0, it skips the first
    ''' block, empties only the focused box and its integer field, and sets clrcounter to 1. A
    ''' second press with no digit or focus change in between finds 1, empties all nine boxes and
    ''' fields, and moves focus to TextBox1. Example: with 12 typed in TextBox2, one press clears
    ''' TextBox2 and a second press clears everything.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        'clrcounter set to 1 after clear button is clicked 
        If clrcounter = 1 Then
            ' Blanking each box and zeroing its field together keeps the pair in step; without the
            ' zeroing, an emptied box would still save the number last mirrored into it.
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
            'reset the clear counter to zero, when all values are cleared.
            clrcounter = 0

            'set the focus on textbox 1 when complete.
            TextBox1.Focus()

        End If

        ' These per-box blocks also run after the full clear above. If TextBox1 took focus there,
        ' its block empties the already blank TextBox1 and sets clrcounter to 1 again, so a
        ' further press clears all nine once more.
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

    'Create GotFocus events for textboxes 1 - 9
    Private Sub TextBox1_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        'set click counter to zero to allow clearing of screen one time.
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Each GotFocus handler resets the same shared counter, whether the box is tapped or reached
    ''' with the next-box key. So the first clear press in the newly focused box empties only that
    ''' box.
    ''' </summary>
    Private Sub TextBox2_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        'set click counter to zero to allow clearing of the screen one time.
        clrcounter = 0
    End Sub

    Private Sub TextBox3_focued(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
        'set click counter to zero to allow clearing of the screen one time.
        clrcounter = 0
    End Sub

    Private Sub TextBox4b_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4b.GotFocus
        'set click counter to zero to allow clearing of the screen one time.
        clrcounter = 0
    End Sub

    Private Sub TextBox5_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.GotFocus
        'set click counter to zero to allow clearing of the screen one time.
        clrcounter = 0
    End Sub
    Private Sub TextBox6_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.GotFocus
        'set click counter to zero to allow clearing of the screen one time.
        clrcounter = 0
    End Sub

    Private Sub TextBox7b_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7b.GotFocus
        'set click counter to zero to allow clearing of the screen one time.
        clrcounter = 0
    End Sub

    Private Sub TextBox8_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.GotFocus
        'set click counter to zero to allow clearing of the screen one time.
        clrcounter = 0
    End Sub

    Private Sub TextBox9_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus
        'set click counter to zero to allow clearing of the screen one time.
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' KeyChar values are compared by character code, so only 0 through 9 pass the range test,
        ' and setting Handled stops any other printable character from reaching the box.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next-box key: moves focus one step along TextBox1, 2, 3, 4b, 5, 6, 7b, 8 and 9, then from
    ''' TextBox9 back to TextBox1. The checks run in sequence, so without focusflag the box that
    ''' just received focus would pass its own test a few lines later and focus would keep moving.
    ''' With the flag, at most one move happens per press, and if no box is focused, focus stays
    ''' where it is.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        'set focus flag to false so focus change can only occur once.
        Dim focusflag As Integer = 0
        ' And evaluates both sides, unlike AndAlso, which makes no difference here because both
        ' sides are simple reads.
        If TextBox1.Focused = True And focusflag = 0 Then
            TextBox2.Focus()
            'set focus flag to true so focus change can only occur once
            focusflag = 1
        End If
        If TextBox2.Focused = True And focusflag = 0 Then
            TextBox3.Focus()
            focusflag = 1
        End If
        If TextBox3.Focused = True And focusflag = 0 Then
            TextBox4b.Focus()
            focusflag = 1
        End If
        If TextBox4b.Focused = True And focusflag = 0 Then
            TextBox5.Focus()
            focusflag = 1
        End If
        If TextBox5.Focused = True And focusflag = 0 Then
            TextBox6.Focus()
            focusflag = 1
        End If
        If TextBox6.Focused = True And focusflag = 0 Then
            TextBox7b.Focus()
            focusflag = 1
        End If
        If TextBox7b.Focused = True And focusflag = 0 Then
            TextBox8.Focus()
            focusflag = 1
        End If
        If TextBox8.Focused = True And focusflag = 0 Then
            TextBox9.Focus()
            focusflag = 1
        End If
        ' The wrap back to TextBox1 is tested last, so no later check can move focus again in the
        ' same press.
        If TextBox9.Focused = True And focusflag = 0 Then
            TextBox1.Focus()
            focusflag = 1
        End If
    End Sub

    ''' <summary>
    ''' Row values shared by the three inserts of one save: every row gets the same name, date and
    ''' exercise text, and only the set columns differ.
    ''' </summary>
    Private user_name As String
    Private workout_date As Date
    Private thisexercise As String

    'Set the number of sets and reps
    Private exSet1 As Integer
    Private exWeight1 As Integer
    Private exReps1 As Integer
    Private exSet2 As Integer
    Private exWeight2 As Integer
    Private exReps2 As Integer
    Private exSet3 As Integer
    Private exWeight3 As Integer
    Private exReps3 As Integer


    ''' <summary>
    ''' Save key. It ensures the database exists, copies the nine mirror fields into three sets,
    ''' inserts one row per set in set order over one connection, and then asks whether more sets
    ''' follow. Yes clears the sheet for another round, No hides the form, and Cancel leaves the
    ''' entries in place. Only Click is handled here, unlike the keypad keys, which also take
    ''' DoubleClick.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        'call CreateDatabase when the save button is clicked
        'If the databases do not exist, they will be created. 
        'If the databases already exist, they will not be modified 
        'by the CreateDatabase() procedure.
        CreateDatabase()

        ' if savecounter is equal to zero, then save the record for the 
        'first time. when it is finished, set the save counter to one 
        'so the original record is not written to the database.
        If savecounter = 0 Then
            ' Set before any database work, so the guard reads 1 for the rest of this save. The
            ' two places that set it back to 0 are the SqlCeException handler and the last line of
            ' this block.
            savecounter = 1
            ' The boxes map to rows in threes: TextBox1, 2 and 3 feed set_number, weight and reps
            ' of the first row; 4b, 5 and 6 the second; 7b, 8 and 9 the third. A box left blank or
            ' cleared contributes 0, so a successful save writes three rows even when only one set
            ' was entered.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value

            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value

            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            'Get the current date, the home input values by user, name of exercise.
            workout_date = Date.Today
            Dim dateholder As Date = workout_date
            ' Every row gets this fixed literal as user_name, padded with spaces to the nchar(30)
            ' width when stored.
            user_name = "xxx"
            ' This text is 31 characters long, so it fits the nchar(35) exercise column and is
            ' padded to 35 with spaces; the messages below show it as well.
            thisexercise = "Reverse Dumbbell Lateral Raises"

            'Create an instance for the connection object and set it equal to nothing. Create error handling for try block.
            Dim conn As SqlCeConnection = Nothing
            ' No transaction wraps the three inserts. A SqlCeException from any insert skips the
            ' inserts after it, and rows already inserted stay in the file. The exception is
            ' caught here and not rethrown; the user is told the save failed and the sub ends.
            Try
                'Try to connect to the database
                conn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                'Try to insert the record
                Dim conn_Command_1 As SqlCeCommand = conn.CreateCommand
                ' There are three separate commands on one connection, one per set, each with its
                ' own parameter collection, so each row's values are bound independently.
                Dim conn_Command_2 As SqlCeCommand = conn.CreateCommand
                Dim conn_Command_3 As SqlCeCommand = conn.CreateCommand

                'Create the SQL statement that will be sent to the database.
                conn_Command_1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight," _
                               & "reps) Values (?,?,?,?,?,?)"
                'Set the parameters so that the values are assigned to the corresponding text fields.
                conn_Command_1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, _
                      30))
                ' The ? markers in the statement are positional, so these Add calls must follow
                ' the insert's column order: user_name, date, exercise, set_number, weight, reps.
                ' The names are used below only to look the parameters up when assigning values.
                conn_Command_1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                conn_Command_1.Parameters.Add(New SqlCeParameter("exercise", _
                      SqlDbType.NChar, 35))
                conn_Command_1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                conn_Command_1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                conn_Command_1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                conn_Command_1.Parameters("user_name").Value = user_name
                ' Date.Today carries no time of day, so all three rows share the same date at
                ' midnight, and saves made on the same day get the same date value.
                conn_Command_1.Parameters("date").Value = workout_date
                conn_Command_1.Parameters("exercise").Value = thisexercise
                ' The first row takes the first set's three numbers.
                conn_Command_1.Parameters("set_number").Value = exSet1
                conn_Command_1.Parameters("weight").Value = exWeight1
                conn_Command_1.Parameters("reps").Value = exReps1

                ' The connection opens only here, after the first command is fully set up, and
                ' stays open for all three inserts until the Finally below closes it.
                conn.Open()
                conn_Command_1.ExecuteNonQuery()

                'Create the SQL statement that will be sent to the database.
                conn_Command_2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight," _
                               & "reps) Values (?,?,?,?,?,?)"
                'Set the parameters so that the values are assigned to the corresponding text fields.
                conn_Command_2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, _
                      30))
                conn_Command_2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                conn_Command_2.Parameters.Add(New SqlCeParameter("exercise", _
                      SqlDbType.NChar, 35))
                conn_Command_2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                conn_Command_2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                conn_Command_2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                conn_Command_2.Parameters("user_name").Value = user_name
                conn_Command_2.Parameters("date").Value = workout_date
                conn_Command_2.Parameters("exercise").Value = thisexercise
                ' The second row takes values from TextBox4b, TextBox5 and TextBox6 by way of
                ' exSet2, exWeight2 and exReps2.
                conn_Command_2.Parameters("set_number").Value = exSet2
                conn_Command_2.Parameters("weight").Value = exWeight2
                conn_Command_2.Parameters("reps").Value = exReps2
                conn_Command_2.ExecuteNonQuery()


                'Create the SQL statement that will be sent to the database.
                conn_Command_3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight," _
                               & "reps) Values (?,?,?,?,?,?)"
                'Set the parameters so that the values are assigned to the corresponding text fields.
                conn_Command_3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, _
                      30))
                conn_Command_3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                conn_Command_3.Parameters.Add(New SqlCeParameter("exercise", _
                      SqlDbType.NChar, 35))
                conn_Command_3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                conn_Command_3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                conn_Command_3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                conn_Command_3.Parameters("user_name").Value = user_name
                conn_Command_3.Parameters("date").Value = workout_date
                conn_Command_3.Parameters("exercise").Value = thisexercise
                ' The third row takes values from TextBox7b, TextBox8 and TextBox9 by way of
                ' exSet3, exWeight3 and exReps3.
                conn_Command_3.Parameters("set_number").Value = exSet3
                conn_Command_3.Parameters("weight").Value = exWeight3
                conn_Command_3.Parameters("reps").Value = exReps3

                conn_Command_3.ExecuteNonQuery()
            Catch ex As SqlCeException
                'Catch error 
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message _
                , MsgBoxStyle.Critical, "Workout Wizard")
                ' Clearing the guard lets the user press save again after reading the message,
                ' since this path leaves before the reset at the end. The Exit Sub still runs the
                ' Finally first, so the connection is closed before returning.
                savecounter = 0
                Exit Sub
            Finally
                'If the connection state is open then close the connection to the database.

                If conn.State = ConnectionState.Open Then
                    ' The state test skips Close when the exception came before conn.Open ran, or
                    ' when Open itself failed.
                    conn.Close()
                End If

            End Try

            'End of WorkoutWizard Database insert

            'Create the instance for yesOrNo and set equal to the MsgBox so that it 
            'will display the add another exercise or save and quit options, if 
            ' save is executed.
            Dim yesOrNo As MsgBoxResult = MsgBox("Your " & thisexercise & " sets have been saved." _
            & " Will you be adding more sets for this exercise?" _
            , MsgBoxStyle.YesNoCancel, "Workout Wizard")

            'If the user clicks the yes button (6)in the msg box, then clear all the 
            'readonly text boxes
            'and put the focus on Textbox1, which enables the user to add another set
            ' record with the same date without having to scroll back to the top. 
            'Also set the textbox values to nothing and the vparam value to zero before
            ' clicking anywhere on the form.
            If yesOrNo = MsgBoxResult.Yes Then

                ' On the Yes path, every box and its integer field are reset together, and focus
                ' goes to TextBox1 so the next entry starts at the first set's set-number box.
                ' Because the fields are zeroed, a save pressed before any new digit would write
                ' three rows of zeros.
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

            'If the user clicks the no button (7)in the msg box, 
            'then go back to the home menu.
            If yesOrNo = MsgBoxResult.No Then

                ' On the No path, the form is hidden rather than closed, so its entries and fields
                ' stay as they were. Cancel matches neither test, so the sheet stays open with its
                ' values, and pressing save again writes the same three rows a second time.
                Me.Hide()
            End If
            ' Reached on Yes, No and Cancel alike, so the next press of save starts a new save.
            savecounter = 0
        End If
    End Sub
End Class
