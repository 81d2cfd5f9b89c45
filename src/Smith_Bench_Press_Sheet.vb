' Records three sets of the Smith bench press, each as a set number, a weight and a rep count, and
' writes them as three rows to a SQL Server Compact file on the device. Entry comes from an
' on-screen keypad. Each digit handler appends to whichever grid box has focus and copies that
' box's number into a matching Integer field. Next moves focus through the grid, and Clear empties
' one box or, on a second tap in a row, all nine. Save creates the database when the file is
' missing, copies the nine Integer fields into the ex* fields and inserts one row per set.
' clrcounter and savecounter are shared by the keypad, focus and save handlers to keep the
' two-step Clear and the Save sequence in order.
Imports System.IO
Imports System.Data.SqlServerCe

' This program is for use with Smith Bench Machine
''' <summary>
''' Log sheet for three sets of one exercise. Nine text boxes form a three by three grid of set,
''' weight and reps: TextBox1/2/3 hold the first row, TextBox4b/5/6 the second, and TextBox7b/8/9
''' the third. Entry is through PictureBox keys: PictureBox1 to PictureBox9 are the digits 1 to 9,
''' PictureBox10 is 0, PictureBox11 is Next, PictureBox12 is Clear, and PictureBox13 is Save.
''' </summary>
Public Class Smith_Bench_Press_Sheet
    Inherits System.Windows.Forms.Form

    ' Storage for textbox values
    Dim textbox1Value As Integer
    ''' <summary>
    ''' These fields, with textbox1Value above, hold the numbers Save writes. Only the keypad digit
    ''' handlers, Clear and Save's Yes branch assign them. A digit typed with the device keyboard
    ''' changes a box's text but not its field until a keypad digit or Clear is tapped on that box.
    ''' </summary>
    Dim textbox2Value As Integer
    Dim textbox3Value As Integer
    Dim textbox4bValue As Integer
    Dim textbox5Value As Integer
    Dim textbox6Value As Integer
    Dim textbox7bValue As Integer
    Dim textbox8Value As Integer
    Dim textbox9Value As Integer

    ''' <summary>
    ''' Holds 1 when the last action was a single-box Clear, so the next Clear empties the whole
    ''' grid. Every digit tap and every box gaining focus sets it back to 0, so the two Clear taps
    ''' must come one right after the other on the same box.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Holds 1 from the start of a save until its result is handled. A Save tap that arrives while
    ''' it is 1 does nothing, and both the error path and the normal end set it back to 0.
    ''' </summary>
    Dim savecounter As Integer = 0

    ' for SqlCe values

    Dim user_name As String
    ''' <summary>
    ''' Filled only at Save time. The date comes from Date.Today, and the name and exercise are
    ''' fixed strings.
    ''' </summary>
    Dim workout_date As Date
    Dim thisexercise As String

    ''' <summary>
    ''' Snapshot of the grid taken at Save. Suffix 1 is the first row (TextBox1/2/3), suffix 2 the
    ''' second and suffix 3 the third. Each triple becomes one inserted row.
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
    ''' InitializeComponent creates the text boxes and keypad pictures, which every handler below
    ''' reads. It must run before the form is shown.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Entry point. Application.Run shows this form and runs the message loop until the form
    ''' closes. Hiding it, as Save's No answer does, does not end the loop.
    ''' </summary>
    Shared Sub Main()
        System.Windows.Forms.Application.Run(New Smith_Bench_Press_Sheet)
    End Sub


    ' NAVIGATION-------------------------------------------------------
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Unlike the other menu handlers, this one never reuses the stored wizard. It closes any
        ' existing instance and shows a newly created one.
        If (formTracker.frmWorkoutWizard Is Nothing) Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' The old instance is closed before its reference is overwritten, so two wizard
            ' windows are not left open together.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Same pattern as the handlers below. The form is created on first use and stored in its
    ''' formTracker field, so later clicks show the same instance again, along with whatever state
    ''' it still holds.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmshaping Is Nothing) Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmanatomy Is Nothing) Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmwts Is Nothing) Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmtraininglogs Is Nothing) Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmexDemos Is Nothing) Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmMuscleGain Is Nothing) Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmGetting_Started Is Nothing) Then
            formTracker.frmGetting_Started = New Getting_Started
        End If
        formTracker.frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmFaqs Is Nothing) Then
            formTracker.frmFaqs = New Faqs
        End If
        formTracker.frmFaqs.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmSaving_and_Viewing_Workouts Is Nothing) Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub


    ' STARTUP---------------------------------------------------------

    Private Sub Smith_Bench_Press_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Focus starts on the first set box, so keypad taps have a target before the user touches
        ' anything.
        TextBox1.Focus()
    End Sub

    ' DATA-----------------------------------------------------------------

    ' Begin code for SqlCe database creation
    Private Sub CreateDatabase()
        ' Only checks that the file exists. An existing file is taken to already hold the table.
        ' If the table is missing, the inserts in PictureBox13_Clicked raise a SqlCeException,
        ' which that handler reports.
        If Not File.Exists("\My Documents\pww_dbase.sdf") Then
            ' If not, create one
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            ' Creates an empty database file. The engine is disposed before a connection is opened
            ' on the new file.
            engine.CreateDatabase()
            engine.Dispose()

            ' Open connection to newly created database
            Dim cn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            ' The Finally closes the connection even if CREATE TABLE throws. The call in
            ' PictureBox13_Clicked sits outside that handler's Try, so such an exception is not
            ' caught there.
            Try
                cn.Open()

                ' Then build command object to create our table
                Dim cmdText As String = "CREATE TABLE Workout_ppc " & _
                  "(exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
                  "user_name nchar(30)," & _
                  "date datetime," & _
                  "exercise nchar(35)," & _
                  "set_number int," & _
                  "weight int," & _
                  "reps int," & _
                  "comment nchar(255))"

                ' Create the command and set the type to Text
                Dim createTableCommand As New SqlCeCommand(cmdText, cn)
                ' exercise_id is IDENTITY(0,1), so it numbers rows 0, 1, 2 and so on. That is why
                ' Save's inserts leave it out. Save's column list also omits comment, which stays
                ' NULL.
                createTableCommand.CommandType = CommandType.Text
                createTableCommand.ExecuteNonQuery()

            Finally
                ' Close the connection
                cn.Close()
            End Try

        End If
    End Sub


    ' The PictureBoxes serve as the numerals in a virtual calculator to keypad
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit tap breaks a pending two-tap Clear, because a Clear after a digit has to start
        ' with one box again.
        clrcounter = 0
        ' Each branch checks a different box, and only one control holds focus at a time, so at
        ' most one of the nine branches changes anything. If no box has focus, the tap only resets
        ' the counter.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "1"
            ' Visual Basic converts the text to a number for this comparison. Trace: "1000" plus
            ' "1" gives "10001", which is over 10000, so the box restarts at the tapped digit "1".
            ' "1000" plus "0" gives "10000", which is not over, so it is kept. Through the keypad
            ' a box therefore never shows more than 10000.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The text is now only digits and at most 10000, so the implicit conversion to Integer
            ' succeeds. For example, "25" stores 25.
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "1"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "1"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "1"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "1"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "1"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "1"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Same steps as PictureBox1_Clicked with the digit 2. After an overflow the box restarts at
    ''' the new digit, so "5000" followed by 2 gives "50002", which resets to "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = TextBox1.Text
        End If
        ' Only a focused box changes. The weight box of the first row is handled exactly like the
        ' set box above.
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "2"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "2"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "2"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "2"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "2"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "2"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Digit 3. Appending is textual, so a box showing "12" becomes "123", and its field becomes
    ''' 123 after the conversion below.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "3"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "3"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            ' The field is refreshed after every tap, so it always matches what the keypad last
            ' left in this box.
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "3"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "3"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "3"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "3"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Digit 4. The overflow check comes before the field update, so a reset value such as "4" is
    ''' what gets stored, not the rejected five-digit number.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "4"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "4"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "4"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "4"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "4"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "4"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "4"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Digit 5, with the same append, cap at 10000 and copy-to-field steps.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "5"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "5"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "5"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "5"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "5"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "5"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "5"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Digit 6. A box whose text was typed directly past 10000 also resets here. For example, typed
    ''' "20000" followed by 6 becomes "6".
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "6"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "6"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "6"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "6"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "6"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "6"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "6"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Digit 7, handled identically for each of the nine boxes in row order.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "7"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "7"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "7"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "7"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "7"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "7"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "7"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Digit 8, handled identically. Only the digit literal differs from the other handlers.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "8"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "8"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "8"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "8"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "8"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "8"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "8"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Digit 9, handled identically. Trace: an empty box tapped 9, 9, 9, 9, 9 reaches "99999",
    ''' which is over 10000, so it shows "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "9"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "9"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "9"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "9"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "9"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "9"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "9"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Zero key. An empty box tapped 0 shows "0" and stores 0. A following 7 shows "07" and stores
    ''' 7. "1000" then 0 gives "10000", which is kept; one more 0 gives "100000", which resets to
    ''' "0".
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "0"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "0"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "0"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "0"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "0"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "0"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "0"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Two-step clear. The first tap empties only the focused box and arms clrcounter. A second tap
    ''' with no digit or focus change in between empties all nine boxes and their fields.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' This check has to come before the single-box checks. Reversed, the first tap would set
        ' clrcounter to 1 and then immediately clear the whole grid.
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
            ' Focus returns to the first set box. If TextBox1 then reports focus, the single-box
            ' check below also runs and sets clrcounter back to 1, so a further Clear tap again
            ' empties the whole grid.
            TextBox1.Focus()
        End If
        ' Single-box clear. The field is zeroed along with the text, so a saved row shows 0 for a
        ' box left empty.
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

    ' The following reset the clear counter when a textbox in the worksheet gets focus
    Private Sub TextBox1_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        ' Moving to another box cancels a pending whole-grid Clear, so a second Clear tap there
        ' affects only that box.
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

    ' NAVIGATION---------------------------------------------------

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Backspace and other control characters pass, so direct editing still works. Letters,
        ' signs and punctuation are dropped before they reach the box.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Next key. It moves focus one step through the grid, row by row in set, weight, reps order,
    ''' and wraps from the last reps box back to the first set box.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        Dim tracker As Integer
        tracker = 0
        ' tracker stops a cascade. Without it, once TextBox1 moved focus to TextBox2, the next
        ' check would see TextBox2 focused and move again, running all the way down the grid in
        ' one tap.
        If TextBox1.Focused = True And tracker = 0 Then
            TextBox2.Focus()
            tracker = 1
        End If
        If TextBox2.Focused = True And tracker = 0 Then
            TextBox3.Focus()
            tracker = 1
        End If
        If TextBox3.Focused = True And tracker = 0 Then
            TextBox4b.Focus()
            tracker = 1
        End If
        If TextBox4b.Focused = True And tracker = 0 Then
            TextBox5.Focus()
            tracker = 1
        End If
        If TextBox5.Focused = True And tracker = 0 Then
            TextBox6.Focus()
            tracker = 1
        End If
        If TextBox6.Focused = True And tracker = 0 Then
            TextBox7b.Focus()
            tracker = 1
        End If
        If TextBox7b.Focused = True And tracker = 0 Then
            TextBox8.Focus()
            tracker = 1
        End If
        If TextBox8.Focused = True And tracker = 0 Then
            TextBox9.Focus()
            tracker = 1
        End If
        ' The wrap to TextBox1 lets the user start a new round of entry without touching the
        ' screen.
        If TextBox9.Focused = True And tracker = 0 Then
            TextBox1.Focus()
            tracker = 1
        End If
    End Sub

    ' SAVE-------------------------------------------------------------
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        ' Runs on every Save tap, before the guard, so the file and table exist before any insert.
        CreateDatabase()

        Dim result As MsgBoxResult
        Dim cn As SqlCeConnection
        ' A tap while savecounter is 1 skips the whole save, so the same sets are not inserted
        ' twice while this one is still in progress.
        If savecounter = 0 Then
            savecounter = 1

            ' A row that was never filled saves as set 0, weight 0, reps 0, because the fields
            ' start at 0 and Clear sets them back to 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value

            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value

            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' Date.Today carries no time of day, so every row saved on the same day has the same
            ' date value, at midnight.
            workout_date = Date.Today              ' use today's date
            ' A fixed name and exercise are written into every row this form saves.
            user_name = "xxx"
            thisexercise = "Smith Bench Press"


            ' Set to Nothing before the Try so the Finally can test the connection's state.
            cn = Nothing

            Try
                ' Create connection object, specifying a database file
                cn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                ' All three commands share one connection, which is opened once before the first
                ' insert.
                Dim cmd1 As SqlCeCommand = cn.CreateCommand()
                Dim cmd2 As SqlCeCommand = cn.CreateCommand()
                Dim cmd3 As SqlCeCommand = cn.CreateCommand()

                'set command text
                cmd1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' SQL Server Compact binds "?" placeholders by position. The parameters must
                ' therefore be added in the same order as the column list. Their names are used
                ' only to look them up when setting values below.
                cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))
                cmd1.Parameters("user_name").Value = user_name
                cmd1.Parameters("date").Value = workout_date
                cmd1.Parameters("exercise").Value = thisexercise
                cmd1.Parameters("set_number").Value = exSet1
                cmd1.Parameters("weight").Value = exWeight1
                cmd1.Parameters("reps").Value = exReps1
                ' The connection is opened only after the first command is built. It stays open
                ' for all three inserts and is closed in the Finally.
                cn.Open()
                ' No transaction wraps the three inserts, so a row written before a failing insert
                ' stays in the table.
                cmd1.ExecuteNonQuery()

                cmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))
                cmd2.Parameters("user_name").Value = user_name
                cmd2.Parameters("date").Value = workout_date
                cmd2.Parameters("exercise").Value = thisexercise
                ' The second row takes the values from TextBox4b, TextBox5 and TextBox6, by way of
                ' the ex*2 fields.
                cmd2.Parameters("set_number").Value = exSet2
                cmd2.Parameters("weight").Value = exWeight2
                cmd2.Parameters("reps").Value = exReps2

                cmd2.ExecuteNonQuery()

                cmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))
                cmd3.Parameters("user_name").Value = user_name
                cmd3.Parameters("date").Value = workout_date
                cmd3.Parameters("exercise").Value = thisexercise
                ' The third row takes the values from TextBox7b, TextBox8 and TextBox9.
                cmd3.Parameters("set_number").Value = exSet3
                cmd3.Parameters("weight").Value = exWeight3
                cmd3.Parameters("reps").Value = exReps3

                cmd3.ExecuteNonQuery()

            Catch exc As SqlCeException
                ' Only SqlCeException is caught here. savecounter is reset so the user can tap
                ' Save again. Exit Sub skips the follow-up question, but the Finally still runs
                ' first.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & exc.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' Either way, we close the connection
                If cn.State = ConnectionState.Open Then
                    ' The connection is closed only if it is open, whether the inserts succeeded
                    ' or failed.
                    cn.Close()
                End If
            End Try

            ' Yes clears the grid for another three sets, No hides the form, and Cancel leaves the
            ' entered values in place.
            result = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            ' The grid and its fields are cleared, so a repeated Save without new entry would
            ' insert rows of zeros. If TextBox1 was not focused, focusing it also resets
            ' clrcounter through its GotFocus handler.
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
                TextBox1.Focus()
            End If
            If result = MsgBoxResult.No Then
                ' Hide keeps this instance and its box values. If the form is shown again, the
                ' last saved numbers are still there.
                Me.Hide()
            End If
            ' Reached for every answer, so Save accepts the next tap once the dialog is dismissed.
            savecounter = 0
        End If
    End Sub

End Class
