''' <summary>
''' Records three sets of barbell shrugs on one form and stores each set as a row in a local SQL
''' Server CE database. Nine text boxes form three groups of set number, weight and reps. They are
''' filled from on-screen picture-box digit keys, a clear key and a next-box key, all of which act
''' only on the box that holds the focus and keep a matching integer field in step with its text.
''' The save key reads those integer fields rather than the box text, makes sure the database exists
''' through CreateDatabase, and inserts three rows. clrcounter is state shared by the clear key, the
''' digit keys and the GotFocus handlers, while savecounter guards the save handler; the menu
''' handlers open other forms through instances kept on formTracker.
''' </summary>
Public Class Barbell_Shrugs_Sheet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Entry point: Application.Run makes a new instance of this form the main form and runs the
    ''' message loop until that form closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Barbell_Shrugs_Sheet)
    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, this one never reuses an open wizard: it closes any tracked
    ''' instance and always builds a new one, so each pick shows a freshly constructed
    ''' WorkoutWizard.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' formTracker.frmWorkoutWizard is Nothing only before the first pick; afterwards the old
        ' instance is closed before being replaced.
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' Closing first stops two wizard windows from being open at once when the reference is
            ' overwritten on the next line.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Builds the form only the first time; later picks show the same instance held on formTracker,
    ''' so whatever state that form had is kept.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same lazy pattern: one instance is created on first use and then reused through
        ' formTracker.
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Reuses the instance stored on formTracker once it exists, otherwise creates it.
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Creates the form on first use only; every later call shows the tracked instance again.
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' First call creates and stores the form; later calls show the stored one.
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The tracked instance is created once and shown on each call after that.
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Lazily creates the form, then shows the shared instance from formTracker.
        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started
        End If
        formTracker.frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' One shared instance, created on the first call and reused after.
        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs
        End If
        formTracker.frmFaqs.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Creates the form once and shows the tracked instance on every call.
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

    ''' <summary>
    ''' Clear-key state, either 0 or 1. It is 1 only right after a clear press has emptied the
    ''' focused box; any digit key or any box taking the focus sets it back to 0.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while the save handler is running and back to 0 when it finishes or fails, so a
    ''' click that reaches the handler mid-save does nothing.
    ''' </summary>
    Private savecounter As Integer = 0
    ''' <summary>
    ''' Integer copies of the nine boxes. Only the digit keys set them from the text, and the clear
    ''' key and a Yes answer after saving reset them to 0. Text typed straight into a box is not
    ''' copied here, and these fields, not the text, are what get saved.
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
    ''' user_name, workout_date and thisexercise are set at the start of each save and are written
    ''' into all three rows of that save.
    ''' </summary>
    Private user_name As String
    Private workout_date As DateTime
    Private thisexercise As String
    ''' <summary>
    ''' Snapshot of the nine box values taken at the start of a save: set, weight and reps for the
    ''' first, second and third group of boxes.
    ''' </summary>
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
    ''' Giving TextBox1 the focus at load matters because every keypad handler acts only on a
    ''' focused box; with no box focused a digit press changes nothing.
    ''' </summary>
    Private Sub Barbell_Shrugs_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()        'when windows opens put cursor in first textbox1
    End Sub

    ''' <summary>
    ''' Makes sure the database file and its table exist before the save inserts run. Only the
    ''' file's presence is checked: when the file is already there, nothing here runs. The save
    ''' handler calls this before its Try block, so an error raised here does not reach that block's
    ''' message box.
    ''' </summary>
    Private Sub CreateDatabase()
        ' The same file path appears in this check and in both connection strings here and in the
        ' save handler; they must stay in step or the check and the inserts would use different
        ' files.
        If System.IO.File.Exists("\My Documents\pww_dbase.sdf") = False Then
            ' The engine is disposed in the Finally block even if CreateDatabase throws, and the
            ' exception still propagates to the caller.
            Dim engine As New System.Data.SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            Try
                engine.CreateDatabase()
            Finally
                engine.Dispose()
            End Try

            ' A fresh connection is needed to add the table, because the engine only creates the
            ' empty database file.
            Dim cn As New System.Data.SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                cn.Open()
                ' IDENTITY(0,1) numbers rows from 0 upward in steps of 1. The nchar columns are
                ' fixed width, so names and exercise text are stored padded to 30 and 35
                ' characters. The comment column is never filled by the save handler's inserts.
                Dim sql As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim command As New System.Data.SqlServerCe.SqlCeCommand(sql, cn)
                command.CommandType = CommandType.Text
                command.ExecuteNonQuery()
            Finally
                cn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Digit key 1, on both Click and DoubleClick so quick repeated taps each add a digit. It
    ''' appends to whichever box is focused, keeps the value at most 10000, and stores the result in
    ''' that box's integer field. Each box is checked on its own, so with no box focused nothing
    ''' happens.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit press breaks a pending clear-all, so the clear key must be pressed twice in a
        ' row to empty every box.
        clrcounter = 0
        If TextBox1.Focused = True Then
            ' Appending as text builds the number left to right: "12" then "1" gives "121".
            TextBox1.Text += "1"
            ' Values over 10000 restart the box at the digit just pressed. For example, "1000"
            ' plus "1" is 10001, so the box becomes "1", while "1000" plus "0" is exactly 10000
            ' and stays. Since the text never goes past five digits, CInt below cannot overflow
            ' Integer.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The text is never empty here because a digit was just appended, and the KeyPress
            ' filter keeps typed characters to digits, so the conversion has only digits to read.
            textbox1Value = CInt(TextBox1.Text)
        End If
        ' The same append, cap and store steps repeat for each of the remaining boxes.
        If TextBox2.Focused = True Then
            TextBox2.Text += "1"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text += "1"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text += "1"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text += "1"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text += "1"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text += "1"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text += "1"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text += "1"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 2; same steps as key 1. For example, "5000" plus "2" is 50002, which is over
    ''' 10000, so the box resets to "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "2"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text += "2"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text += "2"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text += "2"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text += "2"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text += "2"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text += "2"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text += "2"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text += "2"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 3; appends "3" to the focused box, restarts it at "3" past 10000, and updates its
    ''' integer field.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "3"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text += "3"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text += "3"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text += "3"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text += "3"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text += "3"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text += "3"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text += "3"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text += "3"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 4, working the same way as the other digit keys.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "4"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text += "4"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text += "4"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text += "4"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text += "4"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text += "4"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text += "4"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text += "4"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text += "4"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 5; "2000" plus "5" gives 20005, so the box is restarted as "5".
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "5"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text += "5"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text += "5"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text += "5"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text += "5"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text += "5"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text += "5"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text += "5"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text += "5"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 6; same append, cap and store steps for the focused box.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "6"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text += "6"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text += "6"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text += "6"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text += "6"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text += "6"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text += "6"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text += "6"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text += "6"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 7, same as the other digit keys.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "7"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text += "7"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text += "7"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text += "7"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text += "7"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text += "7"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text += "7"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text += "7"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text += "7"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 8; any value past 10000 after appending restarts the box at "8".
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "8"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text += "8"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text += "8"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text += "8"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text += "8"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text += "8"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text += "8"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text += "8"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text += "8"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 9; "9999" plus "9" is 99999, over the cap, so the box becomes "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "9"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text += "9"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text += "9"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text += "9"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text += "9"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text += "9"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text += "9"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text += "9"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text += "9"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 0. Leading zeros are kept in the text: "0" plus "0" shows "00" and converts to 0.
    ''' "10000" plus "0" is 100000, over the cap, so the box resets to "0".
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "0"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text += "0"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text += "0"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text += "0"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text += "0"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text += "0"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text += "0"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text += "0"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text += "0"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Clear key. The first press empties only the focused box and sets clrcounter to 1. A second
    ''' press straight after, with no digit press or change of focus between, empties all nine boxes
    ''' and their integer fields.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' For example, with TextBox5 focused: the first press empties TextBox5, and a second press
        ' finds clrcounter = 1, clears everything and moves the focus to TextBox1.
        If clrcounter = 1 Then      'clear out all text boxes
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
            ' Reset before moving the focus, so the all-clear does not stay armed on its own.
            clrcounter = 0
            TextBox1.Focus()        'put cursor in first textbox1 in lineup
        End If
        ' These per-box checks also run after the clear-all block. When TextBox1 has just taken
        ' the focus there, its check empties it again and sets clrcounter back to 1, so one more
        ' press clears every box again.
        If TextBox1.Focused = True Then     'if textbox1 is active clear it out
            TextBox1.Text = ""
            textbox1Value = 0
            clrcounter = 1
        End If
        If TextBox2.Focused = True Then     'if textbox2 is active clear it out
            TextBox2.Text = ""
            textbox2Value = 0
            clrcounter = 1
        End If
        If TextBox3.Focused = True Then     'if textbox3 is active clear it out
            TextBox3.Text = ""
            textbox3Value = 0
            clrcounter = 1
        End If
        If TextBox4b.Focused = True Then     'if textbox4b is active clear it out
            TextBox4b.Text = ""
            textbox4bValue = 0
            clrcounter = 1
        End If
        If TextBox5.Focused = True Then     'if textbox5 is active clear it out
            TextBox5.Text = ""
            textbox5Value = 0
            clrcounter = 1
        End If
        If TextBox6.Focused = True Then     'if textbox6 is active clear it out
            TextBox6.Text = ""
            textbox6Value = 0
            clrcounter = 1
        End If
        If TextBox7b.Focused = True Then     'if textbox7b is active clear it out
            TextBox7b.Text = ""
            textbox7bValue = 0
            clrcounter = 1
        End If
        If TextBox8.Focused = True Then     'if textbox8 is active clear it out
            TextBox8.Text = ""
            textbox8Value = 0
            clrcounter = 1
        End If
        If TextBox9.Focused = True Then     'if textbox9 is active clear it out
            TextBox9.Text = ""
            textbox9Value = 0
            clrcounter = 1
        End If
    End Sub

    ''' <summary>
    ''' Each box's GotFocus resets clrcounter, so moving to another box, by tapping it or with the
    ''' next-box key, cancels a pending clear-all.
    ''' </summary>
    Private Sub TextBox1_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        clrcounter = 0
    End Sub

    Private Sub TextBox2_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Same reset for TextBox3 taking the focus.
    ''' </summary>
    Private Sub TextBox3_focued(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Same reset for TextBox4b.
    ''' </summary>
    Private Sub TextBox4b_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4b.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Same reset for TextBox5.
    ''' </summary>
    Private Sub TextBox5_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Same reset for TextBox6.
    ''' </summary>
    Private Sub TextBox6_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Same reset for TextBox7b.
    ''' </summary>
    Private Sub TextBox7b_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7b.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Same reset for TextBox8.
    ''' </summary>
    Private Sub TextBox8_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Same reset for TextBox9.
    ''' </summary>
    Private Sub TextBox9_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Setting Handled drops the key, so letters and punctuation never reach the box; control
        ' keys such as backspace still pass.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next-box key: moves the focus one box forward through TextBox1, 2, 3, 4b, 5, 6, 7b, 8 and 9,
    ''' and wraps from TextBox9 back to TextBox1. With no box focused it does nothing.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Focus() moves the focus at once, so after TextBox1 hands it to TextBox2 the TextBox2
        ' check would pass too. Without done, the focus would step through every box and wrap back
        ' to TextBox1. Setting done after the first move stops that chain.
        Dim done As Integer
        done = 0
        If TextBox1.Focused = True And done = 0 Then
            TextBox2.Focus()
            done = 1
        End If
        If TextBox2.Focused = True And done = 0 Then
            TextBox3.Focus()
            done = 1
        End If
        If TextBox3.Focused = True And done = 0 Then
            TextBox4b.Focus()
            done = 1
        End If
        If TextBox4b.Focused = True And done = 0 Then
            TextBox5.Focus()
            done = 1
        End If
        If TextBox5.Focused = True And done = 0 Then
            TextBox6.Focus()
            done = 1
        End If
        If TextBox6.Focused = True And done = 0 Then
            TextBox7b.Focus()
            done = 1
        End If
        If TextBox7b.Focused = True And done = 0 Then
            TextBox8.Focus()
            done = 1
        End If
        If TextBox8.Focused = True And done = 0 Then
            TextBox9.Focus()
            done = 1
        End If
        ' The last box wraps to the first, so repeated presses cycle through all nine boxes.
        If TextBox9.Focused = True And done = 0 Then
            TextBox1.Focus()
            done = 1
        End If
    End Sub

    ''' <summary>
    ''' Save key, on Click only. It ensures the database exists, copies the nine integer fields into
    ''' three set records, inserts them as three rows, then asks whether more sets follow.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Must run before the connection below opens, because the inserts need the file and the
        ' Workout_ppc table to exist.
        CreateDatabase()            'creates database if doesn't already exist
        ' savecounter is 1 for the whole save, including while the message boxes are open, so a
        ' click that arrives in that time skips the save.
        If savecounter = 0 Then
            savecounter = 1
            ' Boxes map in groups of three: 1, 2 and 3 give set, weight and reps of the first row;
            ' 4b, 5 and 6 the second; 7b, 8 and 9 the third. An empty box saves as 0 because its
            ' field is 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Today has no time part, so every row saved on the same day carries the same date
            ' value.
            workout_date = DateTime.Today
            ' The same user_name literal goes into every row; it fits inside the nchar(30) column.
            user_name = "xxx"
            thisexercise = "Barbell Shrugs"
            ' Declared outside the Try and started as Nothing so the Finally block can refer to
            ' it.
            Dim SQLconn As SqlServerCe.SqlCeConnection = Nothing
            Try
                SQLconn = New System.Data.SqlServerCe.SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' All three commands share one connection, which is opened once before the first
                ' insert and used for all three in turn.
                Dim SQLobject As SqlServerCe.SqlCeCommand = SQLconn.CreateCommand
                Dim SQL2object As SqlServerCe.SqlCeCommand = SQLconn.CreateCommand
                Dim SQL3object As SqlServerCe.SqlCeCommand = SQLconn.CreateCommand

                'set up query and parameters
                SQLobject.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The ? placeholders are bound by position, so parameters must be added in the
                ' same order as the column list; the names are used only to look each parameter up
                ' when setting its value. The sizes 30 and 35 match the nchar column widths.
                SQLobject.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                SQLobject.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                SQLobject.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                SQLobject.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                SQLobject.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                SQLobject.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))
                SQLobject.Parameters("user_name").Value = user_name
                SQLobject.Parameters("date").Value = workout_date
                SQLobject.Parameters("exercise").Value = thisexercise
                SQLobject.Parameters("set_number").Value = exSet1
                SQLobject.Parameters("weight").Value = exWeight1
                SQLobject.Parameters("reps").Value = exReps1
                ' The connection opens only after the first command is fully set up, and stays
                ' open for all three inserts.
                SQLconn.Open()
                ' Each insert commits on its own with no transaction around them, so if the second
                ' or third insert fails, the rows already inserted stay in the table.
                SQLobject.ExecuteNonQuery()       '1st insert here
                ' The second command repeats the same statement and parameter layout with the
                ' second group's values.
                SQL2object.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                SQL2object.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                SQL2object.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                SQL2object.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                SQL2object.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                SQL2object.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                SQL2object.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))
                SQL2object.Parameters("user_name").Value = user_name
                SQL2object.Parameters("date").Value = workout_date
                SQL2object.Parameters("exercise").Value = thisexercise
                SQL2object.Parameters("set_number").Value = exSet2
                SQL2object.Parameters("weight").Value = exWeight2
                SQL2object.Parameters("reps").Value = exReps2
                SQL2object.ExecuteNonQuery()        '2nd insert here
                ' The third command does the same with the third group's values.
                SQL3object.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                SQL3object.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                SQL3object.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                SQL3object.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                SQL3object.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                SQL3object.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                SQL3object.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))
                SQL3object.Parameters("user_name").Value = user_name
                SQL3object.Parameters("date").Value = workout_date
                SQL3object.Parameters("exercise").Value = thisexercise
                SQL3object.Parameters("set_number").Value = exSet3
                SQL3object.Parameters("weight").Value = exWeight3
                SQL3object.Parameters("reps").Value = exReps3
                SQL3object.ExecuteNonQuery()        '3rd insert here
            Catch exp As SqlServerCe.SqlCeException
                ' Only SqlCeException is caught here. The user is told which exercise failed,
                ' savecounter is reset so the save key can be pressed again, and Exit Sub skips
                ' the more-sets prompt while the Finally block still runs.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & exp.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' A SqlCeException from any step is caught above, leaves the rest of the
                ' inserts unrun and ends the save without the message below. The connection
                ' is closed only if it reached the open state.
                If SQLconn.State = System.Data.ConnectionState.Open Then SQLconn.Close()
            End Try
            ' Reached only after all three inserts succeed. The Yes, No and Cancel answers each
            ' lead to a different next state for the form.
            Dim result As MsgBoxResult = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            ' Yes empties all nine boxes and their integer fields and puts the focus back on
            ' TextBox1, ready for the next three sets.
            If result = MsgBoxResult.Yes Then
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
                TextBox1.Focus()        'put cursor in first textbox1 in lineup
            End If
            ' No hides the form rather than closing it, so the instance and the values in its
            ' boxes remain. Cancel changes nothing, so a later save click inserts the same values
            ' again.
            If result = MsgBoxResult.No Then
                Me.Hide()
            End If
            ' Reset for every answer, which re-enables the save key.
            savecounter = 0
        End If
    End Sub
End Class
