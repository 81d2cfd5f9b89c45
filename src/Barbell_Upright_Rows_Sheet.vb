' Runs a data-entry screen for logging three sets of barbell upright rows, each set entered as a
' set number, a weight and a rep count, using on-screen keypad images instead of a keyboard. The
' digit keys add to whichever of the nine text boxes has focus and copy its value into a matching
' Integer field. A next key moves focus through the boxes, and a clear key empties one box or,
' when pressed again, all of them. The save key creates a SQL Server Compact database file if none
' exists, inserts one row per set from the Integer fields, and then asks whether more sets follow.
' Menu items open other screens through shared references held in formTracker.
Imports System.Data.SqlServerCe


Public Class Barbell_Upright_Rows_Sheet

    ''' <summary>
    ''' Integer copies of the nine boxes, kept in step only by the keypad and clear handlers; the
    ''' save handler reads these fields, not the box text. The boxes form three rows of three:
    ''' TextBox1, 2 and 3 are set one's set number, weight and reps; TextBox4b, 5 and 6 are set two;
    ''' TextBox7b, 8 and 9 are set three.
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
    ''' A value of 1 means the last keypad action was a clear of the focused box, so the next clear
    ''' press empties every box; every digit press and every box's GotFocus put it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 when a save starts and back to 0 when the save handler ends on its error path and
    ''' on its normal path.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' Filled in by the save handler just before the inserts and then bound to every row it writes.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As Date
    Dim thisexercise As String
    ''' <summary>
    ''' Snapshot of the nine Integer fields taken at save time, with one set number, weight and reps
    ''' triple for each of the three rows inserted.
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
    ''' InitializeComponent builds the text boxes, picture boxes and menu items, so it must run
    ''' before any handler below can touch them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Application.Run shows this form and runs the message loop until the form is closed; hiding
    ''' the form, as the No answer after a save does, does not end that loop.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Barbell_Upright_Rows_Sheet())
    End Sub


    ''' <summary>
    ''' Opens the workout wizard fresh every time. An existing instance in formTracker is closed and
    ''' replaced with a new one, so the wizard is never shown again with earlier state.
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
    ''' The screens opened below all follow one pattern: the form is created on first use and stored
    ''' in formTracker, and later calls show that same instance again instead of building a new one.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub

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

    ''' <summary>
    ''' Uses the same create-once, show-again pattern for the getting-started screen, through its
    ''' own formTracker reference.
    ''' </summary>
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

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()

    End Sub

    ''' <summary>
    ''' Puts focus in the first box so that keypad presses land in set one's set number until the
    ''' user moves on.
    ''' </summary>
    Private Sub Barbell_Upright_Rows_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Creates the database file and its one table only when the file is absent, so it can be
    ''' called before every save. If CREATE TABLE throws, the file already exists, so later calls
    ''' skip this whole block.
    ''' </summary>
    Private Sub CreateDatabase()
        If Not System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then

            ' The engine is disposed once the empty file exists, and a separate connection then
            ' opens that file to add the table.
            Dim engine As New SqlCeEngine("data source=" + "\My Documents\pww_dbase.sdf")

            ' Create the database.
            engine.CreateDatabase()
            engine.Dispose()

            Dim cn As New SqlCeConnection("Data Source=" + "\My Documents\pww_dbase.sdf")
            Try
                cn.Open()

                Dim createTableSql As String

                ' The identity column starts at 0 and counts up by 1, so the first row ever saved
                ' gets id 0, then 1, 2 and so on. The comment column is created here but the save
                ' handler never supplies it.
                createTableSql = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"

                Dim cmd As New SqlCeCommand(createTableSql, cn)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()

            Finally
                ' Finally closes the connection even when the CREATE TABLE command throws; the
                ' exception still passes out to the caller.
                cn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keypad key for digit 1. It appends "1" to the focused box, keeps that box at 10000 or below,
    ''' and refreshes the box's Integer field. Only one control can hold focus at a time, so at most
    ''' one branch below acts; when no box has focus, the press only resets clrcounter.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit press cancels a pending clear-all, so the next clear press again empties only
        ' the focused box.
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "1"
            ' The String is compared with 10000 as a number, so a value that grows past the limit
            ' restarts at the pressed digit. For example, "1000" becomes "10001", which is over
            ' 10000, so the box resets to "1". A typed "99999" followed by this key gives
            ' "999991", which also resets to "1".
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' When the box holds only digits, the text here is at most 10000 and converts cleanly.
            ' Leading zeros drop out: a box showing "01" stores 1 while still displaying "01".
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "1"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "1"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "1"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "1"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "1"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "1"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 2 key, the same as the digit 1 key except that it appends "2". For example, "5000"
    ''' becomes "50002", which is over the limit, so the box restarts at "2", while "999" becomes
    ''' "9992" and is kept.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "2"
            ' The reset value is the pressed digit itself, so the Integer field below becomes 2
            ' and never holds more than 10000.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "2"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "2"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "2"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "2"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "2"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "2"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Digit 3 key. For example, a box showing "33" becomes "333" and its Integer field becomes
    ''' 333, while "3333" becomes "33333", which is over 10000, so the box restarts at "3".
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "3"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "3"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "3"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "3"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "3"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "3"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "3"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Digit 4 key. An empty box simply becomes "4", because the appended digit is the whole text;
    ''' only a value over 10000 triggers the reset to "4".
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "4"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "4"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "4"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "4"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "4"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "4"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "4"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 5 key. For example, a box showing "0" becomes "05", which is not over 10000, so the
    ''' text keeps the leading zero while CInt stores 5.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "5"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "5"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "5"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "5"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "5"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "5"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "5"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Digit 6 key. For example, "1500" becomes "15006", which is over 10000, so the box restarts
    ''' at "6"; a weight of "60" becomes "606" and is kept.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "6"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "6"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "6"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "6"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "6"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "6"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "6"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Digit 7 key, working like the other digit keys. For example, "700" becomes "7007" and is
    ''' kept, while "7000" becomes "70007" and resets to "7".
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "7"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "7"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "7"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "7"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "7"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "7"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "7"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Digit 8 key. For example, "80" becomes "808" and is kept, while "9000" becomes "90008" and
    ''' resets to "8".
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "8"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "8"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "8"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "8"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "8"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "8"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "8"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Digit 9 key. For example, "999" becomes "9999", still under the limit, while "9999" becomes
    ''' "99999" and resets to "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "9"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "9"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "9"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "9"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "9"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "9"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "9"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Digit 0 key. It is the only key that can reach the limit exactly: "1000" becomes "10000",
    ''' which is not over 10000, so it stays as the largest value a box keeps. A further 0 gives
    ''' "100000", which resets to "0".
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "0"
            If TextBox1.Text > 10000 Then
                ' Reset to "0" rather than to an empty box, so the Integer field below becomes 0
                ' and matches the text.
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "0"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "0"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "0"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "0"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "0"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "0"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Clear key with a two-press rule. The first press empties only the focused box and sets
    ''' clrcounter to 1; a second press, with no digit press or focus change in between, empties all
    ''' nine boxes and sends focus back to TextBox1.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick

        ' clrcounter is 1 only when the previous keypad action was a single-box clear, because
        ' digit keys and each box's GotFocus put it back to 0.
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
            ' Focus returns to the first box for fresh entry. If TextBox1 then holds focus, the
            ' checks below also run for it, emptying it again and setting clrcounter back to 1, so
            ' one more press clears every box again.
            TextBox1.Focus()
        End If

        ' Clears only the focused box and sets clrcounter so that the next clear press wipes every
        ' box. When no box has focus, a first press clears nothing and clrcounter stays 0.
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
    ''' Moving into another box, whether by tapping it or with the next key, cancels a pending
    ''' clear-all, so a clear press there empties only that box.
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
    ''' The last box follows the same rule as the other eight, so a clear-all is only ever armed by
    ''' a clear press in the box that still has focus.
    ''' </summary>
    Private Sub TextBox9_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Characters outside '0' to '9' that are not control characters are swallowed by setting
        ' Handled, while backspace and other control keys pass through. Typed digits change the
        ' text but not the Integer fields that the save reads; they are picked up only when a
        ' keypad key next converts that box.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next key. It moves focus one box along the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and wraps from
    ''' TextBox9 back to TextBox1, so entry runs set number, weight, then reps through each set in
    ''' turn. When no box has focus, nothing moves.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' t records that a move has already happened during this press. Without it, a later check
        ' could see the newly focused box and move focus on again within the same press.
        Dim t As Integer = 0
        If TextBox1.Focused = True And t = 0 Then
            TextBox2.Focus()
            t = 1
        End If
        If TextBox2.Focused = True And t = 0 Then
            TextBox3.Focus()
            t = 1
        End If
        If TextBox3.Focused = True And t = 0 Then
            TextBox4b.Focus()
            t = 1
        End If
        If TextBox4b.Focused = True And t = 0 Then
            TextBox5.Focus()
            t = 1
        End If
        If TextBox5.Focused = True And t = 0 Then
            TextBox6.Focus()
            t = 1
        End If
        If TextBox6.Focused = True And t = 0 Then
            TextBox7b.Focus()
            t = 1
        End If
        If TextBox7b.Focused = True And t = 0 Then
            TextBox8.Focus()
            t = 1
        End If
        If TextBox8.Focused = True And t = 0 Then
            TextBox9.Focus()
            t = 1
        End If
        ' Wrap-around step. A press that starts on TextBox9 is the only one that still has t at 0
        ' here, and it sends focus back to TextBox1.
        If TextBox9.Focused = True And t = 0 Then
            TextBox1.Focus()
            t = 1
        End If

    End Sub

    ''' <summary>
    ''' Save key. It copies the nine Integer fields into three rows, one per set, and inserts them
    ''' into Workout_ppc. It then asks whether more sets follow and, depending on the answer, clears
    ''' the boxes, hides the form or leaves everything unchanged.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        Dim s As MsgBoxResult

        ' Runs on every save and returns at once when the file already exists. It sits outside the
        ' Try below, so an error while creating the database leaves this handler before
        ' savecounter is changed.
        Call CreateDatabase()
        'this code allows a save to occur only once per set of entries
        If savecounter = 0 Then
            ' savecounter stays 1 only until the end of this handler, because both the error path
            ' and the normal path set it back to 0.
            savecounter = 1
            ' Boxes that were never filled hold 0, so all three rows are always inserted. For
            ' example, entering only set one still writes set two and set three as 0, 0, 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today has no time of day, so every row saved on the same day carries the same
            ' date value.
            workout_date = Date.Today
            ' Every row this screen writes is stored under this fixed user name and exercise name.
            user_name = "xxx"
            thisexercise = "Barbell Upright Rows"
            ' Declared outside Try so that the Finally block can reach it.
            Dim cn As SqlCeConnection = Nothing
            Try
                cn = New SqlCeConnection("Data Source =" + "\My Documents\pww_dbase.sdf")
                ' Three commands, one per row, each with its own parameters; all three share the
                ' single connection opened below.
                Dim objCmd As SqlCeCommand = cn.CreateCommand()
                Dim objCmd2 As SqlCeCommand = cn.CreateCommand()
                Dim objCmd3 As SqlCeCommand = cn.CreateCommand()

                ' The ? markers take values by position, so the parameters must be added in the
                ' same order as the column list; their names are used only to look them up when
                ' setting Value.
                objCmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The NChar sizes match the nchar(30) and nchar(35) columns that CreateDatabase
                ' creates; the 20-character exercise name fits within 35.
                objCmd.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                objCmd.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                objCmd.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                objCmd.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                objCmd.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                objCmd.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                objCmd.Parameters("user_name").Value = user_name
                objCmd.Parameters("date").Value = workout_date
                objCmd.Parameters("exercise").Value = thisexercise
                objCmd.Parameters("set_number").Value = exSet1
                objCmd.Parameters("weight").Value = exWeight1
                objCmd.Parameters("reps").Value = exReps1

                ' The connection is opened only after the first command is built, stays open for
                ' all three inserts, and is closed in Finally.
                cn.Open()
                ' There is no transaction, so each insert commits on its own. If one throws, the
                ' Catch below ends the remaining inserts and keeps the rows already written, then
                ' reports the error instead of the saved message below.
                objCmd.ExecuteNonQuery()

                ' Second row, built the same way as the first but carrying set two's set number,
                ' weight and reps.
                objCmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                objCmd2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                objCmd2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                objCmd2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                objCmd2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                objCmd2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                objCmd2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                objCmd2.Parameters("user_name").Value = user_name
                objCmd2.Parameters("date").Value = workout_date
                objCmd2.Parameters("exercise").Value = thisexercise
                objCmd2.Parameters("set_number").Value = exSet2
                objCmd2.Parameters("weight").Value = exWeight2
                objCmd2.Parameters("reps").Value = exReps2

                objCmd2.ExecuteNonQuery()

                ' Third row, carrying set three's values; it is written only if the first two
                ' inserts did not throw.
                objCmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                objCmd3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                objCmd3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                objCmd3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                objCmd3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                objCmd3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                objCmd3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                objCmd3.Parameters("user_name").Value = user_name
                objCmd3.Parameters("date").Value = workout_date
                objCmd3.Parameters("exercise").Value = thisexercise
                objCmd3.Parameters("set_number").Value = exSet3
                objCmd3.Parameters("weight").Value = exWeight3
                objCmd3.Parameters("reps").Value = exReps3

                objCmd3.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' Only SqlCeException is caught here; other exception types pass to the caller
                ' after Finally runs. The message names the exercise and adds the engine's own
                ' text.
                MsgBox("Your " + thisexercise + " sets could not be saved. " + ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                ' Reset so that the user can press save again, which retries all three inserts
                ' from the first row.
                savecounter = 0
                ' Exit Sub still runs the Finally block first, so the connection is closed before
                ' the handler returns.
                Exit Sub
            Finally
                ' be sure to close the connection before exiting
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
            End Try
            ' Reached only when all three inserts succeeded. Yes clears the boxes for new sets, No
            ' hides the form, and Cancel leaves the entries in place.
            s = MsgBox("Your " + thisexercise + " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If s = MsgBoxResult.Yes Then
                ' Both the text and the Integer field are cleared so they stay in step; clearing
                ' only the text would leave the old values to be saved again on the next save.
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
            If s = MsgBoxResult.No Then
                ' Hide keeps the form instance and its entered values; it does not close the form
                ' or end the message loop started in Main.
                Me.Hide()

            End If
            ' Reset on the Yes, No and Cancel paths alike, so another save can run. After No or
            ' Cancel the same values remain, and a further save inserts them again.
            savecounter = 0
        End If
    End Sub

End Class
