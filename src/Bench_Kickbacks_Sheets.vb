' Runs a data-entry form where a user records three sets of one exercise in nine text boxes and
' stores them as rows in a local SQL Server Compact database. Each set has a set number, a weight
' and a rep count. Ten picture-box keys append a digit to whichever box has focus, keep its value
' at or below 10000 and mirror it into an Integer field. A clear key empties the focused box on
' the first press and all nine boxes on a second press in a row, and a next key moves focus
' through the boxes in a fixed cycle. The save key makes sure the database file exists, copies the
' nine fields into per-set fields, inserts three rows over one connection, and then asks whether
' more sets follow.
Imports System.Data.SqlServerCe
Imports System.IO

Partial Public Class Bench_Kickbacks_Sheets
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the designer controls; every handler below reads the text boxes and picture boxes
    ''' directly, so InitializeComponent has to run before any of them can fire.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Integer copies of the nine boxes, written by the keypad and clear handlers and read by the
    ''' save handler. Boxes 1 to 3 hold the set number, weight and reps of the first set, 4b to 6
    ''' the second set, and 7b to 9 the third.
    ''' </summary>
    Dim textbox1Value As Integer
    Dim textbox2Value As Integer
    Dim textbox3Value As Integer
    Dim textbox4bValue As Integer
    Dim textbox5Value As Integer
    Dim textbox6Value As Integer
    Dim textbox7bValue As Integer
    Dim textbox8Value As Integer
    Dim textbox9Value As Integer
    ''' <summary>
    ''' Clear-key state. At 0, the next clear press empties only the focused box; at 1, the previous
    ''' action was such a single clear, so the next press empties all nine. Any digit press or any
    ''' box gaining focus puts it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while a save runs and back to 0 when it ends or fails; a save click that arrives
    ''' while it is 1 does nothing.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' Column values shared by all three inserts of one save.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As Date
    Dim thisexercise As String
    ''' <summary>
    ''' Per-set snapshot of the nine Integer fields, taken at the start of a save, so the three
    ''' inserts use the values as they stood when the save key was pressed.
    ''' </summary>
    Dim exSet1, exWeight1, exReps1 As Integer
    Dim exSet2, exWeight2, exReps2 As Integer
    Dim exSet3, exWeight3, exReps3 As Integer

    ''' <summary>
    ''' Entry point when this form is the startup object; Application.Run shows the form and returns
    ''' only when it closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Bench_Kickbacks_Sheets)

    End Sub

#Region "Main Menu "

    ''' <summary>
    ''' Unlike the other menu handlers, this one closes any wizard already open and always shows a
    ''' fresh instance, so the wizard starts from its initial state each time.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else : formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Shows the shared instance held in formTracker and creates it only on first use. Later clicks
    ''' show that same instance with whatever state it kept.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub
    ''' <summary>
    ''' Same create-once-then-show pattern as the handler above, for its own form reference.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub
    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub
    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub
    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started
        End If
        formTracker.frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs
        End If
        formTracker.frmFaqs.Show()
    End Sub
    ''' <summary>
    ''' Again create-once: an existing instance is shown as it was left rather than rebuilt.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub
#End Region

