' This is a Windows Forms entry sheet for logging three bench press sets, each as set number,
' weight and reps, typed with an on-screen keypad of picture boxes. The digit handlers append to
' whichever of the nine boxes has focus and keep an Integer copy of each box in a matching field.
' A clear key and a next key change the boxes and move focus between them. The save key first
' makes sure the SQL Server Compact database file exists, then writes one row per set through
' three parameterized inserts. Menu handlers open other forms through shared references kept on
' formTracker.
Imports System.IO
Imports System.Data.SqlServerCe

Partial Public Class Bench_Press_Sheet

    ''' <summary>
    ''' Integer copies of the nine boxes, which save reads in place of the boxes' Text. Only the
    ''' keypad digit handlers, the clear handler and the save handler's reset write them, so a box
    ''' left empty or only typed into with a hardware keyboard keeps its last value here, starting
    ''' at 0.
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
    ''' State of the clear key: 0 means the next clear empties only the focused box, 1 means the
    ''' previous press was a clear with nothing in between, so the next clear empties all nine
    ''' boxes. Every digit press and every GotFocus on a box sets it back to 0.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while a save is running and reset to 0 when the save fails or finishes, so the save
    ''' handler's body does not run again while it is set.
    ''' </summary>
    Private savecounter As Integer = 0
    ''' <summary>
    ''' These three values fill the text and date columns of every row saved in one press of the
    ''' save key.
    ''' </summary>
    Private user_name As String
    Private workout_date As Date
    Private thisexercise As String
    ''' <summary>
    ''' Snapshot of the nine Integer fields taken at save time; the number on each name is the row
    ''' it goes into, and the three values in each row go to set_number, weight and reps.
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

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Application.Run makes this form the main form and runs the message loop until the form
    ''' closes.
    ''' </summary>
    Shared Sub Main()
        Application.Run(New Bench_Press_Sheet)
    End Sub

    ''' <summary>
    ''' The wizard form is never reused: an existing one is closed and a new one is built before it
    ''' is shown, so each click opens a fresh wizard.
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
    ''' The handlers from here to MenuItem3 share one pattern: build the form only when its
    ''' formTracker slot is Nothing, then show it, so repeated clicks show the same instance with
    ''' whatever state it kept.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub

    ''' <summary>
    ''' Creates the anatomy form on first use only and keeps it in formTracker for later clicks.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub

    ''' <summary>
    ''' Creates the wts form on first use only and keeps it in formTracker for later clicks.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub

    ''' <summary>
    ''' Creates the traininglogs form on first use only and keeps it in formTracker for later
    ''' clicks.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub
    ''' <summary>
    ''' Creates the exDemos form on first use only and keeps it in formTracker for later clicks.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub

    ''' <summary>
    ''' Creates the musclegain form on first use only; its formTracker slot is named frmMuscleGain.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' The keypad writes only to a focused box, so focus goes to the first box at load and digits
    ''' can be entered at once.
    ''' </summary>
    Private Sub Bench_Press_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Creates the database file and its one table the first time it is called on a device; once
    ''' the file exists the method does nothing, so a file that exists without the Workout_ppc table
    ''' is left as it is.
    ''' </summary>
    Private Sub CreateDatabase()
        Dim dbfile As String = "\My Documents\pww_dbase.sdf"
        Dim dbconn As String = "data source=" & dbfile

        ' The existence check uses the same path that the connection strings below and in the save
        ' handler use.
        If (Not File.Exists(dbfile)) Then
            ' SqlCeEngine.CreateDatabase builds an empty database file at the data source in the
            ' connection string; the engine is disposed straight after, before a connection is
            ' opened on the new file.
            Dim engine As New _
             System.Data.SqlServerCe.SqlCeEngine(dbconn)
            engine.CreateDatabase()
            engine.Dispose()

            ' A separate connection opens the file just made so the table can be created in it.
            Dim sqlCnn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                sqlCnn.Open()
                Dim sqlCmd As SqlCeCommand
                ' exercise_id is an identity that starts at 0 and steps by 1, so the save handler
                ' never supplies it; comment is never written by the save handler.
                Dim sSql As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                sqlCmd = New SqlCeCommand(sSql, sqlCnn)
                sqlCmd.CommandType = CommandType.Text
                sqlCmd.ExecuteNonQuery()
            Finally
                sqlCnn.Close()
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Digit key 1. Each box is tested in turn, and since only one control can hold focus, at most
    ''' one block runs; with no box focused the press only resets clrcounter.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit breaks a pending clear-all, so after typing, the clear key again empties only
        ' the focused box.
        clrcounter = 0

        If TextBox1.Focused Then
            ' Both operands are strings, so + joins them: "" + "1" gives "1", and "12" + "1" gives
            ' "121".
            TextBox1.Text = TextBox1.Text + "1"
            ' The text is converted to a number for this comparison. Past 10000 the box restarts
            ' with just the new digit: "1000" + "1" is "10001", which is greater than 10000, so
            ' the box shows "1".
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The text is implicitly converted to Integer; after the reset above, a value built
            ' from this keypad stays between 0 and 10000.
            textbox1Value = TextBox1.Text
        End If
        ' The remaining blocks repeat the same append, limit and copy steps for the other eight
        ' boxes and their fields.
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "1"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "1"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "1"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "1"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "1"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "1"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Digit key 2, the same per-box steps as key 1 with "2" appended or used as the restart value.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        ' Example for this key: "5000" + "2" is "50002", past 10000, so the box becomes "2" and
        ' its field 2.
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "2"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "2"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "2"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "2"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "2"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "2"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "2"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Digit key 3; only the appended character and the restart value differ from key 1.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "3"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "3"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "3"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "3"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "3"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "3"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "3"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Digit key 4; only the appended character and the restart value differ from key 1.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "4"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "4"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "4"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "4"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "4"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "4"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "4"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Digit key 5; only the appended character and the restart value differ from key 1.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "5"
            ' Example: "999" + "5" is "9995", not past 10000, so the box keeps "9995" and the
            ' field becomes 9995.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "5"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "5"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "5"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "5"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "5"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "5"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Digit key 6; only the appended character and the restart value differ from key 1.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "6"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "6"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "6"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "6"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "6"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "6"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "6"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Digit key 7; only the appended character and the restart value differ from key 1.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "7"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "7"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "7"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "7"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "7"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "7"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "7"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Digit key 8; only the appended character and the restart value differ from key 1.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "8"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "8"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "8"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "8"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "8"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "8"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "8"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Digit key 9; only the appended character and the restart value differ from key 1.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "9"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "9"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "9"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "9"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "9"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "9"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "9"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit key 0, same steps as the other digits; on an empty box it gives "0" and a field of 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "0"
            ' 10000 itself passes, since the test is strictly greater: "1000" + "0" gives "10000"
            ' and is kept, while one more "0" gives "100000", which resets the box to "0".
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "0"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "0"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "0"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "0"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "0"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "0"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' The clear key works in two presses. The first press with a box focused empties that box,
    ''' zeroes its field and arms clrcounter; a second press with no digit press or focus change in
    ''' between empties all nine boxes.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' Clear-all branch, only reached when the previous press cleared a box and nothing reset
        ' clrcounter since.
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
            ' Focus goes back to the first box so the keypad has a target after everything is
            ' emptied; the per-box checks below still run after this block.
            TextBox1.Focus()

        End If

        ' Clearing a single box arms clrcounter; whichever box is focused is emptied and its field
        ' set to 0.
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
    ''' Each box's GotFocus resets the clear state, so moving to another box means the next clear
    ''' empties only that box instead of all of them.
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
        ' The range test compares character codes, so only the characters "0" through "9" and
        ' control characters get through; any other key is marked handled and never reaches the
        ' box.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next key: moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and wraps
    ''' from box 9 back to box 1.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' brkTst allows one move per press. Without it, focusing TextBox2 from TextBox1 would make
        ' the next test see TextBox2 focused and move on again, running down the chain to the end.
        Dim brkTst As Integer = 0
        If TextBox1.Focused And brkTst = 0 Then
            TextBox2.Focus()
            brkTst = 1
        End If
        If TextBox2.Focused And brkTst = 0 Then
            TextBox3.Focus()
            brkTst = 1
        End If
        If TextBox3.Focused And brkTst = 0 Then
            TextBox4b.Focus()
            brkTst = 1
        End If
        If TextBox4b.Focused And brkTst = 0 Then
            TextBox5.Focus()
            brkTst = 1
        End If
        If TextBox5.Focused And brkTst = 0 Then
            TextBox6.Focus()
            brkTst = 1
        End If
        If TextBox6.Focused And brkTst = 0 Then
            TextBox7b.Focus()
            brkTst = 1
        End If
        If TextBox7b.Focused And brkTst = 0 Then
            TextBox8.Focus()
            brkTst = 1
        End If
        If TextBox8.Focused And brkTst = 0 Then
            TextBox9.Focus()
            brkTst = 1
        End If
        ' Wrap-around: from the last box focus returns to the first.
        If TextBox9.Focused And brkTst = 0 Then
            TextBox1.Focus()
            brkTst = 1
        End If

    End Sub

    ''' <summary>
    ''' Save key: takes the nine values as three rows of set number, weight and reps, inserts them,
    ''' then asks whether more sets will follow.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        ' Called before every save so the file and table exist the first time; on later saves it
        ' only checks that the file exists.
        CreateDatabase()
        ' The body runs only when no other save is in progress; every path through it returns
        ' savecounter to 0.
        If savecounter = 0 Then
            savecounter = 1

            ' The values come from the Integer fields, not from the boxes' Text; boxes 1–3 make
            ' the first row, 4b–6 the second and 7b–9 the third.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today has no time part, so every row saved on one day carries the same date
            ' value.
            workout_date = Date.Today()
            user_name = "xxx"
            thisexercise = "Bench Press"
            Dim cmd As SqlCeCommand
            Dim cmd1 As SqlCeCommand
            Dim cmd2 As SqlCeCommand
            ' Starts as Nothing so the Finally block below can test it if the constructor fails.
            Dim conn As SqlCeConnection = Nothing

            Try
                ' One connection is shared by all three commands created from it.
                conn = New _
                  SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                cmd = conn.CreateCommand
                cmd1 = conn.CreateCommand
                cmd2 = conn.CreateCommand

                ' SQL Server Compact binds ? placeholders by position, so the parameters must be
                ' added in the same order as the column list; the names are used only to set
                ' values in the collection.
                cmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The sizes 30 and 35 match the nchar column widths in the table that
                ' CreateDatabase creates.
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
                ' The connection is opened only after the first command is set up; cmd1 and cmd2
                ' run on it while it stays open.
                conn.Open()
                cmd.ExecuteNonQuery()

                ' Second row, built the same way as the first with the set 2 values.
                cmd1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmd1.Parameters("user_name").Value = user_name
                cmd1.Parameters("date").Value = workout_date
                cmd1.Parameters("exercise").Value = thisexercise
                cmd1.Parameters("set_number").Value = exSet2
                cmd1.Parameters("weight").Value = exWeight2
                cmd1.Parameters("reps").Value = exReps2

                ' The inserts run without a transaction, so if the second or third insert fails,
                ' rows already written stay in the table.
                cmd1.ExecuteNonQuery()

                ' Third row, built the same way with the set 3 values.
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
                cmd2.Parameters("set_number").Value = exSet3
                cmd2.Parameters("weight").Value = exWeight3
                cmd2.Parameters("reps").Value = exReps3
                cmd2.ExecuteNonQuery()
            Catch se As SqlCeException
                ' On a database error the user is told, savecounter is released so the save can be
                ' tried again, and the method leaves before the follow-up question; the Finally
                ' block still runs.
                MsgBox("Your " + thisexercise + " sets could not be saved. " + se.Message, MsgBoxStyle.Critical, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' The check avoids closing a connection that never opened, for example when the
                ' error came before conn.Open.
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
            End Try

            ' Reached only after all three inserts succeed. Yes clears the sheet for more sets, No
            ' hides the form, and Cancel leaves the entries on screen.
            Dim answer As MsgBoxResult =
                 MsgBox("Your " + thisexercise + " sets have been saved. Will you be adding more sets for this exercise?", _
                 MsgBoxStyle.YesNoCancel, "Workout Wizard")
            ' Clears every box and field and refocuses the first box so the next sets can be keyed
            ' straight away.
            If answer = MsgBoxResult.Yes Then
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
            ' The form is hidden, not closed, so its fields and boxes keep their values.
            If answer = MsgBoxResult.No Then
                Me.Hide()
            End If
            ' Released after the answer on every path, so the next press of the save key can save
            ' again.
            savecounter = 0
        End If


    End Sub
End Class
