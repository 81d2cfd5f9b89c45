' A data-entry sheet that records up to three sets of one fixed exercise, each set with a weight
' and a rep count, into a local SQL Server Compact database. Nine text boxes form three rows of
' set, weight and reps, filled by tapping picture boxes that act as a keypad: digits append to the
' focused box, one key moves focus to the next box, one clears, and one saves. Each box's numeric
' value is mirrored in a matching field, and the save reads those fields rather than the text. The
' clear key uses clrcounter to tell a first tap from a repeated one, and the save guards itself
' with savecounter. Saving first makes sure the database file and table exist, then inserts one
' row per set.
Imports System
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

Partial Public Class T_Bar_Rows_Sheet

    ''' <summary>
    ''' These nine fields mirror the numbers shown in the nine text boxes and are what the save
    ''' copies into the database. Only the keypad, clear and save handlers write them, so a digit
    ''' typed on a hardware keyboard changes a box's Text but not its field. A box that was never
    ''' filled saves as 0.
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
    ''' Set to 1 by a clear tap on a focused box, and reset to 0 by any digit tap or by any box
    ''' getting focus, so only two clear taps in a row, with nothing in between, reach the clear-all
    ''' branch.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while a save and its follow-up prompt are running and back to 0 when they end, so
    ''' the save body cannot start a second time over the same values.
    ''' </summary>
    Dim savecounter As Integer = 0

    ' Variables and Declarations to save information in a database:
    Dim user_name As String
    ''' <summary>
    ''' The date, user name and exercise name are shared by every row written in one save; only set,
    ''' weight and reps differ from row to row.
    ''' </summary>
    Dim workout_date As Date
    Dim thisexercise As String

    ''' <summary>
    ''' Row one of the sheet: copied from the first, second and third boxes when the save starts.
    ''' </summary>
    Dim exSet1 As Integer
    Dim exWeight1 As Integer
    Dim exReps1 As Integer

    ''' <summary>
    ''' Row two, copied from TextBox4b, TextBox5 and TextBox6.
    ''' </summary>
    Dim exSet2 As Integer
    Dim exWeight2 As Integer
    Dim exReps2 As Integer

    ''' <summary>
    ''' Row three, copied from TextBox7b, TextBox8 and TextBox9.
    ''' </summary>
    Dim exSet3 As Integer
    Dim exWeight3 As Integer
    Dim exReps3 As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Entry point that starts the message loop with a new instance of this sheet as the main form;
    ''' the loop ends when that form closes.
    ''' </summary>
    Overloads Shared Sub Main()
        System.Windows.Forms.Application.Run(New T_Bar_Rows_Sheet)
    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, this one never reuses an existing wizard: it closes any open
    ''' instance and shows a fresh one, so the wizard starts over on each click.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub
    ''' <summary>
    ''' The menu handlers from here on share one pattern: build the target form only the first time,
    ''' keep it in its shared variable and show that same instance on later clicks, so any state it
    ''' holds survives between visits.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then
            frmshaping = New shaping
        End If
        frmshaping.Show()

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then
            frmwts = New wts
        End If
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmGetting_Started Is Nothing Then
            frmGetting_Started = New Getting_Started
        End If
        frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmFaqs Is Nothing Then
            frmFaqs = New Faqs
        End If
        frmFaqs.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmSaving_and_Viewing_Workouts Is Nothing Then
            frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        frmSaving_and_Viewing_Workouts.Show()
    End Sub

    ''' <summary>
    ''' Puts the caret in the set box of row one so that the first keypad tap on a freshly opened
    ''' sheet has a box to write into; every keypad handler acts only on the focused box.
    ''' </summary>
    Private Sub T_Bar_Rows_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub


    ''' <summary>
    ''' Makes sure the database file and its workout table exist before the save inserts rows. It
    ''' tests only for the file: if the file is missing it creates the file and then the table, and
    ''' if the file already exists it does nothing and the table is taken as present. The same path
    ''' is written out again in the save handler's connection string, so all copies must change
    ''' together.
    ''' </summary>
    Private Sub CreateDatabase()

        Dim file As String = "\My Documents\pww_dbase.sdf"

        ' The existence test is what lets the save call this method on every click without failing
        ' on a second CREATE TABLE.
        If Not System.IO.File.Exists(file) Then
            Dim en As SqlServerCe.SqlCeEngine = _
            New SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            ' The engine builds the empty file; it is disposed before a connection is opened to
            ' add the table.
            en.CreateDatabase()
            en.Dispose()

            Dim conn As SqlServerCe.SqlCeConnection = _
            New SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                conn.Open()

                ' exercise_id counts up from 0 in steps of 1 on its own, so the inserts leave it
                ' out. The nchar widths of 30 and 35 match the parameter sizes in the save
                ' handler; widening a column means widening its parameter too. The comment column
                ' is never written by this sheet and stays empty in the rows it saves.
                Dim sqlStr As String = "CREATE TABLE Workout_ppc " & _
                "(exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
                "user_name nchar(30)," & _
                "date datetime," & _
                "exercise nchar(35)," & _
                "set_number int,weight int,reps int,comment nchar(255))"

                Dim cmd As SqlServerCe.SqlCeCommand = _
                New SqlServerCe.SqlCeCommand(sqlStr, conn)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()
            Finally
                ' Runs whether or not CREATE TABLE succeeded, so a failed table creation does not
                ' leave the connection open.
                conn.Close()
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Keypad key "1". Because only one control has input focus at a time, at most one of the nine
    ''' branches below runs per tap. A tap with no box focused changes nothing but still resets
    ''' clrcounter.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit tap breaks a clear-clear sequence, so a later clear tap clears only the
        ' focused box.
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "1"

            ' Values above 10000 are refused by restarting the box with the digit just typed. For
            ' example "1000" plus "1" gives 10001, which is over the cap, so the box becomes "1";
            ' "1000" plus "0" elsewhere gives exactly 10000 and is kept.
            If CDbl(TextBox1.Text) > 10000 Then

                TextBox1.Text = "1"
            End If
            ' The digits-only text is turned into an Integer by Visual Basic's implicit
            ' conversion. After the cap check the value is at most 10000, so it always fits;
            ' leading zeros drop out, so "05" is stored as 5.
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "1"

            If CDbl(TextBox2.Text) > 10000 Then

                TextBox2.Text = "1"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "1"

            If CDbl(TextBox3.Text) > 10000 Then

                TextBox3.Text = "1"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "1"

            If CDbl(TextBox4b.Text) > 10000 Then

                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "1"

            If CDbl(TextBox5.Text) > 10000 Then

                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "1"

            If CDbl(TextBox6.Text) > 10000 Then

                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "1"

            If CDbl(TextBox7b.Text) > 10000 Then

                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "1"

            If CDbl(TextBox8.Text) > 10000 Then

                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "1"

            If CDbl(TextBox9.Text) > 10000 Then

                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key "2", with the same append, cap and mirror steps as key "1". For example "5000"
    ''' plus "2" gives 50002, which is over 10000, so the box restarts at "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "2"

            If CDbl(TextBox1.Text) > 10000 Then

                TextBox1.Text = "2"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "2"

            If CDbl(TextBox2.Text) > 10000 Then

                TextBox2.Text = "2"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "2"

            If CDbl(TextBox3.Text) > 10000 Then

                TextBox3.Text = "2"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "2"

            If CDbl(TextBox4b.Text) > 10000 Then

                TextBox4b.Text = "2"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "2"

            If CDbl(TextBox5.Text) > 10000 Then

                TextBox5.Text = "2"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "2"

            If CDbl(TextBox6.Text) > 10000 Then

                TextBox6.Text = "2"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "2"

            If CDbl(TextBox7b.Text) > 10000 Then

                TextBox7b.Text = "2"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "2"

            If CDbl(TextBox8.Text) > 10000 Then

                TextBox8.Text = "2"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "2"

            If CDbl(TextBox9.Text) > 10000 Then

                TextBox9.Text = "2"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key "3": the same steps again, so a box holding "999" becomes "9993" and its field
    ''' becomes 9993.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "3"

            If CDbl(TextBox1.Text) > 10000 Then

                TextBox1.Text = "3"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "3"

            If CDbl(TextBox2.Text) > 10000 Then

                TextBox2.Text = "3"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "3"

            If CDbl(TextBox3.Text) > 10000 Then

                TextBox3.Text = "3"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "3"

            If CDbl(TextBox4b.Text) > 10000 Then

                TextBox4b.Text = "3"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "3"

            If CDbl(TextBox5.Text) > 10000 Then

                TextBox5.Text = "3"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "3"

            If CDbl(TextBox6.Text) > 10000 Then

                TextBox6.Text = "3"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "3"

            If CDbl(TextBox7b.Text) > 10000 Then

                TextBox7b.Text = "3"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "3"

            If CDbl(TextBox8.Text) > 10000 Then

                TextBox8.Text = "3"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "3"

            If CDbl(TextBox9.Text) > 10000 Then

                TextBox9.Text = "3"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key "4". Every digit key repeats the same nine-box block; a change to the cap or to
    ''' the mirroring has to be made in all ten digit handlers.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "4"

            If CDbl(TextBox1.Text) > 10000 Then

                TextBox1.Text = "4"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "4"

            If CDbl(TextBox2.Text) > 10000 Then

                TextBox2.Text = "4"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "4"

            If CDbl(TextBox3.Text) > 10000 Then

                TextBox3.Text = "4"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "4"

            If CDbl(TextBox4b.Text) > 10000 Then

                TextBox4b.Text = "4"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "4"

            If CDbl(TextBox5.Text) > 10000 Then

                TextBox5.Text = "4"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "4"

            If CDbl(TextBox6.Text) > 10000 Then

                TextBox6.Text = "4"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "4"

            If CDbl(TextBox7b.Text) > 10000 Then

                TextBox7b.Text = "4"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "4"

            If CDbl(TextBox8.Text) > 10000 Then

                TextBox8.Text = "4"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "4"

            If CDbl(TextBox9.Text) > 10000 Then

                TextBox9.Text = "4"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key "5": "100" becomes "1005", still within the cap, and the matching field becomes
    ''' 1005.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "5"

            If CDbl(TextBox1.Text) > 10000 Then

                TextBox1.Text = "5"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "5"

            If CDbl(TextBox2.Text) > 10000 Then

                TextBox2.Text = "5"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "5"

            If CDbl(TextBox3.Text) > 10000 Then

                TextBox3.Text = "5"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "5"

            If CDbl(TextBox4b.Text) > 10000 Then

                TextBox4b.Text = "5"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "5"

            If CDbl(TextBox5.Text) > 10000 Then

                TextBox5.Text = "5"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "5"

            If CDbl(TextBox6.Text) > 10000 Then

                TextBox6.Text = "5"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "5"

            If CDbl(TextBox7b.Text) > 10000 Then

                TextBox7b.Text = "5"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "5"

            If CDbl(TextBox8.Text) > 10000 Then

                TextBox8.Text = "5"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "5"

            If CDbl(TextBox9.Text) > 10000 Then

                TextBox9.Text = "5"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key "6", following the same append, cap and mirror pattern as the other digit keys.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "6"

            If CDbl(TextBox1.Text) > 10000 Then

                TextBox1.Text = "6"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "6"

            If CDbl(TextBox2.Text) > 10000 Then

                TextBox2.Text = "6"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "6"

            If CDbl(TextBox3.Text) > 10000 Then

                TextBox3.Text = "6"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "6"

            If CDbl(TextBox4b.Text) > 10000 Then

                TextBox4b.Text = "6"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "6"

            If CDbl(TextBox5.Text) > 10000 Then

                TextBox5.Text = "6"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "6"

            If CDbl(TextBox6.Text) > 10000 Then

                TextBox6.Text = "6"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "6"

            If CDbl(TextBox7b.Text) > 10000 Then

                TextBox7b.Text = "6"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "6"

            If CDbl(TextBox8.Text) > 10000 Then

                TextBox8.Text = "6"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "6"

            If CDbl(TextBox9.Text) > 10000 Then

                TextBox9.Text = "6"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key "7": "2000" plus "7" gives 20007, which is over the cap, so the box restarts at
    ''' "7".
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "7"

            If CDbl(TextBox1.Text) > 10000 Then

                TextBox1.Text = "7"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "7"

            If CDbl(TextBox2.Text) > 10000 Then

                TextBox2.Text = "7"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "7"

            If CDbl(TextBox3.Text) > 10000 Then

                TextBox3.Text = "7"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "7"

            If CDbl(TextBox4b.Text) > 10000 Then

                TextBox4b.Text = "7"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "7"

            If CDbl(TextBox5.Text) > 10000 Then

                TextBox5.Text = "7"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "7"

            If CDbl(TextBox6.Text) > 10000 Then

                TextBox6.Text = "7"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "7"

            If CDbl(TextBox7b.Text) > 10000 Then

                TextBox7b.Text = "7"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "7"

            If CDbl(TextBox8.Text) > 10000 Then

                TextBox8.Text = "7"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "7"

            If CDbl(TextBox9.Text) > 10000 Then

                TextBox9.Text = "7"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key "8", following the same pattern; a tap with no box focused only resets
    ''' clrcounter.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "8"

            If CDbl(TextBox1.Text) > 10000 Then

                TextBox1.Text = "8"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "8"

            If CDbl(TextBox2.Text) > 10000 Then

                TextBox2.Text = "8"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "8"

            If CDbl(TextBox3.Text) > 10000 Then

                TextBox3.Text = "8"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "8"

            If CDbl(TextBox4b.Text) > 10000 Then

                TextBox4b.Text = "8"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "8"

            If CDbl(TextBox5.Text) > 10000 Then

                TextBox5.Text = "8"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "8"

            If CDbl(TextBox6.Text) > 10000 Then

                TextBox6.Text = "8"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "8"

            If CDbl(TextBox7b.Text) > 10000 Then

                TextBox7b.Text = "8"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "8"

            If CDbl(TextBox8.Text) > 10000 Then

                TextBox8.Text = "8"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "8"

            If CDbl(TextBox9.Text) > 10000 Then

                TextBox9.Text = "8"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key "9": "1234" plus "9" gives 12349, which is over 10000, so the box becomes "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "9"

            If CDbl(TextBox1.Text) > 10000 Then

                TextBox1.Text = "9"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "9"

            If CDbl(TextBox2.Text) > 10000 Then

                TextBox2.Text = "9"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "9"

            If CDbl(TextBox3.Text) > 10000 Then

                TextBox3.Text = "9"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "9"

            If CDbl(TextBox4b.Text) > 10000 Then

                TextBox4b.Text = "9"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "9"

            If CDbl(TextBox5.Text) > 10000 Then

                TextBox5.Text = "9"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "9"

            If CDbl(TextBox6.Text) > 10000 Then

                TextBox6.Text = "9"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "9"

            If CDbl(TextBox7b.Text) > 10000 Then

                TextBox7b.Text = "9"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "9"

            If CDbl(TextBox8.Text) > 10000 Then

                TextBox8.Text = "9"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "9"

            If CDbl(TextBox9.Text) > 10000 Then

                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key "0". Unlike the other keys, its restart value is "0": "1000" plus "0" gives 10000
    ''' and is kept, while "10000" plus "0" gives 100000, which is over the cap, so the box drops
    ''' back to "0" and its field to 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "0"

            If CDbl(TextBox1.Text) > 10000 Then

                TextBox1.Text = "0"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "0"

            If CDbl(TextBox2.Text) > 10000 Then

                TextBox2.Text = "0"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "0"

            If CDbl(TextBox3.Text) > 10000 Then

                TextBox3.Text = "0"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "0"

            If CDbl(TextBox4b.Text) > 10000 Then

                TextBox4b.Text = "0"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "0"

            If CDbl(TextBox5.Text) > 10000 Then

                TextBox5.Text = "0"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "0"

            If CDbl(TextBox6.Text) > 10000 Then

                TextBox6.Text = "0"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "0"

            If CDbl(TextBox7b.Text) > 10000 Then

                TextBox7b.Text = "0"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "0"

            If CDbl(TextBox8.Text) > 10000 Then

                TextBox8.Text = "0"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "0"

            If CDbl(TextBox9.Text) > 10000 Then

                TextBox9.Text = "0"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Clear key. The first tap empties only the focused box and arms clrcounter; a second tap
    ''' straight after empties all nine boxes and their fields. The order matters: the clear-all
    ''' check runs before the per-box checks, so the tap that arms the counter cannot also clear
    ''' everything.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick


        ' After the clear-all, TextBox1 is focused, so the TextBox1 branch below also runs on this
        ' same tap and sets clrcounter back to 1. A further clear tap therefore clears all boxes
        ' again.
        If clrcounter = 1 Then
            ' with the second consecutive click, clear all textboxes and put the cursor in the first textbox:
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
        ' Each branch sets the field to 0 as well as emptying the Text, so the next save writes 0
        ' for this box instead of the number that was just cleared.
        If TextBox1.Focused Then
            TextBox1.Text = ""
            textbox1Value = 0
            ' Arming the counter only when a box is focused means a clear tap with nothing focused
            ' never leads to a clear-all.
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
    ''' Moving into any box resets the clear sequence, so a clear tap in one box followed by a clear
    ''' tap in another clears only the second box. The nine GotFocus handlers all do this same
    ''' reset.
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
        ' The comparison keeps only the characters "0" through "9"; control characters such as
        ' backspace still pass so that editing keys keep working.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next key: moves focus along the sheet in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9, then back to
    ''' 1, so the user fills set, weight and reps row by row.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' y lets only one move happen per tap. Without it, focusing TextBox2 would make the next
        ' test true, and the chain would run on through every later box. For example, one tap from
        ' TextBox1 would end in TextBox9 instead of TextBox2.
        Dim y As Integer = 0
        If TextBox1.Focused And y = 0 Then
            TextBox2.Focus()
            y = 1
        End If

        If TextBox2.Focused And y = 0 Then
            TextBox3.Focus()
            y = 1
        End If
        If TextBox3.Focused And y = 0 Then
            TextBox4b.Focus()
            y = 1
        End If

        If TextBox4b.Focused And y = 0 Then
            TextBox5.Focus()
            y = 1
        End If
        If TextBox5.Focused And y = 0 Then
            TextBox6.Focus()
            y = 1
        End If
        If TextBox6.Focused And y = 0 Then
            TextBox7b.Focus()
            y = 1
        End If
        If TextBox7b.Focused And y = 0 Then
            TextBox8.Focus()
            y = 1
        End If
        If TextBox8.Focused And y = 0 Then
            TextBox9.Focus()
            y = 1
        End If
        ' Wraps around to the first box; because this test comes last and y is still 0 only when
        ' no earlier move fired, the wrap happens only when TextBox9 held focus at the start of
        ' the tap.
        If TextBox9.Focused And y = 0 Then
            TextBox1.Focus()
            y = 1
        End If


    End Sub


    ''' <summary>
    ''' Save key. It ensures the database exists, copies the nine fields into three rows, inserts
    ''' one row for each set, then asks whether more sets follow. If no box was ever filled, it
    ''' still inserts three rows whose set, weight and reps are all 0.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        ' Call Figure Routine to Cause an Insert into the ssql_dbase
        CreateDatabase()
        Dim myq As MsgBoxResult


        ' The guard is checked and set before any work, and every path through the body puts it
        ' back to 0, either at the end or in the error handler.
        If savecounter = 0 Then  '  <- this causes the click to run only once This has to occur
            ' before the exervise is changed!!!

            savecounter = 1  '   <-  causes the click to run only once

            ' The row values are copied before the prompt, and a Yes answer clears the fields
            ' after it, so the rows written match the boxes as they were when the save started.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value

            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' Date.Today carries no time of day, so every set saved on one day gets the same date
            ' value.
            workout_date = Date.Today
            user_name = "xxx"
            ' change thisexercise to reflect your excercise: (This is the ONLY part that must be changed)
            thisexercise = "T-Bar Rows"


            ' Starts as Nothing so the variable can be read in the Finally block even though it is
            ' assigned inside the Try.
            Dim myc As SqlServerCe.SqlCeConnection = Nothing

            Try
                myc = New SqlServerCe.SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                ' All three commands come from the same connection, so a single Open serves the
                ' three inserts.
                Dim insertCmd As SqlServerCe.SqlCeCommand = myc.CreateCommand
                Dim insertCmd2 As SqlServerCe.SqlCeCommand = myc.CreateCommand
                Dim insertCmd3 As SqlServerCe.SqlCeCommand = myc.CreateCommand

                ' The "?" markers are positional: the n-th parameter added fills the n-th marker.
                ' The parameter names are used only for looking them up in the collection below.
                ' exercise_id is left out because the table fills it in itself.
                insertCmd.CommandText = _
                "Insert Into workout_ppc(user_name,date,exercise," & _
                "set_number,weight,reps)" & _
                " Values (?,?,?,?,?,?)"

                ' The parameters must be added in the same order as the column list (user_name,
                ' date, exercise, set_number, weight, reps). Reordering these Add calls would put
                ' values into the wrong columns, even though they are set by name below.
                insertCmd.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("user_name", SqlDbType.NChar, 30))

                insertCmd.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("date", SqlDbType.DateTime))

                insertCmd.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("exercise", SqlDbType.NChar, 35))

                insertCmd.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("set_number", SqlDbType.Int))

                insertCmd.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("weight", SqlDbType.Int))

                insertCmd.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("reps", SqlDbType.Int))

                ' Name lookup picks each parameter out of the collection, so the order of these
                ' assignments does not matter, only the order of the Add calls above.
                insertCmd.Parameters.Item("user_name").Value = user_name
                insertCmd.Parameters.Item("date").Value = workout_date
                insertCmd.Parameters.Item("exercise").Value = thisexercise

                insertCmd.Parameters.Item("set_number").Value = exSet1
                insertCmd.Parameters.Item("weight").Value = exWeight1
                insertCmd.Parameters.Item("reps").Value = exReps1

                ' The connection is opened only after the first command is fully built and just
                ' before it runs; the later commands reuse the connection while it is still open.
                myc.Open()
                insertCmd.ExecuteNonQuery()

                ' Row two uses an identical statement and parameter list; only its set, weight and
                ' reps values differ.
                insertCmd2.CommandText = _
                "Insert Into workout_ppc(user_name,date,exercise," & _
                "set_number,weight,reps)" & _
                " Values (?,?,?,?,?,?)"

                insertCmd2.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("user_name", SqlDbType.NChar, 30))

                insertCmd2.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("date", SqlDbType.DateTime))

                insertCmd2.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("exercise", SqlDbType.NChar, 35))

                insertCmd2.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("set_number", SqlDbType.Int))

                insertCmd2.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("weight", SqlDbType.Int))

                insertCmd2.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("reps", SqlDbType.Int))

                insertCmd2.Parameters.Item("user_name").Value = user_name
                insertCmd2.Parameters.Item("date").Value = workout_date
                insertCmd2.Parameters.Item("exercise").Value = thisexercise

                insertCmd2.Parameters.Item("set_number").Value = exSet2
                insertCmd2.Parameters.Item("weight").Value = exWeight2
                insertCmd2.Parameters.Item("reps").Value = exReps2

                ' The inserts run one after another with no transaction, so a row already inserted
                ' stays in the table if a later insert fails.
                insertCmd2.ExecuteNonQuery()

                ' Row three is built the same way from the values of TextBox7b, TextBox8 and
                ' TextBox9.
                insertCmd3.CommandText = _
                "Insert Into workout_ppc(user_name,date,exercise," & _
                "set_number,weight,reps)" & _
                " Values (?,?,?,?,?,?)"

                insertCmd3.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("user_name", SqlDbType.NChar, 30))

                insertCmd3.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("date", SqlDbType.DateTime))

                insertCmd3.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("exercise", SqlDbType.NChar, 35))

                insertCmd3.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("set_number", SqlDbType.Int))

                insertCmd3.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("weight", SqlDbType.Int))

                insertCmd3.Parameters.Add(New SqlServerCe.SqlCeParameter _
                ("reps", SqlDbType.Int))

                insertCmd3.Parameters.Item("user_name").Value = user_name
                insertCmd3.Parameters.Item("date").Value = workout_date
                insertCmd3.Parameters.Item("exercise").Value = thisexercise

                insertCmd3.Parameters.Item("set_number").Value = exSet3
                insertCmd3.Parameters.Item("weight").Value = exWeight3
                insertCmd3.Parameters.Item("reps").Value = exReps3

                insertCmd3.ExecuteNonQuery()

            Catch myx As SqlServerCe.SqlCeException
                ' A database error is reported to the user. The guard is reset so the user can tap
                ' save again, and Exit Sub skips the "more sets" prompt. Other exception types are
                ' not caught here and leave the guard at 1.
                MsgBox(myx.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally

                ' Closes the connection on success and after a caught error alike. The Finally
                ' block still runs after the Exit Sub in the Catch block.
                If myc.State = ConnectionState.Open Then
                    myc.Close()
                End If
            End Try


            ' The prompt is shown after the Try block has finished without a database error.
            myq = (MsgBox("Your " + thisexercise + " sets have been saved. " & _
            "Will you be adding more sets for this exercise?", _
            MsgBoxStyle.YesNoCancel, "Workout Wizard"))

            ' Yes empties all nine boxes and their fields and returns to the first box, so the
            ' next sets start from zero. Cancel skips both branches and leaves the values in
            ' place, so saving again would insert the same three rows a second time.
            If myq = vbYes Then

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
            ' No hides the sheet rather than closing it, so the form object and its current values
            ' stay in memory.
            If myq = vbNo Then
                Me.Hide()
            End If

            ' Reset on every answer, so the save key works again whether the sheet stayed open,
            ' was cleared or was hidden.
            savecounter = 0

        End If ' end of no-repeat (only one save) when the picture is clicked


    End Sub


End Class