#Region "Workout Sheet Numeric Inputs"
    ''' <summary>
    ''' Puts focus on the first box at load, so the digit keys, which only write into a focused box,
    ''' have a target straight away.
    ''' </summary>
    Private Sub Bench_Kickbacks_Sheets_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()

    End Sub
    ''' <summary>
    ''' Ensures the database file and its table exist before any insert. When the file is already
    ''' there it returns at once without checking the table, which makes it cheap to call before
    ''' every save.
    ''' </summary>
    Private Sub CreateDatabase()
        Dim connectionString As String = "data source=\My Documents\pww_dbase.sdf"
        Dim commandString As String
        ' An existing file counts as a ready database, so the table is only created together with
        ' a new file.
        If File.Exists("\My Documents\pww_dbase.sdf") Then Return
        ' The engine only builds the empty file; the table needs a separate connection and
        ' command.
        Dim engine As SqlCeEngine = New SqlCeEngine(connectionString)
        engine.CreateDatabase()
        engine.Dispose()
        Dim connection As SqlCeConnection = New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
        Try
            connection.Open()
            ' exercise_id is an identity starting at 0 and rising by 1, so rows are numbered in
            ' insert order. The comment column is not filled by the save handler below, so it
            ' stays null.
            commandString = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
            Dim command As SqlCeCommand = New SqlCeCommand(commandString, connection)
            command.CommandType = CommandType.Text
            command.ExecuteNonQuery()
        Finally
            ' Closing in Finally releases the file even when CREATE TABLE fails; the exception
            ' still goes on to the caller.
            connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Digit key 1. Only one box can have focus, so at most one of the nine blocks runs. Resetting
    ''' clrcounter first means a clear press after typing empties only the focused box.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            ' Appends the digit to the existing text, so pressing 1 then 2 in an empty box gives
            ' 12.
            TextBox1.Text = TextBox1.Text() & "1"
            ' The text is converted to a number for this comparison, which keeps the value at or
            ' below 10000. For example, 1000 followed by 1 gives 10001, which is above the limit,
            ' so the box restarts at the digit just pressed, 1.
            If TextBox1.Text > 10000 Then TextBox1.Text = "1"
            ' The save handler reads this field, not the box. In this code it is updated only by
            ' the keypad, clear and save handlers, so digits typed straight into the box change
            ' its text without changing this field.
            textbox1Value = TextBox1.Text
        End If

        ' Weight of the first set, handled with the same append, limit check and field update.
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text() & "1"
            If TextBox2.Text > 10000 Then TextBox2.Text = "1"
            textbox2Value = TextBox2.Text

        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text() & "1"
            If TextBox3.Text > 10000 Then TextBox3.Text = "1"
            textbox3Value = TextBox3.Text

        End If
        ' TextBox4b starts the second set; its field becomes exSet2 on save.
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text() & "1"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "1"
            textbox4bValue = TextBox4b.Text

        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text() & "1"
            If TextBox5.Text > 10000 Then TextBox5.Text = "1"
            textbox5Value = TextBox5.Text

        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text() & "1"
            If TextBox6.Text > 10000 Then TextBox6.Text = "1"
            textbox6Value = TextBox6.Text

        End If
        ' TextBox7b starts the third set; its field becomes exSet3 on save.
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text() & "1"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "1"
            textbox7bValue = TextBox7b.Text

        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text() & "1"
            If TextBox8.Text > 10000 Then TextBox8.Text = "1"
            textbox8Value = TextBox8.Text

        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text() & "1"
            If TextBox9.Text > 10000 Then TextBox9.Text = "1"
            textbox9Value = TextBox9.Text

        End If
    End Sub

    ''' <summary>
    ''' Digit key 2, with the same steps as key 1. For the limit, 1000 followed by 2 gives 10002, so
    ''' the box restarts at 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text() & "2"
            If TextBox1.Text > 10000 Then TextBox1.Text = "2"
            textbox1Value = TextBox1.Text

        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text() & "2"
            If TextBox2.Text > 10000 Then TextBox2.Text = "2"
            textbox2Value = TextBox2.Text

        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text() & "2"
            If TextBox3.Text > 10000 Then TextBox3.Text = "2"
            textbox3Value = TextBox3.Text

        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text() & "2"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "2"
            textbox4bValue = TextBox4b.Text

        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text() & "2"
            If TextBox5.Text > 10000 Then TextBox5.Text = "2"
            textbox5Value = TextBox5.Text

        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text() & "2"
            If TextBox6.Text > 10000 Then TextBox6.Text = "2"
            textbox6Value = TextBox6.Text

        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text() & "2"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "2"
            textbox7bValue = TextBox7b.Text

        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text() & "2"
            If TextBox8.Text > 10000 Then TextBox8.Text = "2"
            textbox8Value = TextBox8.Text

        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text() & "2"
            If TextBox9.Text > 10000 Then TextBox9.Text = "2"
            textbox9Value = TextBox9.Text

        End If
    End Sub

    ''' <summary>
    ''' Digit key 3; same steps as key 1, with 3 as both the appended digit and the restart value.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text() & "3"
            If TextBox1.Text > 10000 Then TextBox1.Text = "3"
            textbox1Value = TextBox1.Text

        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text() & "3"
            If TextBox2.Text > 10000 Then TextBox2.Text = "3"
            textbox2Value = TextBox2.Text

        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text() & "3"
            If TextBox3.Text > 10000 Then TextBox3.Text = "3"
            textbox3Value = TextBox3.Text

        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text() & "3"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "3"
            textbox4bValue = TextBox4b.Text

        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text() & "3"
            If TextBox5.Text > 10000 Then TextBox5.Text = "3"
            textbox5Value = TextBox5.Text

        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text() & "3"
            If TextBox6.Text > 10000 Then TextBox6.Text = "3"
            textbox6Value = TextBox6.Text

        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text() & "3"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "3"
            textbox7bValue = TextBox7b.Text

        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text() & "3"
            If TextBox8.Text > 10000 Then TextBox8.Text = "3"
            textbox8Value = TextBox8.Text

        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text() & "3"
            If TextBox9.Text > 10000 Then TextBox9.Text = "3"
            textbox9Value = TextBox9.Text

        End If
    End Sub

    ''' <summary>
    ''' Digit key 4. A box holding 9999 becomes 99994, which is above 10000, so it restarts at 4.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then

            TextBox1.Text = TextBox1.Text() & "4"
            If TextBox1.Text > 10000 Then TextBox1.Text = "4"
            textbox1Value = TextBox1.Text

        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text() & "4"
            If TextBox2.Text > 10000 Then TextBox2.Text = "4"
            textbox2Value = TextBox2.Text

        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text() & "4"
            If TextBox3.Text > 10000 Then TextBox3.Text = "4"
            textbox3Value = TextBox3.Text

        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text() & "4"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "4"
            textbox4bValue = TextBox4b.Text

        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text() & "4"
            If TextBox5.Text > 10000 Then TextBox5.Text = "4"
            textbox5Value = TextBox5.Text

        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text() & "4"
            If TextBox6.Text > 10000 Then TextBox6.Text = "4"
            textbox6Value = TextBox6.Text

        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text() & "4"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "4"
            textbox7bValue = TextBox7b.Text

        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text() & "4"
            If TextBox8.Text > 10000 Then TextBox8.Text = "4"
            textbox8Value = TextBox8.Text

        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text() & "4"
            If TextBox9.Text > 10000 Then TextBox9.Text = "4"
            textbox9Value = TextBox9.Text

        End If
    End Sub

    ''' <summary>
    ''' Digit key 5; same steps, and clrcounter is reset here too so a clear press that follows acts
    ''' on one box only.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text() & "5"
            If TextBox1.Text > 10000 Then TextBox1.Text = "5"
            textbox1Value = TextBox1.Text

        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text() & "5"
            If TextBox2.Text > 10000 Then TextBox2.Text = "5"
            textbox2Value = TextBox2.Text

        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text() & "5"
            If TextBox3.Text > 10000 Then TextBox3.Text = "5"
            textbox3Value = TextBox3.Text

        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text() & "5"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "5"
            textbox4bValue = TextBox4b.Text

        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text() & "5"
            If TextBox5.Text > 10000 Then TextBox5.Text = "5"
            textbox5Value = TextBox5.Text

        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text() & "5"
            If TextBox6.Text > 10000 Then TextBox6.Text = "5"
            textbox6Value = TextBox6.Text

        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text() & "5"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "5"
            textbox7bValue = TextBox7b.Text

        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text() & "5"
            If TextBox8.Text > 10000 Then TextBox8.Text = "5"
            textbox8Value = TextBox8.Text

        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text() & "5"
            If TextBox9.Text > 10000 Then TextBox9.Text = "5"
            textbox9Value = TextBox9.Text

        End If
    End Sub

    ''' <summary>
    ''' Digit key 6; same append and limit rule, restarting at 6 when the result exceeds 10000.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text() & "6"
            If TextBox1.Text > 10000 Then TextBox1.Text = "6"
            textbox1Value = TextBox1.Text

        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text() & "6"
            If TextBox2.Text > 10000 Then TextBox2.Text = "6"
            textbox2Value = TextBox2.Text

        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text() & "6"
            If TextBox3.Text > 10000 Then TextBox3.Text = "6"
            textbox3Value = TextBox3.Text

        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text() & "6"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "6"
            textbox4bValue = TextBox4b.Text

        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text() & "6"
            If TextBox5.Text > 10000 Then TextBox5.Text = "6"
            textbox5Value = TextBox5.Text

        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text() & "6"
            If TextBox6.Text > 10000 Then TextBox6.Text = "6"
            textbox6Value = TextBox6.Text

        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text() & "6"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "6"
            textbox7bValue = TextBox7b.Text

        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text() & "6"
            If TextBox8.Text > 10000 Then TextBox8.Text = "6"
            textbox8Value = TextBox8.Text

        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text() & "6"
            If TextBox9.Text > 10000 Then TextBox9.Text = "6"
            textbox9Value = TextBox9.Text

        End If
    End Sub

    ''' <summary>
    ''' Digit key 7; same steps as the other digit keys.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text() & "7"
            If TextBox1.Text > 10000 Then TextBox1.Text = "7"
            textbox1Value = TextBox1.Text

        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text() & "7"
            If TextBox2.Text > 10000 Then TextBox2.Text = "7"
            textbox2Value = TextBox2.Text

        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text() & "7"
            If TextBox3.Text > 10000 Then TextBox3.Text = "7"
            textbox3Value = TextBox3.Text

        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text() & "7"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "7"
            textbox4bValue = TextBox4b.Text

        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text() & "7"
            If TextBox5.Text > 10000 Then TextBox5.Text = "7"
            textbox5Value = TextBox5.Text

        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text() & "7"
            If TextBox6.Text > 10000 Then TextBox6.Text = "7"
            textbox6Value = TextBox6.Text

        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text() & "7"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "7"
            textbox7bValue = TextBox7b.Text

        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text() & "7"
            If TextBox8.Text > 10000 Then TextBox8.Text = "7"
            textbox8Value = TextBox8.Text

        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text() & "7"
            If TextBox9.Text > 10000 Then TextBox9.Text = "7"
            textbox9Value = TextBox9.Text

        End If
    End Sub

    ''' <summary>
    ''' Digit key 8; same steps, restarting at 8 past the limit.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text() & "8"
            If TextBox1.Text > 10000 Then TextBox1.Text = "8"
            textbox1Value = TextBox1.Text

        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text() & "8"
            If TextBox2.Text > 10000 Then TextBox2.Text = "8"
            textbox2Value = TextBox2.Text

        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text() & "8"
            If TextBox3.Text > 10000 Then TextBox3.Text = "8"
            textbox3Value = TextBox3.Text

        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text() & "8"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "8"
            textbox4bValue = TextBox4b.Text

        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text() & "8"
            If TextBox5.Text > 10000 Then TextBox5.Text = "8"
            textbox5Value = TextBox5.Text

        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text() & "8"
            If TextBox6.Text > 10000 Then TextBox6.Text = "8"
            textbox6Value = TextBox6.Text

        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text() & "8"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "8"
            textbox7bValue = TextBox7b.Text

        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text() & "8"
            If TextBox8.Text > 10000 Then TextBox8.Text = "8"
            textbox8Value = TextBox8.Text

        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text() & "8"
            If TextBox9.Text > 10000 Then TextBox9.Text = "8"
            textbox9Value = TextBox9.Text

        End If
    End Sub

    ''' <summary>
    ''' Digit key 9. From 1111, the result 11119 is above the limit, so the box restarts at 9.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text() & "9"
            If TextBox1.Text > 10000 Then TextBox1.Text = "9"
            textbox1Value = TextBox1.Text

        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text() & "9"
            If TextBox2.Text > 10000 Then TextBox2.Text = "9"
            textbox2Value = TextBox2.Text

        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text() & "9"
            If TextBox3.Text > 10000 Then TextBox3.Text = "9"
            textbox3Value = TextBox3.Text

        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text() & "9"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "9"
            textbox4bValue = TextBox4b.Text

        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text() & "9"
            If TextBox5.Text > 10000 Then TextBox5.Text = "9"
            textbox5Value = TextBox5.Text

        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text() & "9"
            If TextBox6.Text > 10000 Then TextBox6.Text = "9"
            textbox6Value = TextBox6.Text

        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text() & "9"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "9"
            textbox7bValue = TextBox7b.Text

        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text() & "9"
            If TextBox8.Text > 10000 Then TextBox8.Text = "9"
            textbox8Value = TextBox8.Text

        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text() & "9"
            If TextBox9.Text > 10000 Then TextBox9.Text = "9"
            textbox9Value = TextBox9.Text

        End If
    End Sub

    ''' <summary>
    ''' Zero key. On an empty box it gives 0, which saves the same as an untouched box. From 1000 it
    ''' reaches exactly 10000, which is kept; one more 0 makes 100000, so the box restarts at 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text() & "0"
            If TextBox1.Text > 10000 Then TextBox1.Text = "0"
            textbox1Value = TextBox1.Text

        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text() & "0"
            If TextBox2.Text > 10000 Then TextBox2.Text = "0"
            textbox2Value = TextBox2.Text

        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text() & "0"
            If TextBox3.Text > 10000 Then TextBox3.Text = "0"
            textbox3Value = TextBox3.Text

        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text() & "0"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "0"
            textbox4bValue = TextBox4b.Text

        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text() & "0"
            If TextBox5.Text > 10000 Then TextBox5.Text = "0"
            textbox5Value = TextBox5.Text

        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text() & "0"
            If TextBox6.Text > 10000 Then TextBox6.Text = "0"
            textbox6Value = TextBox6.Text

        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text() & "0"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "0"
            textbox7bValue = TextBox7b.Text

        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text() & "0"
            If TextBox8.Text > 10000 Then TextBox8.Text = "0"
            textbox8Value = TextBox8.Text

        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text() & "0"
            If TextBox9.Text > 10000 Then TextBox9.Text = "0"
            textbox9Value = TextBox9.Text

        End If
    End Sub

    ''' <summary>
    ''' Clear key with a two-press rule. The first press empties only the focused box and arms
    ''' clrcounter. A second press in a row, with no digit and no focus change in between, empties
    ''' all nine boxes and returns focus to TextBox1.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick

        ' Runs before the single-box checks below, so a press that clears everything also goes on
        ' to those checks.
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
            ' If focus lands on TextBox1 here, the TextBox1 check below also runs in this same
            ' press. It empties the already empty box and sets clrcounter back to 1, so a further
            ' press clears all nine again.
            TextBox1.Focus()

        End If
        ' Each block clears one box, since only one can have focus; setting clrcounter to 1 arms
        ' the clear-all path for the next press.
        If TextBox1.Focused Then
            TextBox1.Text = ""
            textbox1Value = 0
            clrcounter = 1
        End If
        If TextBox2.Focused Then
            TextBox2.Text = ""
            textbox2Value = 0
            clrcounter = 1
        End If
        If TextBox3.Focused Then
            TextBox3.Text = ""
            textbox3Value = 0
            clrcounter = 1
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = ""
            textbox4bValue = 0
            clrcounter = 1
        End If
        If TextBox5.Focused Then
            TextBox5.Text = ""
            textbox5Value = 0
            clrcounter = 1
        End If
        If TextBox6.Focused Then
            TextBox6.Text = ""
            textbox6Value = 0
            clrcounter = 1
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = ""
            textbox7bValue = 0
            clrcounter = 1
        End If
        If TextBox8.Focused Then
            TextBox8.Text = ""
            textbox8Value = 0
            clrcounter = 1
        End If
        If TextBox9.Focused Then
            TextBox9.Text = ""
            textbox9Value = 0
            clrcounter = 1
        End If

    End Sub

    ''' <summary>
    ''' Moving to any box disarms the clear-all step, so a clear press after changing boxes empties
    ''' only the new box.
    ''' </summary>
    Private Sub TextBox1_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        clrcounter = 0
    End Sub
    ''' <summary>
    ''' Same reset for the second box; each of the nine boxes has one.
    ''' </summary>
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
        ' The characters 0 to 9 are consecutive in character code, so this range test accepts
        ' exactly those ten. Setting Handled keeps any other non-control character out of the box.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        'Allows the user to tab between textboxes - follows the data input sequence determined by the checklist

        Dim textfocus As Integer = 0

        ' textfocus limits each press to one move. Once TextBox1 hands focus to TextBox2, the next
        ' check would find TextBox2 focused and move again, so without the flag one press would
        ' step through every box. With the flag, focus in TextBox3 moves once, to TextBox4b.
        If TextBox1.Focused And textfocus = 0 Then
            TextBox2.Focus()
            textfocus = 1
        End If
        If TextBox2.Focused And textfocus = 0 Then
            TextBox3.Focus()
            textfocus = 1
        End If
        If TextBox3.Focused And textfocus = 0 Then
            TextBox4b.Focus()
            textfocus = 1
        End If
        If TextBox4b.Focused And textfocus = 0 Then
            TextBox5.Focus()
            textfocus = 1
        End If
        If TextBox5.Focused And textfocus = 0 Then
            TextBox6.Focus()
            textfocus = 1
        End If
        If TextBox6.Focused And textfocus = 0 Then
            TextBox7b.Focus()
            textfocus = 1
        End If
        If TextBox7b.Focused And textfocus = 0 Then
            TextBox8.Focus()
            textfocus = 1
        End If
        If TextBox8.Focused And textfocus = 0 Then
            TextBox9.Focus()
            textfocus = 1
        End If
        ' The last box wraps to the first, so repeated presses cycle through all nine in entry
        ' order: set, weight and reps of the first set, then the second, then the third.
        If TextBox9.Focused And textfocus = 0 Then
            TextBox1.Focus()
            textfocus = 1
        End If

    End Sub
