' Runs a form for logging three sets of stiff-legged deadlifts. Nine numeric boxes hold the set
' number, weight and reps for each set, and picture buttons act as an on-screen keypad. Digit
' buttons append to whichever box has focus and keep a matching integer field in step. The next
' button walks focus through the boxes in order, and the clear button clears one box, or all nine
' on a second press in a row. The save button makes sure the SQL Server Compact database file and
' its table exist, then inserts one row per set with a user name, today's date and the exercise
' name, and finally asks whether more sets follow.
Imports System.Data.SqlServerCe
''' <summary>
''' The text boxes and picture boxes used by every handler below are built by InitializeComponent,
''' so nothing may touch them before the constructor has run.
''' </summary>
Public Class Stiff_Legged_Deadlifts_Sheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any control is used; the Load handler then puts focus in
    ''' the first box.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Integer mirrors of the nine boxes, kept in step by the keypad and clear handlers; saving
    ''' reads these fields, not the box text. Boxes 1, 4b and 7b hold set numbers, 2, 5 and 8 hold
    ''' weights, and 3, 6 and 9 hold reps.
    ''' </summary>
    Dim textbox1Value, textbox2Value, textbox3Value, textbox4bValue, textbox5Value As Integer
    Dim textbox6Value, textbox7bValue, textbox8Value, textbox9Value As Integer
    ''' <summary>
    ''' Set to 1 when the clear button has just emptied the focused box; a second clear press while
    ''' it is still 1 empties all nine. Any digit press or any box gaining focus puts it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Guards the save handler: it is 1 while a save is in progress and returns to 0 on a failed
    ''' insert or once the user has answered the follow-up prompt.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' These three values are written unchanged into every row of one save.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As Date
    Dim thisexercise As String
    ''' <summary>
    ''' Per-set copies of the mirrors, taken at the start of a save so all three inserts use one
    ''' consistent set of numbers.
    ''' </summary>
    Dim exSet1, exWeight1, exReps1 As Integer
    Dim exSet2, exWeight2, exReps2 As Integer
    Dim exSet3, exWeight3, exReps3 As Integer

    ''' <summary>
    ''' Entry point when this form runs on its own: it starts the message loop with a new instance
    ''' and returns when that form closes.
    ''' </summary>
    Shared Sub Main()
        Application.Run(New Stiff_Legged_Deadlifts_Sheet())
    End Sub
    'THESE ARE THE ONES LINKED TO THE HOME PAGE...THE ONES LINKED TO THE MENUS ARE UNNECESSARY**
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Any wizard already stored in formTracker is closed and replaced, so each click shows a
        ' newly built wizard instead of the earlier instance.
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Creates the shared instance on first use and reuses it afterwards, unlike the wizard
        ' handler above, which rebuilds its form; the handlers below follow this same create-once
        ' pattern for their own forms.
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping()
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy()
        End If
        formTracker.frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts()
        End If
        formTracker.frmwts.Show()

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs()
        End If
        formTracker.frmtraininglogs.Show()

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos()
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain()
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started()
        End If
        formTracker.frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs()
        End If
        formTracker.frmFaqs.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts()
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub
    Private Sub Stiff_Legged_Deadlifts_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Focusing the first box lets the keypad write the first set number without the user
        ' tapping a box first.
        Me.TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Creates the database file and the workout table only when the file is missing. If the file
    ''' already exists nothing is checked, so the table is taken to be present.
    ''' </summary>
    Private Sub CreateDatabase()
        Dim MyResult As String
        'For this app, we will store the database in the My Documents folder

        If Not (System.IO.File.Exists("\My Documents\pww_dbase.sdf")) Then
            'Do not rename this database out of the device
            'database's storage area
            MyResult = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"

            'Connection string to the database
            Dim engine As SqlCeEngine
            ' The engine creates the empty .sdf file and is disposed before a connection opens
            ' that file to add the table.
            engine = New SqlCeEngine( _
                      "data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            engine.Dispose()

            ' The new table's exercise_id is an identity that starts at 0 and rises by 1. Its
            ' comment column is defined here, but the save handler never sets it.
            Dim connection As SqlCeConnection = New _
                      SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")

            ' The Finally closes the connection even if CREATE TABLE throws. The exception still
            ' leaves this method, and the save handler calls it outside any Try, so no insert runs
            ' after such a failure.
            Try
                connection.Open()
                Dim command As SqlCeCommand
                command = New SqlCeCommand(MyResult, connection)
                ' Text marks MyResult as a plain SQL statement rather than a table name or
                ' procedure.
                command.CommandType = CommandType.Text
                command.ExecuteNonQuery()

            Finally
                connection.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Keypad digit 1. It appends the digit to the focused box, then re-reads the box as an integer
    ''' into that box's mirror field. If the new value is over 10000 the box restarts at the single
    ''' digit: "2500" plus 1 gives "25001", which is over the cap, so the box becomes "1". If no box
    ''' has focus nothing changes.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit press cancels a pending clear-all.
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "1"
            ' The text is read through CDbl because the appended string can be longer than an
            ' Integer holds. The cap keeps the following CInt within range.
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "1"
            End If
            ' The mirror field, not the text, is what the save handler stores.
            textbox1Value = CInt(TextBox1.Text)
        End If
        ' Only one control holds focus at a time, so at most one of these blocks acts on a click.
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "1"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "1"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "1"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "1"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "1"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "1"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 2, with the same append-and-cap rule as digit 1: "999" becomes "9992" and is
    ''' kept, while "9999" becomes "99992", which exceeds 10000 and resets the box to "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "2"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "2"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "2"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "2"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "2"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "2"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "2"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 3. Boxes start empty, so the first press yields "3"; a box reading "1000"
    ''' becomes "10003", which is over the cap, and restarts at "3".
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "3"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "3"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "3"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "3"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "3"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "3"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "3"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 4. The cap is checked after appending, so any box whose value is already 1000
    ''' or more resets on the next press. The only exception is "1000" followed by 0, which lands
    ''' exactly on 10000.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "4"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "4"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "4"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "4"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "4"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "4"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "4"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 5. Leading zeros stay in the text: "0" followed by 5 shows "05", while the
    ''' mirror holds 5.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "5"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "5"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "5"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "5"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "5"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "5"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "5"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 6. This handler matches the digit 1 handler except for the digit, so a change
    ''' to the cap or the reset rule has to be repeated in all ten digit handlers.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "6"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "6"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "6"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "6"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "6"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "6"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "6"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 7. Both Click and DoubleClick run this handler, and each event that fires
    ''' appends one digit.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "7"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "7"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "7"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "7"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "7"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "7"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "7"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 8. For example, a weight box holding "135" becomes "1358", still under the cap,
    ''' and its mirror becomes 1358.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "8"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "8"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "8"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "8"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "8"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "8"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "8"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 9. A reps box at "99" becomes "999"; at "9999" the result "99999" is over the
    ''' cap and the box restarts at "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "9"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "9"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "9"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "9"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "9"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "9"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "9"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 0, the one key that can land exactly on the cap. "1000" becomes "10000", which
    ''' is not over 10000 and is kept, while "1001" becomes "10010" and resets to "0".
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "0"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "0"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "0"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "0"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "0"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "0"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "0"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Clear button with two steps. The first press empties only the focused box and arms
    ''' clrcounter. A second press, with no digit press or focus change in between, empties all nine
    ''' boxes and returns focus to the first. The clear-all runs before the single-box checks, so on
    ''' that second press those checks then act on whichever box is focused afterwards.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick 'Clr button
        ' This block runs only if nothing has reset clrcounter since the previous press. A digit
        ' key or any box gaining focus sets it back to 0.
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
            ' Focusing TextBox1 raises its GotFocus handler, which sets clrcounter to 0 if focus
            ' moved. When TextBox1 then reports focus, the first check below empties it again and
            ' sets clrcounter to 1.
            TextBox1.Focus()
        End If

        ' The mirror is zeroed along with the text so that a later save does not store the old
        ' number.
        If TextBox1.Focused() Then
            TextBox1.Text = ""
            textbox1Value = 0
            clrcounter = 1
        End If

        If TextBox2.Focused() Then
            TextBox2.Text = ""
            textbox2Value = 0
            clrcounter = 1
        End If

        If TextBox3.Focused() Then
            TextBox3.Text = ""
            textbox3Value = 0
            clrcounter = 1
        End If

        If TextBox4b.Focused() Then
            TextBox4b.Text = ""
            textbox4bValue = 0
            clrcounter = 1
        End If

        If TextBox5.Focused() Then
            TextBox5.Text = ""
            textbox5Value = 0
            clrcounter = 1
        End If

        If TextBox6.Focused() Then
            TextBox6.Text = ""
            textbox6Value = 0
            clrcounter = 1
        End If

        If TextBox7b.Focused() Then
            TextBox7b.Text = ""
            textbox7bValue = 0
            clrcounter = 1
        End If

        If TextBox8.Focused() Then
            TextBox8.Text = ""
            textbox8Value = 0
            clrcounter = 1
        End If

        If TextBox9.Focused() Then
            TextBox9.Text = ""
            textbox9Value = 0
            clrcounter = 1
        End If
    End Sub
    ''' <summary>
    ''' Each GotFocus handler cancels the pending clear-all, so a clear press after moving to
    ''' another box clears only that box.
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
        ' Char comparison is by code point, so only the ASCII digits pass, plus control characters
        ' such as backspace. Keys typed this way change only the text; the mirror fields change
        ' only through the keypad and clear handlers.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Moves focus to the next box in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9, wrapping from 9 back
    ''' to 1. Focusedbox lets only the first matching check act. Without it, if focus moves at once,
    ''' a press on TextBox1 would step through every box and end back on TextBox1.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        Dim Focusedbox As Integer = 0

        If TextBox1.Focused And Focusedbox = 0 Then
            TextBox2.Focus() 'Careful, here it gets spelled focus
            Focusedbox = 1
        End If

        If TextBox2.Focused And Focusedbox = 0 Then
            TextBox3.Focus() 'Careful, here it gets spelled focus
            Focusedbox = 1

        End If
        If TextBox3.Focused And Focusedbox = 0 Then
            TextBox4b.Focus() 'Careful, here it gets spelled focus
            Focusedbox = 1
        End If
        If TextBox4b.Focused And Focusedbox = 0 Then
            TextBox5.Focus() 'Careful, here it gets spelled focus
            Focusedbox = 1
        End If
        If TextBox5.Focused And Focusedbox = 0 Then
            TextBox6.Focus() 'Careful, here it gets spelled focus
            Focusedbox = 1
        End If
        If TextBox6.Focused And Focusedbox = 0 Then
            TextBox7b.Focus() 'Careful, here it gets spelled focus
            Focusedbox = 1
        End If
        If TextBox7b.Focused And Focusedbox = 0 Then
            TextBox8.Focus() 'Careful, here it gets spelled focus
            Focusedbox = 1
        End If
        If TextBox8.Focused And Focusedbox = 0 Then
            TextBox9.Focus() 'Careful, here it gets spelled focus
            Focusedbox = 1
        End If
        ' Wrapping from the last box to the first lets repeated presses cycle through all nine
        ' boxes.
        If TextBox9.Focused And Focusedbox = 0 Then
            TextBox1.Focus() 'Careful, here it gets spelled focus
            Focusedbox = 1
        End If
    End Sub

    ''' <summary>
    ''' Saves the three sets as three rows. CreateDatabase runs on every press, before the guard, so
    ''' the file and table exist before any insert is tried.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        CreateDatabase()

        ' The guard is checked and set before any dialog opens. Every path out of this block,
        ' failed or not, sets it back to 0.
        If savecounter = 0 Then
            savecounter = 1 'use this to make sure it only runs the code once...if user presses once then 3, savecount = 2, it's NOT 1 so code should not run

            ' Set 1 comes from boxes 1 to 3, set 2 from 4b to 6 and set 3 from 7b to 9, each as
            ' set number, weight and reps. An empty box gives 0, because the mirrors start at 0
            ' and clearing zeroes them.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' Date.Today has no time of day, so every row saved on one day carries the same date
            ' value.
            workout_date = Date.Today

            ' Every row is stored under this fixed user name.
            user_name = "xxx"
            'modify the exercise value for every form
            thisexercise = "Stiff-Legged Deadlifts"


            ' Declared outside the Try so that the Finally block can reach it.
            Dim conn As SqlCeConnection = Nothing
            Dim msgmessage As MsgBoxResult
            Try
                conn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' Three commands share one connection, one command per set, and each gets its own
                ' parameter list holding that set's numbers.
                Dim exerCmd As SqlCeCommand = conn.CreateCommand()
                Dim exerCmd2 As SqlCeCommand = conn.CreateCommand()
                Dim exerCmd3 As SqlCeCommand = conn.CreateCommand()
                ' The ? placeholders are positional, so the parameters must be added in the same
                ' order as the column list: user_name, date, exercise, set_number, weight, reps.
                ' The names are used only to look the parameters up when values are set. The NChar
                ' sizes match the 30- and 35-character columns of the table.
                exerCmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                exerCmd.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                exerCmd.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                exerCmd.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                exerCmd.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                exerCmd.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                exerCmd.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                ' Values are set only after all six parameters exist, since looking up a parameter
                ' by name fails if it has not been added.
                exerCmd.Parameters("user_name").Value = user_name
                exerCmd.Parameters("date").Value = workout_date
                exerCmd.Parameters("exercise").Value = thisexercise
                exerCmd.Parameters("set_number").Value = exSet1
                exerCmd.Parameters("weight").Value = exWeight1
                exerCmd.Parameters("reps").Value = exReps1
                ' The connection opens only after the first command is fully built, and it stays
                ' open for all three inserts.
                conn.Open()
                ' No transaction wraps the inserts, so if the second or third insert fails, the
                ' rows already written stay in the table; the error message therefore says the
                ' sets were not all saved.
                exerCmd.ExecuteNonQuery()
                ' Same statement and parameter order as the first insert; only the set values
                ' differ.
                exerCmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                exerCmd2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                exerCmd2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                exerCmd2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                exerCmd2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                exerCmd2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                exerCmd2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                exerCmd2.Parameters("user_name").Value = user_name
                exerCmd2.Parameters("date").Value = workout_date
                exerCmd2.Parameters("exercise").Value = thisexercise
                exerCmd2.Parameters("set_number").Value = exSet2
                exerCmd2.Parameters("weight").Value = exWeight2
                exerCmd2.Parameters("reps").Value = exReps2
                exerCmd2.ExecuteNonQuery()
                ' Third row, built the same way from the set 3 values.
                exerCmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                exerCmd3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                exerCmd3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                exerCmd3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                exerCmd3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                exerCmd3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                exerCmd3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                exerCmd3.Parameters("user_name").Value = user_name
                exerCmd3.Parameters("date").Value = workout_date
                exerCmd3.Parameters("exercise").Value = thisexercise
                exerCmd3.Parameters("set_number").Value = exSet3
                exerCmd3.Parameters("weight").Value = exWeight3
                exerCmd3.Parameters("reps").Value = exReps3
                exerCmd3.ExecuteNonQuery()
            Catch ex As SqlCeException
                ' Resetting the guard lets the user press save again. Exit Sub skips the success
                ' prompt, but the Finally block still runs and closes the connection.
                MsgBox("Your " & thisexercise & " sets were not all saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Exit Sub

            Finally
                ' The state check skips Close on a connection that never opened, for example when
                ' Open itself failed.
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
            End Try
            ' Yes empties the boxes for the next three sets, and No hides the form. Cancel leaves
            ' the entries on screen, so pressing save again stores them a second time.
            msgmessage = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If msgmessage = MsgBoxResult.Yes Then
                ' Zeroing the mirrors matters as much as blanking the text, because the next save
                ' reads the mirrors.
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
            If msgmessage = MsgBoxResult.No Then
                ' Hide keeps the form instance, so its fields and box contents are still there
                ' when it is shown again.
                Me.Hide()
            End If
            ' Reached on every path that did not end in a database error, whatever the user
            ' answered.
            savecounter = 0
        End If
    End Sub
End Class
