' Runs a data-entry form that records three sets of dumbbell squats into a local SQL Server
' Compact database, each set as a set number, a weight and a rep count. Nine text boxes take the
' numbers, either typed as digits or entered with picture-box keypad buttons that append a digit
' to whichever box has focus and mirror the result into integer fields. A next button cycles focus
' through the boxes, and a clear button empties the focused box on one press and every box on a
' second consecutive press, tracked by clrcounter. The save button creates the database file and
' table if the file is missing, copies the integer fields into per-set fields and inserts one row
' per set over one connection. It then asks whether to clear the boxes for more sets or hide the
' form, while menu handlers open other forms through references kept in formTracker.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.IO
Imports System.String

Partial Public Class Dumbbell_Squats_Sheet

    ''' <summary>
    ''' Integer copies of the nine boxes, taken in threes as set, weight and reps: boxes 1 to 3 for
    ''' the first row, 4b to 6 for the second and 7b to 9 for the third. Only the keypad, clear and
    ''' post-save handlers write them, and the save reads these fields rather than the box text, so
    ''' a digit typed on the keyboard changes the box but not its field.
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
    ''' Holds 1 only right after the clear button emptied a single focused box; a second clear press
    ''' while it is still 1 empties all nine boxes. Every keypad digit and every GotFocus on a box
    ''' sets it back to 0, so the clear-all needs two clear presses with nothing else in between.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while a save runs and back to 0 when it finishes or a database error ends it; the
    ''' save body only runs while it is 0.
    ''' </summary>
    Dim savecounter As Integer = 0

    ''' <summary>
    ''' Filled in at save time and shared by all three inserted rows and by both message boxes shown
    ''' after the save.
    ''' </summary>
    Dim user_name As String
    ''' <summary>
    ''' Set to DateTime.Today at each save, so it carries the date with a midnight time and every
    ''' row from one save gets the same value.
    ''' </summary>
    Dim workout_date As DateTime
    Dim thisexercise As String

    ''' <summary>
    ''' Snapshot of the nine integer fields taken at the start of a save; the three inserts read
    ''' these values rather than the live fields.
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
    ''' InitializeComponent builds the text boxes and picture boxes that every handler below reads,
    ''' so no handler can run before it has returned.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


    ''' <summary>
    ''' Entry point: Application.Run shows a new instance of the form and runs its message loop
    ''' until that form closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Dumbbell_Squats_Sheet)

    End Sub


    ''' <summary>
    ''' Unlike the other menu handlers, it closes any WorkoutWizard already held in formTracker and
    ''' makes a new one, so each menu use opens a fresh wizard instead of showing the old one again.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Creates the shaping form only when formTracker holds none, then shows it; later calls show
    ''' the same instance again, so anything entered on it is still there.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()

    End Sub

    ''' <summary>
    ''' Same reuse rule as the handler above, applied to the anatomy form kept in
    ''' formTracker.frmanatomy.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()

    End Sub

    ''' <summary>
    ''' Same reuse rule, applied to the wts form kept in formTracker.frmwts.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub

    ''' <summary>
    ''' Same reuse rule, applied to the traininglogs form kept in formTracker.frmtraininglogs.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    ''' <summary>
    ''' Same reuse rule, applied to the exDemos form kept in formTracker.frmexDemos.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub

    ''' <summary>
    ''' Same reuse rule, applied to the musclegain form kept in formTracker.frmMuscleGain.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' Same reuse rule, applied to the Getting_Started form kept in formTracker.frmGetting_Started.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started
        End If
        formTracker.frmGetting_Started.Show()
    End Sub

    ''' <summary>
    ''' Same reuse rule, applied to the Faqs form kept in formTracker.frmFaqs.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs
        End If
        formTracker.frmFaqs.Show()
    End Sub

    ''' <summary>
    ''' Same reuse rule, applied to the Saving_and_Viewing_Workouts form kept in
    ''' formTracker.frmSaving_and_Viewing_Workouts.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

    Private Sub Dumbbell_Squats_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The keypad handlers only act on a focused box, so giving the first box focus on load
        ' lets the first keypad press land in it.
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Makes the database file and its one table if the file does not exist yet, and does nothing
    ''' when it does. The save handler calls it before every insert, so the INSERT statements can
    ''' rely on Workout_ppc being present on first use.
    ''' </summary>
    Private Sub CreateDatabase()
        ' Only the presence of the file is checked: an existing file is taken to already hold the
        ' table, and the CREATE TABLE below runs only on the same call that creates the file.
        If Not (System.IO.File.Exists("\My Documents\pww_dbase.sdf")) Then

            'create the database
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            ' CreateDatabase writes a new empty database file at the path in the connection
            ' string; the engine is disposed before a separate connection opens that file.
            engine.CreateDatabase()
            engine.Dispose()

            'Open connection to the database
            Dim cn As SqlCeConnection
            cn = New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            ' The Finally closes the connection even when Open or CREATE TABLE throws; the
            ' exception itself is not caught here and passes on to the caller.
            Try
                cn.Open()

                Dim sCreateTableCommand As String
                ' exercise_id is filled in by the database, starting at 0 and rising by 1 per row,
                ' so the inserts never supply it. The nchar columns are fixed length, so a stored
                ' name shorter than 30 or 35 characters comes back padded with spaces, and the
                ' save leaves comment empty.
                sCreateTableCommand = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim cmd As New SqlCeCommand(sCreateTableCommand, cn)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()

            Finally
                cn.Close()
            End Try

        End If
    End Sub


    ''' <summary>
    ''' Keypad digit 1. Each raised Click or DoubleClick appends one digit to the focused box and
    ''' copies the new value into that box's integer field; the nine blocks differ only in the box
    ''' and field they touch.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit cancels a pending clear-all, so a later clear press empties only the focused
        ' box again.
        clrcounter = 0
        ' Only one control on a form can hold focus, so at most one of the nine blocks runs per
        ' press; with no box focused the press changes nothing but clrcounter.
        If (TextBox1.Focused) Then
            ' Both sides are strings, so + joins them as text: "12" becomes "121".
            TextBox1.Text = TextBox1.Text + "1"
            ' Caps the value at 10000 by restarting the box at the pressed digit: "1000" gives
            ' "10001", which is over 10000, so the box becomes "1". With at most four digits
            ' before a press, the text after a press is never above 10000.
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "1"
            End If
            ' The digit text is converted to Integer for the field; thanks to the cap above the
            ' value lies between 0 and 10000.
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "1"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "1"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "1"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "1"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "1"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "1"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "1"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "1"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 2, with the same append, cap and copy steps as the digit 1 handler.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "2"
            ' Example: "5000" gives "50002", over the 10000 cap, so the box restarts as "2" and
            ' its field becomes 2.
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "2"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "2"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "2"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "2"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "2"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "2"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "2"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "2"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "2"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "2"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "2"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "2"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "2"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 3, with the same append, cap and copy steps as the digit 1 handler.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "3"
            ' Example: "999" gives "9993", under the cap, so it is kept and the field becomes
            ' 9993.
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "3"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "3"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "3"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "3"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "3"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "3"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "3"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "3"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "3"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "3"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "3"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "3"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "3"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub


    ''' <summary>
    ''' Keypad digit 4, with the same append, cap and copy steps as the digit 1 handler.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "4"
            ' Example: "2500" gives "25004", over 10000, so the box restarts as "4".
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "4"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "4"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "4"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "4"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "4"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "4"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "4"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "4"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "4"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "4"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "4"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "4"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "4"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 5, with the same append, cap and copy steps as the digit 1 handler.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "5"
            ' Example: an empty box gives "5", which converts to 5; a further 5 gives "55".
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "5"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "5"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "5"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "5"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "5"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "5"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "5"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "5"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "5"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "5"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "5"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "5"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "5"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 6, with the same append, cap and copy steps as the digit 1 handler.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "6"
            ' Example: "1000" gives "10006", just over the cap, so the box restarts as "6".
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "6"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "6"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "6"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "6"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "6"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "6"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "6"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "6"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "6"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "6"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "6"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "6"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "6"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 7, with the same append, cap and copy steps as the digit 1 handler.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "7"
            ' Example: "80" gives "807", under the cap, so it is kept and the field becomes 807.
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "7"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "7"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "7"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "7"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "7"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "7"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "7"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "7"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "7"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "7"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "7"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "7"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "7"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub


    ''' <summary>
    ''' Keypad digit 8, with the same append, cap and copy steps as the digit 1 handler.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "8"
            ' Example: "9999" gives "99998", over the cap, so the box restarts as "8".
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "8"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "8"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "8"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "8"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "8"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "8"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "8"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "8"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "8"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "8"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "8"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "8"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "8"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 9, with the same append, cap and copy steps as the digit 1 handler.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "9"
            ' Example: "100" gives "1009", under the cap, so it is kept.
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "9"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "9"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "9"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "9"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "9"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "9"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "9"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "9"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "9"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "9"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "9"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "9"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 0, with the same append, cap and copy steps as the digit 1 handler.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "0"
            ' "1000" gives "10000", which equals the cap and is kept; one more 0 gives "100000",
            ' and the box restarts as "0". Leading zeros stay in the text: "0" then 5 shows "05",
            ' while the field holds 5.
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "0"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "0"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "0"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "0"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "0"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "0"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "0"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "0"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "0"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "0"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "0"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "0"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "0"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Clear button. A first press empties the focused box and arms clrcounter; a second press with
    ''' no digit or focus change in between empties every box and field and moves focus back to the
    ''' first box.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' Checked before the single-box blocks so that the armed state left by the previous press
        ' decides whether this press clears everything.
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
            ' Disarms before the single-box checks run, so the clear-all does not repeat on the
            ' next press.
            clrcounter = 0
            TextBox1.Focus()
        End If
        ' Empties only the focused box, zeroes its field and arms clrcounter, so pressing clear
        ' again at once clears all nine boxes.
        If (TextBox1.Focused = True) Then
            TextBox1.Text = ""
            textbox1Value = 0
            clrcounter = 1
        End If
        If (TextBox2.Focused = True) Then
            TextBox2.Text = ""
            textbox2Value = 0
            clrcounter = 1
        End If
        If (TextBox3.Focused = True) Then
            TextBox3.Text = ""
            textbox3Value = 0
            clrcounter = 1
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = ""
            textbox4bValue = 0
            clrcounter = 1
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = ""
            textbox5Value = 0
            clrcounter = 1
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = ""
            textbox6Value = 0
            clrcounter = 1
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = ""
            textbox7bValue = 0
            clrcounter = 1
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = ""
            textbox8Value = 0
            clrcounter = 1
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = ""
            textbox9Value = 0
            clrcounter = 1
        End If

    End Sub

    ''' <summary>
    ''' Focus moving to a box, whether by tapping it or by the next button, disarms the clear-all;
    ''' the eight handlers below do the same for the other boxes.
    ''' </summary>
    Private Sub TextBox1_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        clrcounter = 0
    End Sub

    Private Sub TextBox2_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        clrcounter = 0
    End Sub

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

    Private Sub TextBox9_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' KeyChar comparisons go by character code, so only '0' to '9' lie inside the range;
        ' backspace and other control characters are let through as well.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next button: moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and from
    ''' the last box back to the first.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick

        ' Once a box gets focus, the next If tests that new box, so without tracker one press
        ' would run down the whole chain. Setting tracker to 1 after the first move makes every
        ' later test fail.
        Dim tracker As Integer = 0

        If (TextBox1.Focused) And (tracker = 0) Then
            TextBox2.Focus()
            tracker = 1
        End If
        If (TextBox2.Focused) And (tracker = 0) Then
            TextBox3.Focus()
            tracker = 1
        End If
        If (TextBox3.Focused) And (tracker = 0) Then
            TextBox4b.Focus()
            tracker = 1
        End If

        If (TextBox4b.Focused) And (tracker = 0) Then
            TextBox5.Focus()
            tracker = 1
        End If
        If (TextBox5.Focused) And (tracker = 0) Then
            TextBox6.Focus()
            tracker = 1
        End If
        If (TextBox6.Focused) And (tracker = 0) Then
            TextBox7b.Focus()
            tracker = 1
        End If

        If (TextBox7b.Focused) And (tracker = 0) Then
            TextBox8.Focus()
            tracker = 1
        End If
        If (TextBox8.Focused) And (tracker = 0) Then
            TextBox9.Focus()
            tracker = 1
        End If
        ' Wraps to the first box; with no box focused a press changes nothing.
        If (TextBox9.Focused) And (tracker = 0) Then
            TextBox1.Focus()
            tracker = 1
        End If

    End Sub

    ''' <summary>
    ''' Save button: writes one row per set for the three sets on the form, then asks the user what
    ''' to do next.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox13.Click

        ' Creates the database file and table if the file is missing, so the inserts below have a
        ' table to write to.
        CreateDatabase()

        ' A press that arrives while a save is running, with savecounter at 1, skips the whole
        ' save.
        If savecounter = 0 Then
            savecounter = 1

            ' Maps the nine fields to three sets: boxes 1 to 3 become the first row's set, weight
            ' and reps, 4b to 6 the second's and 7b to 9 the third's. An empty box gives 0,
            ' because clearing a box sets its field to 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            '**Declare some variables
            workout_date = DateTime.Today()
            Dim thisdate As DateTime = workout_date
            ' All rows saved from this form carry this one fixed user name.
            user_name = "xxx"
            ' Stored in the exercise column, nchar(35), and shown in both messages.
            thisexercise = "Dumbbell Squats"

            Dim con As SqlCeConnection
            ' Starts as Nothing so the Finally can refer to con even if the constructor throws.
            con = Nothing
            Try
                con = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' The three commands come from one connection, which is opened once before the
                ' first insert and serves all three.
                Dim cmd = con.CreateCommand()
                Dim cmd2 = con.CreateCommand()
                Dim cmd3 = con.CreateCommand()
                ' The ? markers are positional, so values bind in the order the parameters are
                ' added: user_name, date, exercise, set_number, weight, reps. The parameter names
                ' are used only to look each one up when its value is set.
                cmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The sizes 30 and 35 match the nchar column widths set in CreateDatabase.
                cmd.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmd.Parameters("user_name").Value = user_name
                cmd.Parameters("date").Value = workout_date
                cmd.Parameters("exercise").Value = thisexercise
                cmd.Parameters("set_number").Value = exSet1
                cmd.Parameters("weight").Value = exWeight1
                cmd.Parameters("reps").Value = exReps1
                ' Opened after the first command's parameters are set and before its execution;
                ' the second and third inserts run on this same open connection.
                con.Open()
                ' No transaction is used, so each insert is written on its own as soon as it runs.
                cmd.ExecuteNonQuery()

                ' Second row, with the same statement and parameter layout, filled from the values
                ' of boxes 4b, 5 and 6.
                cmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmd2.Parameters("user_name").Value = user_name
                cmd2.Parameters("date").Value = workout_date
                cmd2.Parameters("exercise").Value = thisexercise
                cmd2.Parameters("set_number").Value = exSet2
                cmd2.Parameters("weight").Value = exWeight2
                cmd2.Parameters("reps").Value = exReps2

                cmd2.ExecuteNonQuery()

                ' Third row, filled from the values of boxes 7b, 8 and 9.
                cmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmd3.Parameters("user_name").Value = user_name
                cmd3.Parameters("date").Value = workout_date
                cmd3.Parameters("exercise").Value = thisexercise
                cmd3.Parameters("set_number").Value = exSet3
                cmd3.Parameters("weight").Value = exWeight3
                cmd3.Parameters("reps").Value = exReps3

                cmd3.ExecuteNonQuery()


            Catch ex As SqlCeException
                ' A SqlCeException stops any inserts after the one that failed. Rows already
                ' inserted stay in the table, because no transaction wraps the three inserts. The
                ' error is shown and the save ends without the prompt below.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                ' Lets a later press of the save button try again.
                savecounter = 0
                Exit Sub
            Finally
                ' Closes the connection only when it reached the open state, after a successful
                ' run or after an exception.
                If con.State = ConnectionState.Open Then con.Close()
            End Try

            Dim myMsg As MsgBoxResult
            ' Yes clears the form for more sets, No hides it, and Cancel leaves the boxes and
            ' fields as they are.
            myMsg = MsgBox("Your " + thisexercise + " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            ' Empties every box and zeroes every field, then focuses the first box so keypad entry
            ' starts there.
            If myMsg = MsgBoxResult.Yes Then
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
            If myMsg = MsgBoxResult.No Then
                ' Hide only makes the form invisible; its boxes and fields keep their values if it
                ' is shown again.
                Me.Hide()
            End If
            ' Reached after any of the three answers, so the next press of the save button runs a
            ' full save again.
            savecounter = 0

        End If

    End Sub
End Class
