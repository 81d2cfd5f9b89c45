' Runs a data-entry screen for logging up to three sets of one exercise. Each set is a set number,
' a weight and a rep count, held in nine text boxes that on-screen picture-box keys fill. Digit
' keys append to the focused box and copy its number into a matching Integer field; a next key
' moves focus through the boxes in a fixed cycle; a clear key wipes the focused box, or all nine
' when pressed twice in a row, tracked by clrcounter. The save key ensures the SQL Server Compact
' file and table exist, then inserts one row per set, guarded by savecounter.
Option Strict On
Imports System.Data.SqlServerCe
Imports System.Data
Imports System.IO

Public Class Dumbbell_Flyes_Sheet

    Public Sub New()
        ' The base Form constructor must run before InitializeComponent builds the text boxes,
        ' picture boxes and menu items that every handler below relies on.
        MyBase.New()
        InitializeComponent()
    End Sub

    Shared Sub Main()
        ' Starts the Windows Forms message loop with a new instance of this form as the main
        ' window; the loop ends when that form closes.
        System.Windows.Forms.Application.Run(New Dumbbell_Flyes_Sheet())
    End Sub ' Main


    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' The wizard instance lives in the shared formTracker, so other screens see the same
        ' reference; a Nothing value means no wizard has been created yet.
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard()
            formTracker.frmWorkoutWizard.Show()
        Else
            ' An existing wizard is closed and replaced rather than shown again, so each click
            ' gives a freshly constructed wizard.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard()
            formTracker.frmWorkoutWizard.Show()
        End If
    End Sub
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Unlike the wizard, this screen is reused: it is created only the first time, and later
        ' calls just show the instance cached in formTracker.
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping()
        End If
        formTracker.frmshaping.Show()
    End Sub 'MenuItem4_Click
    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Same create-once-then-show pattern through formTracker, so repeated calls never build a
        ' second instance while the field is set.
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy()
        End If
        formTracker.frmanatomy.Show()
    End Sub 'MenuItem5_Click
    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Create-once-then-show through formTracker; an instance that is already there is shown
        ' again with whatever state it still holds.
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts()
        End If
        formTracker.frmwts.Show()
    End Sub 'MenuItem10_Click
    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Create-once-then-show through formTracker, the same as the other non-wizard menu
        ' handlers.
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs()
        End If
        formTracker.frmtraininglogs.Show()
    End Sub 'MenuItem6_Click
    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Create-once-then-show through formTracker; only a Nothing field leads to a new instance.
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos()
        End If
        formTracker.frmexDemos.Show()
    End Sub 'MenuItem8_Click
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Create-once-then-show through formTracker, sharing the instance with any other code that
        ' reads frmMuscleGain.
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain()
        End If
        formTracker.frmMuscleGain.Show()
    End Sub 'MenuItem3_Click

    Private Sub Dumbbell_Flyes_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting with focus on the first box means keypad presses have a target right away,
        ' because the digit handlers act only on a focused box.
        TextBox1.Focus()
    End Sub

    ' Create the database if it doesn't exist.
    Private Sub CreateDatabase()

        ' If database exists, don't create.
        If File.Exists("\My Documents\pww_dbase.sdf") = False Then

            ' Create an instance of the SqlCeEngine and 
            ' call CreateDatabase to create the new database.
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")

            ' Creates an empty database file at the rooted path with no drive letter; the table is
            ' added below over a separate connection.
            engine.CreateDatabase()
            ' The engine is released once the file exists, before a connection is opened on that
            ' file.
            engine.Dispose()

            ' Create a connection to the new database. 
            Dim conn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            ' The table is built only in the branch that has just created the file, so a file that
            ' exists without the table is left as it is.
            Try
                ' Opens the new, empty database so the CREATE TABLE can run against it.
                conn.Open()


                ' Create a SqlCeCommand, set it to CREATE TABLE
                ' the SQL syntax, and execute it against the new database.
                Dim sql As String
                ' exercise_id is IDENTITY(0,1), so the first row gets 0 and each later row one
                ' more. The nchar columns are fixed width and are padded to 30, 35 and 255
                ' characters. comment has no NOT NULL, so rows that leave it out store NULL.
                sql = "CREATE TABLE Workout_ppc " & _
                        "(exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
                        "user_name nchar(30)," & _
                        "date datetime," & _
                        "exercise nchar(35)," & _
                        "set_number int," & _
                        "weight int," & _
                        "reps int," & _
                        "comment nchar(255))"

                ' The command is bound to the open connection; CommandType.Text makes the string
                ' run as plain SQL.
                Dim cmd As New SqlCeCommand(sql, conn)
                cmd.CommandType = System.Data.CommandType.Text
                ' Any failure here propagates to the caller; the Finally still closes the
                ' connection first.
                cmd.ExecuteNonQuery()

            Finally
                ' Runs on success and on failure alike, so the file is not left with an open
                ' connection.
                conn.Close()
            End Try

        End If
    End Sub

    ' input buttons

    Private textbox1Value As Integer
    ''' <summary>
    ''' These nine fields hold the Integer values of the nine boxes as the keypad builds them. Save
    ''' reads them in threes: boxes 1, 2, 3 are set, weight and reps for the first set; 4b, 5, 6 for
    ''' the second; 7b, 8, 9 for the third. Clearing a box sets its field to 0.
    ''' </summary>
    Private textbox2Value As Integer
    Private textbox3Value As Integer
    Private textbox4bValue As Integer
    Private textbox5Value As Integer
    Private textbox6Value As Integer
    Private textbox7bValue As Integer
    Private textbox8Value As Integer
    Private textbox9Value As Integer
    ''' <summary>
    ''' 1 means the last keypad action was clearing a single box, so the next clear wipes all nine;
    ''' digit presses and every GotFocus handler put it back to 0.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' 1 while a save is under way; the save handler does its work only when this is 0, and puts it
    ''' back to 0 when it finishes or when an insert fails.
    ''' </summary>
    Private savecounter As Integer = 0

    ''' <summary>
    ''' The handler also subscribes to DoubleClick, so a quick second tap that the control reports
    ''' as a double-click still appends a digit. Each of the nine checks below tests one box, and
    ''' the digit lands in whichever box still has focus when the key is tapped.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit press breaks a pending double clear, so a later clear wipes only the focused box
        ' again.
        clrcounter = 0

        ' At most one box has focus at a time, so the nine independent Ifs change one box at most;
        ' when none is focused the press does nothing.
        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "1"
            ' Keeps each value at or below 10000. For example, "1000" plus "1" gives "10001",
            ' which is over the limit, so the box restarts at just the new digit. Comparing as
            ' Double lets a long run of digits be tested without an Integer overflow.
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = "1"
            End If
            ' The text is at most 10000 by now and made only of digits, so the Integer conversion
            ' fits; leading zeros drop out, so "01" stores 1.
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "1"
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = "1"
            End If
            ' The same append, limit and mirror steps as TextBox1, feeding the first set's weight.
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "1"
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = "1"
            End If
            ' Mirrors into the first set's reps at save time.
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = "1"
            End If
            ' Mirrors into the second set's set number at save time.
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "1"
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "1"
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "1"
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "1"
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Same scheme with the digit 2. Worked: "5000" becomes "50002", which is over 10000, so the
    ''' box resets to "2" and its field to 2. Starting from an empty box, the text is just "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0

        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "2"
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "2"
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = "2"
            End If
            ' Example with a weight: "12" followed by 2 gives "122" and a stored 122.
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "2"
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "2"
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "2"
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "2"
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "2"
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Same scheme with the digit 3. Worked: "333" becomes "3333", which is within the limit, so
    ''' the text and the value 3333 are both kept.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "3"
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "3"
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = "3"
            End If
            ' Only TextBox2's field changes here; the other eight keep their last values until
            ' they are next edited or cleared.
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "3"
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "3"
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "3"
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "3"
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "3"
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Same scheme with the digit 4. Worked: "1000" becomes "10004", which is over 10000, so the
    ''' box restarts at "4".
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "4"
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "4"
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "4"
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = "4"
            End If
            ' Mirrors into the second set's set number.
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "4"
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "4"
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "4"
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "4"
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Same scheme with the digit 5. Worked: an empty box becomes "5", so an empty string never
    ''' reaches the conversions.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0

        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "5"
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "5"
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "5"
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "5"
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = "5"
            End If
            ' Mirrors into the second set's weight.
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "5"
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "5"
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "5"
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Same scheme with the digit 6. Worked: "999" becomes "9996", which is under the limit and
    ''' kept as 9996.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0

        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "6"
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "6"
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "6"
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "6"
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "6"
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = "6"
            End If
            ' Mirrors into the second set's reps.
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "6"
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "6"
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Same scheme with the digit 7. Worked: "10000" becomes "100007", which is over the limit, so
    ''' the box restarts at "7".
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0

        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "7"
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "7"
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "7"
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "7"
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "7"
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = "7"
            End If
            ' Mirrors into the third set's set number.
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "7"
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "7"
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Same scheme with the digit 8. Worked: a box holding "0" becomes "08"; that text stays on
    ''' screen, but its field stores 8.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0

        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "8"
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "8"
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "8"
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "8"
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "8"
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "8"
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = "8"
            End If
            ' Mirrors into the third set's weight.
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "8"
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Same scheme with the digit 9. Worked: "9999" becomes "99999", which is over 10000, so the
    ''' box restarts at "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0

        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "9"
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "9"
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "9"
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "9"
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "9"
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "9"
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "9"
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = "9"
            End If
            ' Mirrors into the third set's reps.
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Same scheme with the digit 0. Worked: "1000" becomes "10000", which is not greater than
    ''' 10000, so it is kept, making 10000 the largest value a box can hold. One more 0 gives
    ''' "100000" and resets the box to "0".
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0

        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "0"
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "0"
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "0"
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "0"
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "0"
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "0"
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "0"
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Does not reset clrcounter at the start, since its value decides the action. The first press
    ''' clears only the focused box and arms clrcounter; a second press with no digit or focus
    ''' change in between clears all nine.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick

        ' This runs before the per-box checks, so the all-boxes clear happens only when the
        ' previous action was a single clear.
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
            clrcounter = 0
            ' Focus returns to the first box. When TextBox1 takes focus, the check just below sees
            ' it focused and sets clrcounter back to 1, so one more press clears everything again.
            TextBox1.Focus()
        End If

        ' Each branch clears only its own box and arms the double clear; when no box has focus,
        ' clrcounter keeps its value.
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
    ''' Moving to another box cancels a pending double clear, so a clear in the new box wipes only
    ''' that box first.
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
    ''' <summary>
    ''' The last box in the next-key cycle; like the others it cancels a pending double clear when
    ''' it gains focus.
    ''' </summary>
    Private Sub TextBox9_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Worked: '7' passes, 'a' and '.' are swallowed, and backspace passes because
        ' Char.IsControl is true for it.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Moves focus one step forward through 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and back to 1. If no box
    ''' has focus, nothing moves.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Stops focus from hopping more than once per press. Once TextBox1.Focus() has run,
        ' TextBox2 is focused, so without the switch the next If would move on to TextBox3, and so
        ' on through the chain.
        Dim pictureboxswitch As Integer = 0

        If (TextBox1.Focused And pictureboxswitch = 0) Then
            TextBox2.Focus()
            pictureboxswitch = 1
        End If

        If (TextBox2.Focused And pictureboxswitch = 0) Then
            TextBox3.Focus()
            pictureboxswitch = 1
        End If

        If (TextBox3.Focused And pictureboxswitch = 0) Then
            TextBox4b.Focus()
            pictureboxswitch = 1
        End If
        If (TextBox4b.Focused And pictureboxswitch = 0) Then
            TextBox5.Focus()
            pictureboxswitch = 1
        End If
        If (TextBox5.Focused And pictureboxswitch = 0) Then
            TextBox6.Focus()
            pictureboxswitch = 1
        End If
        If (TextBox6.Focused And pictureboxswitch = 0) Then
            TextBox7b.Focus()
            pictureboxswitch = 1
        End If
        If (TextBox7b.Focused And pictureboxswitch = 0) Then
            TextBox8.Focus()
            pictureboxswitch = 1
        End If
        If (TextBox8.Focused And pictureboxswitch = 0) Then
            TextBox9.Focus()
            pictureboxswitch = 1
        End If
        ' The last box wraps around to the first, so repeated presses keep cycling.
        If (TextBox9.Focused And pictureboxswitch = 0) Then
            TextBox1.Focus()
            pictureboxswitch = 1
        End If

    End Sub

    ''' <summary>
    ''' Snapshot of the nine keypad fields taken at save time; each trio of set, weight and reps
    ''' becomes one inserted row.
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
    ''' user_name, workout_date and thisexercise are written identically to all three rows of one
    ''' save.
    ''' </summary>
    Private user_name As String
    Private workout_date As Date
    Private thisexercise As String

    ' SAVE 

    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Create the database if it doesn't exist.
        CreateDatabase()
        ' Creates the database/database table if it isn't there.

        ' RETRIEVED ENTERED DATA FROM SCROLLING PANEL

        If savecounter = 0 Then

            ' Set before any database work, so a click that reaches the handler while a save is
            ' still running does nothing.
            savecounter = 1

            ' Copies the first trio of boxes into the first row's values; a box never edited or
            ' just cleared gives 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value

            ' The second trio (4b, 5, 6) feeds the second row.
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value

            ' The third trio (7b, 8, 9) feeds the third row; all three rows are inserted even if
            ' their boxes are empty, in which case they hold zeros.
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' Date.Today has a midnight time part, so every row saved on one day carries the same
            ' date value.
            workout_date = Date.Today

            Dim re As MsgBoxResult

            ' Declared outside the Try so the Finally block can reach it to close the connection.
            Dim sqlCon As SqlCeConnection = Nothing

            ' A fixed literal; every row this form saves carries the same user_name.
            user_name = "xxx"

            ' The exercise name is 14 characters, which fits the nchar(35) column; the column pads
            ' it with spaces.
            thisexercise = "Dumbbell Flyes"

                ' The three inserts run one after another with no transaction. If one throws an
                ' SqlCeException, the rows already inserted stay, the remaining inserts are
                ' skipped, and the error is shown in place of the message box.
                Try

                    ' first create a connection from our sdf file
                    sqlCon = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                    ' Now create a command object passing the connection object in the constructor
                    Dim sqlCmd As SqlCeCommand = sqlCon.CreateCommand()
                    ' Three separate commands, each with its own parameter collection, rather than
                    ' one command whose values are reset between inserts.
                    Dim sqlCmd2 As SqlCeCommand = sqlCon.CreateCommand()
                    Dim sqlCmd3 As SqlCeCommand = sqlCon.CreateCommand()

                    ' The parameters are in same order as the fields in the table and are identified by their Name (eg ?)
                    sqlCmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                    ' Add the parameters
                    sqlCmd.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                    ' Parameter types mirror the column types, and the sizes 30 and 35 match the
                    ' nchar column widths.
                    sqlCmd.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                    sqlCmd.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                    sqlCmd.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                    sqlCmd.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                    sqlCmd.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                    ' Set the parameter values, which are based on your UI or input values

                    sqlCmd.Parameters("user_name").Value = user_name
                    ' Values bind to the ? markers in the order the parameters were added, which
                    ' matches the column list; the names only look parameters up here.
                    sqlCmd.Parameters("date").Value = workout_date
                    sqlCmd.Parameters("exercise").Value = thisexercise
                    sqlCmd.Parameters("set_number").Value = exSet1
                    sqlCmd.Parameters("weight").Value = exWeight1
                    sqlCmd.Parameters("reps").Value = exReps1

                    ' Open the connection and execute the insert command
                    sqlCon.Open()

                    ' The first row is inserted once the connection is open; exercise_id comes
                    ' from IDENTITY, and comment is not in the column list, so it is stored as
                    ' NULL.
                    sqlCmd.ExecuteNonQuery()

                    ' The same statement as the first insert, run on the already-open connection.
                    sqlCmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                    ' Add the parameters
                    sqlCmd2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                    sqlCmd2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                    sqlCmd2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                    sqlCmd2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                    sqlCmd2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                    sqlCmd2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                    ' Set the parameter values, which are based on your UI or input values

                    sqlCmd2.Parameters("user_name").Value = user_name
                    ' The same date and exercise as the first row, so the three rows group
                    ' together by those columns.
                    sqlCmd2.Parameters("date").Value = workout_date
                    sqlCmd2.Parameters("exercise").Value = thisexercise
                    sqlCmd2.Parameters("set_number").Value = exSet2
                    sqlCmd2.Parameters("weight").Value = exWeight2
                    sqlCmd2.Parameters("reps").Value = exReps2

                    ' The second row is inserted; if this throws, the first row is already stored.
                    sqlCmd2.ExecuteNonQuery()

                    ' The same statement again, for the third set.
                    sqlCmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                    ' Add the parameters
                    sqlCmd3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                    sqlCmd3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                    sqlCmd3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                    sqlCmd3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                    sqlCmd3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                    sqlCmd3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                    ' Set the parameter values, which are based on your UI or input values

                    sqlCmd3.Parameters("user_name").Value = user_name
                    ' The shared values again; only the set, weight and reps differ between the
                    ' three rows.
                    sqlCmd3.Parameters("date").Value = workout_date
                    sqlCmd3.Parameters("exercise").Value = thisexercise
                    sqlCmd3.Parameters("set_number").Value = exSet3
                    sqlCmd3.Parameters("weight").Value = exWeight3
                    sqlCmd3.Parameters("reps").Value = exReps3

                    ' The third and final insert.
                    sqlCmd3.ExecuteNonQuery()


                Catch ex As SqlCeException
                    MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                    ' Reset so the user can press save again once the error is dismissed; Exit Sub
                    ' skips the success prompt, though the Finally block below still runs first.
                    savecounter = 0
                    Exit Sub
                Finally
                    ' The state check covers a failure that happens before Open, when there is no
                    ' open connection to close.
                    If sqlCon.State = ConnectionState.Open Then
                        sqlCon.Close()
                    End If
                End Try

            ' The message is shown after the Try block only when every insert ran.
            re = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            ' Yes clears all nine boxes and their fields and returns focus to the first box, ready
            ' for the next three sets.
            If (re = MsgBoxResult.Yes) Then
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
            ' No hides the form instead of closing it, so the instance and its entered values
            ' remain. Cancel matches neither branch and leaves the boxes unchanged, so pressing
            ' save again inserts the same three rows again.
            If (re = MsgBoxResult.No) Then
                Me.Hide()
            End If
            ' Reached after every successful save, whatever button was pressed, so the next save
            ' is allowed.
            savecounter = 0
        End If

    End Sub


End Class
