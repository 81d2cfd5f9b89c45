' Drives a data-entry sheet for one exercise. Nine numeric boxes form three rows of set number,
' weight and reps, and they are filled by tapping digit images rather than a keyboard. Each digit
' image appends its digit to whichever box has focus and copies the parsed number into a matching
' Integer field; the clear image empties one box or, on a second press, all of them; the next
' image steps focus through the boxes in a fixed cycle. The save image first makes sure the SQL
' Server Compact database file and its table exist, then turns the nine Integer fields into three
' rows and inserts them over one shared connection. After a successful save, the user's answer
' clears the sheet for more sets, hides the form, or leaves it as is, while the menu handlers open
' other forms through instances kept in formTracker.
Imports System.Data.Common
Imports System.Data.SqlServerCe
Imports System.Data.SqlClient
Imports System.IO
Public Class Close_Grip_Chins_Sheet

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Integer copy of TextBox1's digits. The save handler writes these nine fields, not the boxes'
    ''' Text, and they change only in the keypad, clear and save handlers, so a digit typed straight
    ''' into a box shows in it without updating its field.
    ''' </summary>
    Dim textbox1Value As Integer
    ''' <summary>
    ''' Row one is TextBox1, TextBox2 and TextBox3 (set number, weight, reps); row two is TextBox4b,
    ''' TextBox5 and TextBox6; row three is TextBox7b, TextBox8 and TextBox9.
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
    ''' Clear-press state. It is 1 after the clear image has emptied the focused box, so an
    ''' immediate second press clears all nine boxes; any digit press or any box gaining focus sets
    ''' it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Holds 1 while a save is running and 0 otherwise; the save handler does nothing while it is
    ''' 1, and both its failure branch and its normal end set it back to 0.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' Set only by the save handler just before inserting; these three supply the user, date and
    ''' exercise columns shared by all three rows of one save.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As Date
    Dim thisexercise As String

    ''' <summary>
    ''' Row one as captured when the save image is tapped, taken from textbox1Value, textbox2Value
    ''' and textbox3Value.
    ''' </summary>
    Dim exSet1 As Integer
    Dim exWeight1 As Integer
    Dim exReps1 As Integer

    ''' <summary>
    ''' Row two as captured at save time, from the TextBox4b, TextBox5 and TextBox6 fields.
    ''' </summary>
    Dim exSet2 As Integer
    Dim exWeight2 As Integer
    Dim exReps2 As Integer

    ''' <summary>
    ''' Row three as captured at save time, from the TextBox7b, TextBox8 and TextBox9 fields.
    ''' </summary>
    Dim exSet3 As Integer
    Dim exWeight3 As Integer
    Dim exReps3 As Integer
    ''' <summary>
    ''' InitializeComponent creates the boxes, images and menu, so it must run before any handler or
    ''' the Load event touches those controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Entry point when this form starts on its own: Application.Run shows the form and runs the
    ''' message loop until the form closes.
    ''' </summary>
    Shared Sub Main()
        Application.Run(New Close_Grip_Chins_Sheet)
    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, this one always closes any wizard instance already stored in
    ''' formTracker and shows a new one, so the wizard starts from a fresh state each time.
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
    ''' Creates the form only when formTracker holds Nothing, so later calls show the same instance
    ''' again with whatever state it kept; the handlers below follow the same pattern for their
    ''' forms.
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
    ''' Puts focus in the first box so the digit images have a target as soon as the sheet opens;
    ''' with no box focused, digit presses change nothing.
    ''' </summary>
    Private Sub Close_Grip_Chins_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Makes sure the database exists before a save. It acts only when the file is missing: it
    ''' creates an empty database, then opens a connection and creates the Workout_ppc table that
    ''' the save handler inserts into. If the file already exists, it checks nothing more, including
    ''' whether the table is present.
    ''' </summary>
    Private Sub CreateDatabase()

        ' The same absolute path appears in the engine, in this connection and in the save
        ' handler's connection, so all of them must be changed together.
        If Not System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then


            Dim strConnection As String = "data source=\My Documents\pww_dbase.sdf"

            Dim Engine As New SqlCeEngine(strConnection)


            ' SqlCeEngine creates only the empty database file; the engine is disposed once that
            ' is done because the table is created through an ordinary connection.
            Engine.CreateDatabase()
            Engine.Dispose()


            Dim conn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")


            Try
                conn.Open()


                ' exercise_id is an identity column starting at 0 and rising by 1, so the database
                ' fills it and the inserts never name it. comment is also left out of the inserts,
                ' so saved rows hold NULL there. The sizes 30 and 35 match the parameter sizes
                ' used when saving.
                Dim strSQL As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"

                Dim cmd As New SqlCeCommand(strSQL, conn)

                cmd.CommandType = CommandType.Text


                cmd.ExecuteNonQuery()
            Finally
                ' The Finally closes the connection whether or not CREATE TABLE succeeds; an
                ' exception from Open or ExecuteNonQuery still reaches the caller.
                conn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 1. Each of the nine checks appends the digit only to the box that is focused,
    ''' then parses the text again into that box's Integer field. An empty box becomes "1", since
    ''' appending to an empty string gives just the digit. The Click and DoubleClick events are both
    ''' handled, so a quick second tap reported as a double-click still enters a second digit.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit press cancels a pending clear-all, so the next clear press empties only the
        ' focused box.
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "1"
            ' The text is compared as a number before CInt stores it. A result above 10000 is
            ' replaced by the digit alone: "1000" followed by 1 gives "10001", which is over the
            ' limit, so the box resets to "1" and its field to 1.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "1"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "1"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "1"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "1"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "1"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "1"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "1"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 2, with the same append, limit and parse as digit 1. For example, "500" becomes
    ''' "5002" with field 5002, but "5000" becomes "50002", which is over 10000, so the box resets
    ''' to "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "2"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "2"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "2"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "2"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "2"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "2"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "2"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 3. Only a focused box changes; if none of the nine boxes has focus, the press
    ''' only resets clrcounter.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "3"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "3"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "3"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "3"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "3"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "3"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "3"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 4. The nine checks are separate Ifs, but only one control is focused at a time,
    ''' so each press changes at most one box.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "4"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "4"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "4"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "4"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "4"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "4"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "4"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 5. Two fast taps on an empty box arrive as Click then DoubleClick and give
    ''' "55", with field 55.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "5"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "5"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "5"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "5"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "5"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "5"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "5"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 6. Traced through the row-two weight box: TextBox5 showing "12" becomes "126",
    ''' textbox5Value becomes 126, and a later save stores 126 as exWeight2.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "6"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "6"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "6"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "6"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "6"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "6"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "6"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 7. Leading zeros stay in the text but not in the value: tapping 0 then 7 in an
    ''' empty box shows "07" and stores 7.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "7"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "7"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "7"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "7"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "7"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "7"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "7"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 8. The limit is checked after appending, so a box holding exactly 10000 can
    ''' never grow: "10000" followed by 8 gives "100008", which resets to "8".
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "8"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "8"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "8"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "8"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "8"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "8"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "8"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 9. The field is assigned after any reset, so it matches the text this handler
    ''' has just written.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "9"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "9"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "9"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "9"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "9"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "9"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "9"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 0. This is the one digit that can leave a box at exactly the limit: "1000"
    ''' becomes "10000", which is not above 10000 and stays, while "10000" becomes "100000" and
    ''' resets to "0".
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "0"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "0"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "0"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "0"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "0"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "0"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "0"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Clear key with two stages controlled by clrcounter. The first press empties the focused box,
    ''' zeroes its field and sets clrcounter to 1. A second press with no digit or focus change in
    ''' between clears all nine boxes and fields and focuses TextBox1. Because TextBox1 is then
    ''' focused, the per-box check below also runs and leaves clrcounter at 1, so another immediate
    ''' press clears every box again.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' The clear-all branch must come before the per-box checks; otherwise a first press would
        ' set clrcounter to 1 and the same press would go on to clear everything.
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
            ' Sends entry back to the first box of row one after the whole sheet is emptied.
            TextBox1.Focus()
        End If

        ' Only the focused box is cleared here. If no box is focused, a first press does nothing
        ' and clrcounter stays 0.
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
    ''' Entering a box cancels a pending clear-all, so the first clear press after changing boxes
    ''' empties only the new box; each GotFocus handler below does the same for its own box.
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
        ' Chars compare by code value, so only '0' through '9' pass the range test, and control
        ' characters such as backspace pass through Char.IsControl. Setting Handled keeps any
        ' other character out of the box.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next key: moves focus one box forward in the order TextBox1, 2, 3, 4b, 5, 6, 7b, 8, 9, and
    ''' from TextBox9 back to TextBox1. The checks read the live focus from top to bottom, so
    ''' without the local flag, focusing TextBox2 would satisfy the next check and focus would run
    ''' through every later box in one press. The box that receives focus also resets clrcounter
    ''' through its GotFocus handler.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        Dim iterateByRowOrCol As Integer
        iterateByRowOrCol = 0

        ' And evaluates both sides, unlike AndAlso, but both sides here are plain reads, so the
        ' result is the same.
        If TextBox1.Focused() And iterateByRowOrCol = 0 Then
            TextBox2.Focus()
            iterateByRowOrCol = 1
        End If

        If TextBox2.Focused() And iterateByRowOrCol = 0 Then
            TextBox3.Focus()
            iterateByRowOrCol = 1
        End If

        If TextBox3.Focused() And iterateByRowOrCol = 0 Then
            TextBox4b.Focus()
            iterateByRowOrCol = 1
        End If

        If TextBox4b.Focused() And iterateByRowOrCol = 0 Then
            TextBox5.Focus()
            iterateByRowOrCol = 1
        End If

        If TextBox5.Focused() And iterateByRowOrCol = 0 Then
            TextBox6.Focus()
            iterateByRowOrCol = 1
        End If

        If TextBox6.Focused() And iterateByRowOrCol = 0 Then
            TextBox7b.Focus()
            iterateByRowOrCol = 1
        End If

        If TextBox7b.Focused() And iterateByRowOrCol = 0 Then
            TextBox8.Focus()
            iterateByRowOrCol = 1
        End If

        If TextBox8.Focused() And iterateByRowOrCol = 0 Then
            TextBox9.Focus()
            iterateByRowOrCol = 1
        End If


        ' This check comes last, so it wraps to TextBox1 only when no earlier check moved focus;
        ' the flag also stops it from firing after TextBox8 has just passed focus to TextBox9 in
        ' this press.
        If TextBox9.Focused() And iterateByRowOrCol = 0 Then
            TextBox1.Focus()
            iterateByRowOrCol = 1
        End If

    End Sub

    ''' <summary>
    ''' Save key. It makes sure the database exists, copies the nine Integer fields into three rows,
    ''' and inserts one row per set with the same user, date and exercise. A SqlCeException shows an
    ''' error and leaves the boxes as they are; after success, the Yes/No/Cancel answer decides
    ''' whether the sheet is cleared for more sets, hidden or left unchanged.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Runs on every press, before the guard, but it only does work when the database file is
        ' missing.
        CreateDatabase()
        If savecounter = 0 Then
            savecounter = 1

            ' Rows come from the Integer fields, not the Text, so an empty box saves as 0. All
            ' three rows are inserted even when a row was never filled in; for example, an empty
            ' third row is stored as set 0, weight 0, reps 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value

            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value

            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value


            ' Today has no time part, so every set saved on the same day carries the same midnight
            ' date value.
            workout_date = DateTime.Today
            user_name = "xxx"
            ' This string fills the exercise column and both messages below; it must fit the
            ' 35-character column and parameter.
            thisexercise = "Close-Grip Chins"

            Dim response As MsgBoxResult
            Dim objectConnection As SqlCeConnection
            ' Set to Nothing before the Try so the Finally block can refer to the variable.
            objectConnection = Nothing
            Try
                objectConnection = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                Dim objectCommand1 As SqlCeCommand
                Dim objectCommand2 As SqlCeCommand
                Dim objectCommand3 As SqlCeCommand

                objectCommand1 = objectConnection.CreateCommand()
                objectCommand2 = objectConnection.CreateCommand()
                objectCommand3 = objectConnection.CreateCommand()

                ' The ? markers are positional: values bind in the order the parameters are added,
                ' so the Add order must match the column list. The names are used only to look up
                ' each parameter for the assignments that follow.
                objectCommand1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                objectCommand1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                objectCommand1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                objectCommand1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                objectCommand1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                objectCommand1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                objectCommand1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                objectCommand1.Parameters.Item("user_name").Value = user_name
                objectCommand1.Parameters.Item("date").Value = workout_date
                objectCommand1.Parameters.Item("exercise").Value = thisexercise
                objectCommand1.Parameters.Item("set_number").Value = exSet1
                objectCommand1.Parameters.Item("weight").Value = exWeight1
                objectCommand1.Parameters.Item("reps").Value = exReps1

                ' The connection is opened once, here, after the first command is ready; the
                ' second and third commands run on this same open connection.
                objectConnection.Open()
                ' No transaction is started, so each insert stands on its own: if the second or
                ' third insert throws, the rows already inserted stay in the table.
                objectCommand1.ExecuteNonQuery()

                ' Built the same way as the first command but from row two's values; each command
                ' has its own parameter collection, so nothing carries over between them.
                objectCommand2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                objectCommand2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                objectCommand2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                objectCommand2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                objectCommand2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                objectCommand2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                objectCommand2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                objectCommand2.Parameters.Item("user_name").Value = user_name
                objectCommand2.Parameters.Item("date").Value = workout_date
                objectCommand2.Parameters.Item("exercise").Value = thisexercise
                objectCommand2.Parameters.Item("set_number").Value = exSet2
                objectCommand2.Parameters.Item("weight").Value = exWeight2
                objectCommand2.Parameters.Item("reps").Value = exReps2

                objectCommand2.ExecuteNonQuery()

                ' Row three, from the values captured from TextBox7b, TextBox8 and TextBox9.
                objectCommand3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                objectCommand3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                objectCommand3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                objectCommand3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                objectCommand3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                objectCommand3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                objectCommand3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                objectCommand3.Parameters.Item("user_name").Value = user_name
                objectCommand3.Parameters.Item("date").Value = workout_date
                objectCommand3.Parameters.Item("exercise").Value = thisexercise
                objectCommand3.Parameters.Item("set_number").Value = exSet3
                objectCommand3.Parameters.Item("weight").Value = exWeight3
                objectCommand3.Parameters.Item("reps").Value = exReps3

                objectCommand3.ExecuteNonQuery()

            Catch objectException As SqlCeException
                ' Only SqlCeException is caught. It shows the message, allows saving again by
                ' resetting savecounter, and leaves the boxes filled for a retry; Exit Sub still
                ' runs the Finally block but skips the confirmation prompt.
                MsgBox("Your " + thisexercise + " sets could not be saved. " + objectException.Message, MsgBoxStyle.Critical, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' Closes the connection only if it reached Open, which covers both a failure
                ' before Open and the success path.
                If objectConnection.State = ConnectionState.Open Then
                    objectConnection.Close()
                End If
            End Try

            ' Execution reaches this line only after all three inserts succeed.
            response = MsgBox("Your " + thisexercise + " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")


            ' Yes empties all nine boxes and fields for the next three sets and returns focus to
            ' the first box.
            If response = MsgBoxResult.Yes Then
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

            ' No hides the form without closing it, so its fields and box contents remain if it is
            ' shown again; Cancel matches neither branch and leaves the sheet unchanged.
            If response = MsgBoxResult.No Then
                Me.Hide()
            End If

            ' Reached after any answer, so the save key works again whether the sheet was cleared,
            ' hidden or left filled.
            savecounter = 0
        End If
    End Sub

End Class