#End Region
#Region "Save to database code"

    ''' <summary>
    ''' Save key, wired to Click only, unlike the digit keys. Each completed pass writes exactly
    ''' three rows, one per set, whatever the boxes hold; a box never filled is saved as 0.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Runs on every save; after the first run the file exists and this returns at once. The
        ' call sits outside the Try below, so a failure here is not caught by its SqlCeException
        ' handler.
        CreateDatabase()

        ' Blocks a second save from starting while this one is still running. Every path out of
        ' this block, including the failure path, sets savecounter back to 0.
        If savecounter = 0 Then
            savecounter = 1
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today has no time of day, so all rows saved on one day share the same date
            ' value.
            workout_date = Date.Today
            ' The user name and exercise name are fixed literals, so every row from this form
            ' carries the same two values; they fit the nchar(30) and nchar(35) columns they are
            ' bound to.
            user_name = "xxx"
            thisexercise = "Bench Kickbacks"
            Dim connection As SqlCeConnection = Nothing
            Try
                ' One connection serves all three commands and is opened once, just before the
                ' first insert.
                connection = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                Dim commandSet1 As SqlCeCommand = connection.CreateCommand
                Dim commandSet2 As SqlCeCommand = connection.CreateCommand
                Dim commandSet3 As SqlCeCommand = connection.CreateCommand
                ' The ? markers are bound by position, so the order of the Parameters.Add calls
                ' below must match the column list. The names are used only to look the parameters
                ' up when their values are set.
                commandSet1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                commandSet1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                commandSet1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                commandSet1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                commandSet1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                commandSet1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                commandSet1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                commandSet1.Parameters.Item("user_name").Value = user_name
                commandSet1.Parameters.Item("date").Value = workout_date
                commandSet1.Parameters.Item("exercise").Value = thisexercise
                commandSet1.Parameters.Item("set_number").Value = exSet1
                commandSet1.Parameters.Item("weight").Value = exWeight1
                commandSet1.Parameters.Item("reps").Value = exReps1
                ' The connection is opened only after the first command is fully built; if Open
                ' throws a SqlCeException, the Catch below reports it like a failed insert.
                connection.Open()
                commandSet1.ExecuteNonQuery()

                ' The second set repeats the first set's command on the same open connection,
                ' differing only in the three per-set values.
                commandSet2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                commandSet2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                commandSet2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                commandSet2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                commandSet2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                commandSet2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                commandSet2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                commandSet2.Parameters.Item("user_name").Value = user_name
                commandSet2.Parameters.Item("date").Value = workout_date
                commandSet2.Parameters.Item("exercise").Value = thisexercise
                commandSet2.Parameters.Item("set_number").Value = exSet2
                commandSet2.Parameters.Item("weight").Value = exWeight2
                commandSet2.Parameters.Item("reps").Value = exReps2
                ' The three inserts run as separate statements with no transaction. If this one
                ' fails, the first set's row is already in the table and stays there.
                commandSet2.ExecuteNonQuery()

                commandSet3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                commandSet3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                commandSet3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                commandSet3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                commandSet3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                commandSet3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                commandSet3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                commandSet3.Parameters.Item("user_name").Value = user_name
                commandSet3.Parameters.Item("date").Value = workout_date
                commandSet3.Parameters.Item("exercise").Value = thisexercise
                commandSet3.Parameters.Item("set_number").Value = exSet3
                commandSet3.Parameters.Item("weight").Value = exWeight3
                commandSet3.Parameters.Item("reps").Value = exReps3
                commandSet3.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' The user is told the sets were not saved, and the fields are left as they are.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Critical, "Workout Wizard")
                ' Resetting before Return lets the user press save again. Finally still runs
                ' before the method leaves and closes the connection if it was opened.
                savecounter = 0
                Return

            Finally
                ' The state check covers a failure that happens before Open, when the connection
                ' object exists but was never opened.
                If connection.State = ConnectionState.Open Then
                    connection.Close()
                End If

            End Try
            Dim saveresult As MsgBoxResult
            ' Yes clears the boxes for another round of sets of this exercise, No hides the form,
            ' and Cancel leaves the saved values on screen.
            saveresult = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")

            ' Text and fields are cleared together so they stay in step; a save right after this
            ' would store three rows of zeros.
            If saveresult = MsgBoxResult.Yes Then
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
            If saveresult = MsgBoxResult.No Then
                ' Hide keeps this instance alive with its values; nothing here closes or disposes
                ' it.
                Me.Hide()
            End If

            ' Reached after every dialog answer, so the save key works again whichever button was
            ' chosen.
            savecounter = 0
        End If
    End Sub
#End Region
End Class
