' Runs a form for entering up to three sets of one exercise, each set as three numbers, and saves
' them as rows in a local SQL Server Compact database. Picture boxes act as an on-screen keypad:
' digit pictures append to whichever of the nine text boxes has focus and copy the result into
' matching integer fields, while the clear and next-field pictures also act on the focused box.
' The save handler reads those integer fields, not the box text, after CreateDatabase has made
' sure the database file exists. clrcounter links successive clear presses and is reset by digit
' presses and focus changes, while savecounter gates the save handler until a run finishes. The
' menu handlers open other forms through shared references held in formTracker.
Imports System.Data.SqlServerCe

Partial Class Lying_Leg_Raises_Sheet

    ''' <summary>
    ''' Integer copies of the nine boxes, kept in step by the keypad and clear handlers. Boxes 1, 4b
    ''' and 7b feed set_number, 2, 5 and 8 feed weight, and 3, 6 and 9 feed reps, one triple per
    ''' inserted row. Keys typed straight into a box change its text but not these values.
    ''' </summary>
    Dim textbox1Value, textbox2Value, textbox3Value, textbox4bValue, _
        textbox5Value, textbox6Value, textbox7bValue, textbox8Value, _
        textbox9Value As Integer
    ''' <summary>
    ''' Counts consecutive clear presses: 0 means the next clear empties only the focused box, and 1
    ''' means it empties all nine. Each digit press and each box gaining focus sets it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Is 1 while a save run is in progress and 0 otherwise. The save body runs only when it reads
    ''' 0, and every exit path that finishes a run puts it back to 0.
    ''' </summary>
    Dim savecounter As Integer = 0

    ''' <summary>
    ''' Values for the rows being inserted, filled at the start of each save run; user_name and
    ''' thisexercise are fixed literals assigned there rather than read from the form.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As DateTime
    Dim thisexercise As String
    ''' <summary>
    ''' Snapshot of the nine integer fields taken at save time, grouped as set, weight and reps for
    ''' rows one, two and three.
    ''' </summary>
    Dim exSet1, exWeight1, exReps1, exSet2, exWeight2, exReps2, exSet3, _
    exWeight3, exReps3 As Integer

    <System.Diagnostics.DebuggerStepThrough()> Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Entry point that runs this form as the application's main window; the message loop ends when
    ''' this form closes.
    ''' </summary>
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Lying_Leg_Raises_Sheet)
    End Sub
    ''' <summary>
    ''' Unlike the other menu handlers, this one closes any wizard already held in formTracker and
    ''' then always creates and shows a new instance, so each press opens a wizard in its freshly
    ''' constructed state.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click


        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()

    End Sub

    ''' <summary>
    ''' Creates the form on first use and stores it in its formTracker slot, so later calls show
    ''' that same instance with whatever it already holds. The menu handlers that follow use the
    ''' same pattern, each with its own slot and form.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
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
    ''' <summary>
    ''' Focus must start in a box because every keypad handler writes only to the focused box;
    ''' without this, digit presses would do nothing until a box was tapped.
    ''' </summary>
    Private Sub Lying_Leg_Raises_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Creates the database file and its single table the first time a save runs. Only the file's
    ''' existence is checked, so once the file is present nothing here runs, whatever the file
    ''' holds.
    ''' </summary>
    Private Sub CreateDatabase()
        Dim engine As SqlCeEngine
        Dim connection As SqlCeConnection
        Dim sqlQuery As String
        ' The same path literal appears in the save handler's connection string, so both must be
        ' changed together or the save would open a different file from the one created here.
        If System.IO.File.Exists("\My Documents\pww_dbase.sdf") = False Then
            ' The engine only creates the empty file and is disposed before the table is added
            ' over an ordinary connection.
            engine = New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            engine.Dispose()
            connection = New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                connection.Open()
                ' exercise_id starts at 0 and rises by 1 per row. The nchar widths 30 and 35 match
                ' the parameter sizes the inserts declare, and nchar is fixed width, so shorter
                ' text comes back padded with spaces. The inserts never supply comment, so it
                ' stays null.
                sqlQuery = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim sc As SqlCeCommand = New SqlCeCommand(sqlQuery, connection)
                sc.CommandType = CommandType.Text
                sc.ExecuteNonQuery()
            Finally
                connection.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 1. It appends the digit to the focused box, caps the number, and copies the
    ''' result into that box's integer field. It also resets clrcounter so the next clear acts on
    ''' one box only. Both Click and DoubleClick run it, so a quick second tap that arrives as a
    ''' double click still enters a digit. If no box has focus, only clrcounter changes.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick

        clrcounter = 0


        If TextBox1.Focused = True Then
            ' Example: text "12" becomes "121" and the field becomes 121; an empty box becomes
            ' "1".
            TextBox1.Text = TextBox1.Text & "1"
            ' The text is compared with an Integer, so VB converts the string to a number first.
            ' "1000" & "1" gives 10001, which is over the limit, so the box restarts at the digit
            ' just pressed. Results of 10000 or less are kept.
            If TextBox1.Text > 10000 Then TextBox1.Text = "1"
            ' After the cap the number is at most 10000, so CInt always gets a value that fits in
            ' an Integer.
            textbox1Value = CInt(TextBox1.Text)
        End If

        ' Each If is tested on its own, but only one box can hold focus, so at most one branch
        ' changes anything per click.
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "1"
            If TextBox2.Text > 10000 Then TextBox2.Text = "1"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "1"
            If TextBox3.Text > 10000 Then TextBox3.Text = "1"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "1"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "1"
            If TextBox5.Text > 10000 Then TextBox5.Text = "1"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "1"
            If TextBox6.Text > 10000 Then TextBox6.Text = "1"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "1"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "1"
            If TextBox8.Text > 10000 Then TextBox8.Text = "1"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "1"
            If TextBox9.Text > 10000 Then TextBox9.Text = "1"
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit 2, handled exactly as digit 1. For example, "500" becomes "5002" with field 5002,
    ''' while "5000" &amp; "2" gives 50002 and the box restarts as "2" with field 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick

        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
            If TextBox1.Text > 10000 Then TextBox1.Text = "2"
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "2"
            If TextBox2.Text > 10000 Then TextBox2.Text = "2"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "2"
            If TextBox3.Text > 10000 Then TextBox3.Text = "2"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "2"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "2"
            If TextBox5.Text > 10000 Then TextBox5.Text = "2"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "2"
            If TextBox6.Text > 10000 Then TextBox6.Text = "2"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "2"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "2"
            If TextBox8.Text > 10000 Then TextBox8.Text = "2"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "2"
            If TextBox9.Text > 10000 Then TextBox9.Text = "2"
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit 3, handled as digit 1. "99" becomes "993", while "9999" &amp; "3" gives 99993, which
    ''' exceeds 10000, so the box restarts as "3".
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
            If TextBox1.Text > 10000 Then TextBox1.Text = "3"
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "3"
            If TextBox2.Text > 10000 Then TextBox2.Text = "3"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "3"
            If TextBox3.Text > 10000 Then TextBox3.Text = "3"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "3"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "3"
            If TextBox5.Text > 10000 Then TextBox5.Text = "3"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "3"
            If TextBox6.Text > 10000 Then TextBox6.Text = "3"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "3"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "3"
            If TextBox8.Text > 10000 Then TextBox8.Text = "3"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "3"
            If TextBox9.Text > 10000 Then TextBox9.Text = "3"
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit 4, handled as digit 1. A box showing "0" becomes "04": the text keeps the leading zero
    ''' while the integer field holds 4, and the field is what gets saved.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "4"
            If TextBox1.Text > 10000 Then TextBox1.Text = "4"
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "4"
            If TextBox2.Text > 10000 Then TextBox2.Text = "4"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "4"
            If TextBox3.Text > 10000 Then TextBox3.Text = "4"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "4"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "4"
            If TextBox5.Text > 10000 Then TextBox5.Text = "4"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "4"
            If TextBox6.Text > 10000 Then TextBox6.Text = "4"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "4"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "4"
            If TextBox8.Text > 10000 Then TextBox8.Text = "4"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "4"
            If TextBox9.Text > 10000 Then TextBox9.Text = "4"
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit 5, handled as digit 1. The cap is tested on the appended value, so "2000" &amp; "5"
    ''' gives 20005 and the box restarts at "5", even though "2000" alone was under the limit.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "5"
            If TextBox1.Text > 10000 Then TextBox1.Text = "5"
            textbox1Value = CInt(TextBox1.Text)

        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "5"
            If TextBox2.Text > 10000 Then TextBox2.Text = "5"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "5"
            If TextBox3.Text > 10000 Then TextBox3.Text = "5"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "5"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "5"
            If TextBox5.Text > 10000 Then TextBox5.Text = "5"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "5"
            If TextBox6.Text > 10000 Then TextBox6.Text = "5"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "5"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "5"
            If TextBox8.Text > 10000 Then TextBox8.Text = "5"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "5"
            If TextBox9.Text > 10000 Then TextBox9.Text = "5"
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit 6, handled as digit 1. With "100" in the box, the text becomes "1006" and the field
    ''' 1006. With "1006", a further 6 gives 10066 and the box restarts as "6".
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "6"
            If TextBox1.Text > 10000 Then TextBox1.Text = "6"
            textbox1Value = CInt(TextBox1.Text)

        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "6"
            If TextBox2.Text > 10000 Then TextBox2.Text = "6"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "6"
            If TextBox3.Text > 10000 Then TextBox3.Text = "6"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "6"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "6"
            If TextBox5.Text > 10000 Then TextBox5.Text = "6"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "6"
            If TextBox6.Text > 10000 Then TextBox6.Text = "6"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "6"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "6"
            If TextBox8.Text > 10000 Then TextBox8.Text = "6"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "6"
            If TextBox9.Text > 10000 Then TextBox9.Text = "6"
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit 7, handled as digit 1. "7" then "7" gives "77" and field 77. Only a fifth digit can
    ''' cross the 10000 limit, because any four-digit number plus a digit stays at or below 99999
    ''' and starts at 10000.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "7"
            If TextBox1.Text > 10000 Then TextBox1.Text = "7"
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "7"
            If TextBox2.Text > 10000 Then TextBox2.Text = "7"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "7"
            If TextBox3.Text > 10000 Then TextBox3.Text = "7"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "7"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "7"
            If TextBox5.Text > 10000 Then TextBox5.Text = "7"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "7"
            If TextBox6.Text > 10000 Then TextBox6.Text = "7"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "7"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "7"
            If TextBox8.Text > 10000 Then TextBox8.Text = "7"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "7"
            If TextBox9.Text > 10000 Then TextBox9.Text = "7"
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit 8, handled as digit 1. For example, "350" becomes "3508" with field 3508, and "3508"
    ''' &amp; "8" gives 35088, so the box restarts as "8".
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "8"
            If TextBox1.Text > 10000 Then TextBox1.Text = "8"
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "8"
            If TextBox2.Text > 10000 Then TextBox2.Text = "8"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "8"
            If TextBox3.Text > 10000 Then TextBox3.Text = "8"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "8"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "8"
            If TextBox5.Text > 10000 Then TextBox5.Text = "8"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "8"
            If TextBox6.Text > 10000 Then TextBox6.Text = "8"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "8"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "8"
            If TextBox8.Text > 10000 Then TextBox8.Text = "8"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "8"
            If TextBox9.Text > 10000 Then TextBox9.Text = "8"
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit 9, handled as digit 1. "999" becomes "9999" and is kept, while "1111" &amp; "9" gives
    ''' 11119 and the box restarts as "9" with field 9.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "9"
            If TextBox1.Text > 10000 Then TextBox1.Text = "9"
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "9"
            If TextBox2.Text > 10000 Then TextBox2.Text = "9"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "9"
            If TextBox3.Text > 10000 Then TextBox3.Text = "9"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "9"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "9"
            If TextBox5.Text > 10000 Then TextBox5.Text = "9"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "9"
            If TextBox6.Text > 10000 Then TextBox6.Text = "9"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "9"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "9"
            If TextBox8.Text > 10000 Then TextBox8.Text = "9"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "9"
            If TextBox9.Text > 10000 Then TextBox9.Text = "9"
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit 0. "1000" &amp; "0" gives 10000, which is not over the limit and is kept, so 10000 is
    ''' the largest value the keypad can leave in a box. "10000" &amp; "0" gives 100000, so the box
    ''' restarts as "0" with field 0. An empty box becomes "0".
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "0"
            If TextBox1.Text > 10000 Then TextBox1.Text = "0"
            textbox1Value = CInt(TextBox1.Text)

        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "0"
            If TextBox2.Text > 10000 Then TextBox2.Text = "0"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "0"
            If TextBox3.Text > 10000 Then TextBox3.Text = "0"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "0"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "0"
            If TextBox5.Text > 10000 Then TextBox5.Text = "0"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "0"
            If TextBox6.Text > 10000 Then TextBox6.Text = "0"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "0"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "0"
            If TextBox8.Text > 10000 Then TextBox8.Text = "0"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "0"
            If TextBox9.Text > 10000 Then TextBox9.Text = "0"
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub


    ''' <summary>
    ''' Clear key with a two-press pattern. The first press empties the focused box, zeroes its
    ''' field and leaves clrcounter at 1. A second press, with no digit press or focus change in
    ''' between, empties all nine boxes and fields and returns focus to the first box. Digit
    ''' handlers and GotFocus handlers reset clrcounter, which breaks the pattern.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick

        ' This check runs before the single-box checks so that a second press clears everything.
        ' Focusing TextBox1 leaves it focused for the TextBox1 check below, which clears it again
        ' and sets clrcounter back to 1. A further press therefore clears all boxes once more.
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
            TextBox1.Focus()
        End If

        ' Example: with "45" in TextBox2, the first press empties it and sets clrcounter to 1.
        ' Pressing a digit instead of clear next would set it back to 0, so the following clear
        ' acts on one box again.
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
    ''' Each box's GotFocus handler resets clrcounter. Moving to another box, by tapping it or with
    ''' the next-field key, means the next clear press starts over and empties only that box.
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
        ' Setting Handled keeps the rejected character out of the box. Control characters are let
        ' through so backspace still edits. Typed digits change only the text, not the integer
        ' fields that are saved.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next-field key that moves focus one box along the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and
    ''' wraps from 9 back to 1. flag stops the chain after one move. Focusing TextBox2 makes the
    ''' next check true, so without flag a press in TextBox1 would run through every box and land
    ''' back on TextBox1.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick

        Dim flag As Integer = 0
        ' If no box has focus, no branch runs and focus stays where it is.
        If TextBox1.Focused = True And flag = 0 Then
            TextBox2.Focus()
            flag = 1
        End If

        If TextBox2.Focused = True And flag = 0 Then
            TextBox3.Focus()
            flag = 1
        End If
        If TextBox3.Focused = True And flag = 0 Then
            TextBox4b.Focus()
            flag = 1
        End If
        If TextBox4b.Focused = True And flag = 0 Then
            TextBox5.Focus()
            flag = 1
        End If
        If TextBox5.Focused = True And flag = 0 Then
            TextBox6.Focus()
            flag = 1
        End If
        If TextBox6.Focused = True And flag = 0 Then
            TextBox7b.Focus()
            flag = 1
        End If
        If TextBox7b.Focused = True And flag = 0 Then
            TextBox8.Focus()
            flag = 1
        End If
        If TextBox8.Focused = True And flag = 0 Then
            TextBox9.Focus()
            flag = 1
        End If
        If TextBox9.Focused = True And flag = 0 Then
            TextBox1.Focus()
            flag = 1
        End If

    End Sub

    ''' <summary>
    ''' Save key. It makes sure the database exists, copies the nine integer fields into three set,
    ''' weight and reps triples, and inserts one row per triple. It then asks whether more sets
    ''' follow. Only Click is wired here, unlike the keypad pictures.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        ' Called on every save run. It does nothing once the file exists, and otherwise creates
        ' the file and table before the connection below opens them.
        CreateDatabase()

        If savecounter = 0 Then
            savecounter = 1
            ' Values come from the integer fields, so an empty box saves as 0 and text typed with
            ' the keyboard is not read. Only keypad presses and clears change what is stored.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' Today carries the date with the time set to midnight, so every row saved on the same
            ' day gets the same date value.
            workout_date = DateTime.Today

            Dim results As MsgBoxResult
            user_name = "xxx"

            thisexercise = "Lying Leg Raises"
            'Add row to Workout table
            Dim conn As SqlCeConnection = Nothing
            Try
                'connect to db
                conn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' Three separate commands share one connection, one command per row. The
                ' connection is opened just before the first ExecuteNonQuery and reused for the
                ' other two.
                Dim insert_cmd_set1 As SqlCeCommand = conn.CreateCommand()
                Dim insert_cmd_set2 As SqlCeCommand = conn.CreateCommand()
                Dim insert_cmd_set3 As SqlCeCommand = conn.CreateCommand()
                ' ? markers are bound by position, so the order of the Parameters.Add calls below
                ' must match the column list. The names only serve to look up each parameter when
                ' its value is set.
                insert_cmd_set1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' Add the parameters.
                insert_cmd_set1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                insert_cmd_set1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insert_cmd_set1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                insert_cmd_set1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insert_cmd_set1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insert_cmd_set1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                ' Set Parameter Values.
                insert_cmd_set1.Parameters("user_name").Value = user_name
                insert_cmd_set1.Parameters("date").Value = workout_date
                insert_cmd_set1.Parameters("exercise").Value = thisexercise
                insert_cmd_set1.Parameters("set_number").Value = exSet1
                insert_cmd_set1.Parameters("weight").Value = exWeight1
                insert_cmd_set1.Parameters("reps").Value = exReps1
                'open connection
                conn.Open()
                ' No transaction wraps the three inserts. If the second or third insert throws,
                ' the rows already inserted stay in the table and the catch below still reports
                ' the sets as not saved.
                insert_cmd_set1.ExecuteNonQuery()
                ' Set 2 repeats the set 1 setup on its own command and parameter collection, with
                ' exSet2, exWeight2 and exReps2 as the values; set 3 follows the same steps with
                ' its own triple.
                insert_cmd_set2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' Add the parameters.
                insert_cmd_set2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                insert_cmd_set2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insert_cmd_set2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                insert_cmd_set2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insert_cmd_set2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insert_cmd_set2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                ' Set Parameter Values.
                insert_cmd_set2.Parameters("user_name").Value = user_name
                insert_cmd_set2.Parameters("date").Value = workout_date
                insert_cmd_set2.Parameters("exercise").Value = thisexercise
                insert_cmd_set2.Parameters("set_number").Value = exSet2
                insert_cmd_set2.Parameters("weight").Value = exWeight2
                insert_cmd_set2.Parameters("reps").Value = exReps2
                insert_cmd_set2.ExecuteNonQuery()
                insert_cmd_set3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' Add the parameters.
                insert_cmd_set3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                insert_cmd_set3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insert_cmd_set3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                insert_cmd_set3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insert_cmd_set3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insert_cmd_set3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                ' Set Parameter Values.
                insert_cmd_set3.Parameters("user_name").Value = user_name
                insert_cmd_set3.Parameters("date").Value = workout_date
                insert_cmd_set3.Parameters("exercise").Value = thisexercise
                insert_cmd_set3.Parameters("set_number").Value = exSet3
                insert_cmd_set3.Parameters("weight").Value = exWeight3
                insert_cmd_set3.Parameters("reps").Value = exReps3
                insert_cmd_set3.ExecuteNonQuery()

            Catch err As SqlCeException
                ' Shows the provider's message and resets savecounter so save can be pressed
                ' again. Exit Sub skips the prompt below, and the Finally block still runs first
                ' and closes the connection.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & err.Message, MsgBoxStyle.OKOnly, "Workout Wizard")
                savecounter = 0
                Exit Sub

            Finally
                ' The state check covers failures that happen before Open, when the connection
                ' object exists but was never opened.
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
            End Try
            ' Reached only when all three inserts succeed. Yes empties the boxes and fields for
            ' another entry, No hides the form, and Cancel leaves the entries as they are, so
            ' pressing save again would insert the same three rows.
            results = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If results = MsgBoxResult.Yes Then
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
            If results = MsgBoxResult.No Then
                ' Hide keeps this form instance and its entered values; the form is not closed.
                Me.Hide()
            End If
            ' Reset after any answer to the prompt, so the next press of the save key starts a new
            ' run.
            savecounter = 0
        End If
    End Sub

End Class
