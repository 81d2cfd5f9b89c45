' Entry sheet for one exercise. Nine text boxes hold the set number, weight and reps for three
' sets, and they are filled by tapping picture-box keypad digits. Each digit handler appends to
' whichever box has focus and copies the parsed number into a matching integer field. Those
' fields, not the box text, are what the save handler reads when it writes three rows into a SQL
' Server Compact database file. A clear key uses a flag so that a repeated press widens from the
' focused box to all nine, and digit presses and focus changes reset that flag. Menu handlers open
' other forms through shared form references.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports Microsoft.Win32

''' <summary>
''' All entry state lives in fields of this instance, so a hidden sheet keeps its numbers and flags
''' until it is shown again.
''' </summary>
Public Class Dumbbell_Presses_Sheet
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' User name, date and exercise label are set only inside the save handler, just before the
    ''' inserts that use them.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As Date
    Dim thisexercise As String
    ''' <summary>
    ''' The three rows to save, copied from the textbox integer fields at save time: set/weight/reps
    ''' for row 1, then row 2, then row 3.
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
    ''' Closes any open wizard and makes a new one, so the wizard always starts from a fresh
    ''' instance, unlike the menu handlers below, which reuse theirs.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If (frmWorkoutWizard Is Nothing) Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            ' Closing the old instance before the reference is replaced leaves only one wizard
            ' form on screen.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub
    ''' <summary>
    ''' Creates the form on first use and afterwards shows the same instance, so whatever it holds
    ''' survives between visits; the handlers below repeat this lazy pattern for their own forms.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmshaping Is Nothing) Then
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmanatomy Is Nothing) Then
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmwts Is Nothing) Then
            frmwts = New wts
        End If
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmtraininglogs Is Nothing) Then
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmexDemos Is Nothing) Then
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmMuscleGain Is Nothing) Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmGetting_Started Is Nothing) Then
            frmGetting_Started = New Getting_Started
        End If
        frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmFaqs Is Nothing) Then
            frmFaqs = New Faqs
        End If
        frmFaqs.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmSaving_and_Viewing_Workouts Is Nothing) Then
            frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        frmSaving_and_Viewing_Workouts.Show()
    End Sub

    Private Sub Dumbbell_Presses_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Gives the first set-number box focus so the first keypad tap has a target; every keypad
        ' handler does nothing when no box is focused.
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Makes the database file and its Workout_ppc table only when the file is absent. When the
    ''' file already exists nothing is created, so the table is taken to be there. Called at the
    ''' start of every save.
    ''' </summary>
    Private Sub CreateDatabase()

        If System.IO.File.Exists("\My Documents\pww_dbase.sdf") = False Then
            ' Create the SqlCeEngine and Database
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            ' The engine is disposed before a connection opens the new file.
            engine.CreateDatabase()
            engine.Dispose()

            ' Create the SqlCeConnection for the database, open
            ' the database and execute a table-creation command
            ' for the Workout_ppc table, then close the database
            Dim db As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                db.Open()

                ' exercise_id is an identity starting at 0 and stepping by 1, so the inserts leave
                ' it out; the nchar widths 30 and 35 match the sizes given to the insert
                ' parameters in the save handler.
                Dim createTable1 As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"

                Dim cmd1 As New SqlCeCommand(createTable1, db)
                cmd1.CommandType = System.Data.CommandType.Text
                cmd1.ExecuteNonQuery()
            Finally
                ' Finally closes the connection even if CREATE TABLE throws, but by then the file
                ' exists, so a later call skips creating both the file and the table.
                db.Close()
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Either 0 or 1. A value of 1 means the last action was a clear press on a focused box, so the
    ''' next clear press empties all nine boxes; digit presses and focus changes set it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while a save runs and back to 0 when it finishes or fails with a database error; a
    ''' save handler call that finds it at 1 does nothing.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' Integer copies of the nine boxes, written only by the keypad, clear and save handlers.
    ''' Digits typed on a keyboard change the Text alone, so they reach these fields only if a
    ''' keypad digit is pressed afterwards in that box.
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
    ''' Keypad digit 1. Handling DoubleClick as well means a quick second tap, reported as a double
    ''' click, still adds a digit.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit press cancels a pending clear-all, so the next clear press empties only the
        ' focused box.
        clrcounter = 0
        If (TextBox1.Focused) Then
            ' Relies on the text box keeping focus while the picture box is tapped; each If tests
            ' a different box, and only one control on a form can hold focus at a time.
            TextBox1.Text = TextBox1.Text & "1"
            ' With Option Strict Off the text is converted to a number for this comparison.
            ' Example: '1000' becomes '10001', which exceeds 10000, so the box restarts at '1';
            ' '999' becomes '9999' and is kept.
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "1"
            End If
            ' Implicit string-to-Integer conversion; the text cannot be empty here because a digit
            ' was just appended.
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text & "1"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "1"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text & "1"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "1"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text & "1"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text & "1"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text & "1"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text & "1"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 2, same steps as digit 1. Example: '5000' plus '2' is '50002', over the limit,
    ''' so the box shows '2'; '500' gives '5002' and stays.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text & "2"
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "2"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text & "2"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "2"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text & "2"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "2"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text & "2"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "2"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text & "2"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "2"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text & "2"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "2"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text & "2"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "2"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 3, same steps. Example: '1000' plus '3' gives '10003', which exceeds 10000, so
    ''' the box and its field both become 3.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text & "3"
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "3"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text & "3"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "3"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text & "3"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "3"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text & "3"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "3"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text & "3"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "3"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text & "3"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "3"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text & "3"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "3"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 4, same steps. Example: an empty box becomes '4' with value 4; '25' becomes
    ''' '254' with value 254.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text & "4"
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "4"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text & "4"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "4"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text & "4"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "4"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text & "4"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "4"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text & "4"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "4"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text & "4"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "4"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text & "4"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "4"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 5. Example: '9999' plus '5' is '99995', above 10000, so the box resets to '5'
    ''' instead of keeping a fifth digit.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text & "5"
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "5"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text & "5"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "5"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text & "5"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "5"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text & "5"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "5"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text & "5"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "5"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text & "5"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "5"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text & "5"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "5"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 6, same steps. After a reset the box shows just '6' and its integer field holds
    ''' 6, so text and field stay in step.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text & "6"
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "6"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text & "6"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "6"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text & "6"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "6"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text & "6"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "6"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text & "6"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "6"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text & "6"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "6"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text & "6"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "6"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub


    ''' <summary>
    ''' Keypad digit 7. Example for a weight box: '13' plus '7' gives '137', stored as 137 in the
    ''' matching field.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text & "7"
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "7"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text & "7"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "7"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text & "7"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "7"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text & "7"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "7"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text & "7"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "7"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text & "7"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "7"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text & "7"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "7"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 8. Like the other digit keys, it writes only the text and field of the focused
    ''' box and leaves the other eight untouched.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text & "8"
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "8"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text & "8"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "8"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text & "8"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "8"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text & "8"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "8"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text & "8"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "8"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text & "8"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "8"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text & "8"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "8"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 9. Example: '1000' plus '9' is '10009', over the limit, so the box restarts at
    ''' '9'.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text & "9"
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "9"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text & "9"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "9"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text & "9"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "9"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text & "9"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "9"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text & "9"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "9"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text & "9"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "9"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text & "9"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 0. '1000' plus '0' is exactly 10000, which is not greater than the limit, so it
    ''' is kept; that is the largest value the keypad can leave in a box.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            ' On an empty box this gives '0'; a following '5' shows '05' on screen, while the
            ' field holds 5.
            TextBox1.Text = TextBox1.Text & "0"
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "0"
            End If
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text & "0"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "0"
            End If
            textbox2Value = TextBox2.Text
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text & "0"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "0"
            End If
            textbox3Value = TextBox3.Text
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text & "0"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "0"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text & "0"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "0"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text & "0"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "0"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text & "0"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "0"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' A second clear press in a row, with no digit press or focus change in between, empties
        ' all nine boxes and their values.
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
            ' If this Focus call moves focus to TextBox1, the TextBox1 check below runs in the
            ' same call, empties it again and sets clrcounter back to 1, so a further press clears
            ' all boxes once more.
            TextBox1.Focus()
        End If
        ' A first press empties only the focused box. Its value is zeroed together with the text
        ' so that a save made right after sees the cleared state.
        If (TextBox1.Focused) Then
            TextBox1.Text = ""
            textbox1Value = 0
            ' Arms the clear-all for the next press on this key.
            clrcounter = 1
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = ""
            textbox2Value = 0
            clrcounter = 1
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = ""
            textbox3Value = 0
            clrcounter = 1
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = ""
            textbox4bValue = 0
            clrcounter = 1
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = ""
            textbox5Value = 0
            clrcounter = 1
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = ""
            textbox6Value = 0
            clrcounter = 1
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = ""
            textbox7bValue = 0
            clrcounter = 1
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = ""
            textbox8Value = 0
            clrcounter = 1
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = ""
            textbox9Value = 0
            clrcounter = 1
        End If
    End Sub
    '  ----------sub for resetting the clear counter when textbox receives focus------------------
    Private Sub TextBox1_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus

        ' Moving to another box drops a pending clear-all, so a clear press there empties only
        ' that box.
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
        ' Char.IsControl lets backspace and similar keys through, so a box can be emptied from the
        ' keyboard; its integer field keeps its last keypad value.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Next key. It moves focus in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and wraps from 9 back to
    ''' 1; nothing moves when no box has focus.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick

        ' doit stops the chain after one move. Without it, focusing TextBox2 would make the next
        ' check true, and focus would run on to the end. Example: from TextBox3, focus goes to
        ' TextBox4b, and doit turns the remaining checks off.
        Dim doit As Integer = 0

        If (TextBox1.Focused And doit = 0) Then
            ' The new box's GotFocus handler resets clrcounter, so the next key also cancels a
            ' pending clear-all.
            TextBox2.Focus()
            doit = 1

        End If
        If (TextBox2.Focused And doit = 0) Then
            TextBox3.Focus()
            doit = 1

        End If
        If (TextBox3.Focused And doit = 0) Then
            TextBox4b.Focus()
            doit = 1

        End If
        If (TextBox4b.Focused And doit = 0) Then
            TextBox5.Focus()
            doit = 1

        End If
        If (TextBox5.Focused And doit = 0) Then
            TextBox6.Focus()
            doit = 1

        End If
        If (TextBox6.Focused And doit = 0) Then
            TextBox7b.Focus()
            doit = 1

        End If
        If (TextBox7b.Focused And doit = 0) Then
            TextBox8.Focus()
            doit = 1

        End If
        If (TextBox8.Focused And doit = 0) Then
            TextBox9.Focus()
            doit = 1

        End If
        If (TextBox9.Focused And doit = 0) Then
            TextBox1.Focus()
            doit = 1

        End If
    End Sub
    '--------------------sub for saving to database-----------------------
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Runs before the guard so the file and table exist for the inserts; on saves after the
        ' first it only checks that the file exists.
        CreateDatabase()
        If (savecounter = 0) Then
            savecounter = 1

            ' Boxes map to rows by position: 1/2/3 are the set, weight and reps of the first row,
            ' 4b/5/6 the second, and 7b/8/9 the third. A box never filled by the keypad holds 0,
            ' so its row is still inserted with zeros.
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
            ' date value.
            workout_date = Date.Today
            ' A fixed user name and this sheet's exercise label are written into all three rows.
            user_name = "xxx"
            thisexercise = "Dumbbell Presses"
            Dim conn As SqlCeConnection = Nothing
            ' Only SqlCeException is caught. It is reported and the save message below is skipped.
            ' Other exception types leave this handler
            ' with savecounter still 1.
            Try
                ' Same file path as CreateDatabase, so the inserts reach the database that method
                ' made.
                conn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                Dim cmd1 As SqlCeCommand = conn.CreateCommand
                Dim cmd2 As SqlCeCommand = conn.CreateCommand
                Dim cmd3 As SqlCeCommand = conn.CreateCommand
                ' The ? markers are positional, so values bind in the order the parameters are
                ' added, which matches the column list; the names serve only the lookups below.
                ' exercise_id and comment are not listed, so the identity supplies the id and
                ' comment is left null.
                cmd1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' Sizes 30 and 35 match the nchar widths in the table definition.
                cmd1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                cmd1.Parameters("user_name").Value = user_name
                cmd1.Parameters("date").Value = workout_date
                cmd1.Parameters("exercise").Value = thisexercise
                cmd1.Parameters("set_number").Value = exSet1
                cmd1.Parameters("weight").Value = exWeight1
                cmd1.Parameters("reps").Value = exReps1


                ' The connection opens only after cmd1 is fully prepared; cmd2 and cmd3 then run
                ' on this same open connection.
                conn.Open()
                ' Each insert is stored on its own, so if cmd2 or cmd3 fails, the rows already
                ' inserted stay in the table, and a retry inserts them again.
                cmd1.ExecuteNonQuery()


                ' Built the same way as cmd1, carrying the second row's values.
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

                ' Third row, built like the first two.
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
            Catch ex As System.Data.SqlServerCe.SqlCeException
                ' The message includes the engine's error text and names the exercise; no success
                ' prompt follows on this path.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                ' Clearing the guard lets the user tap save again; the integer fields keep their
                ' values, so a retry sends the same numbers.
                savecounter = 0
                ' Exit Sub still runs the Finally block, so the connection is closed before the
                ' handler returns.
                Exit Sub
            Finally
                ' Closes only a connection that reached the open state.
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
            End Try


            Dim response As MsgBoxResult
            ' YesNoCancel: Yes empties the boxes for further sets, No hides the sheet, and Cancel
            ' leaves the entered values on screen.
            response = MsgBox("Your " & thisexercise & " sets have been saved. " + _
            "Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If response = MsgBoxResult.Yes Then
                ' Both text and integer fields are zeroed; if only the text were cleared, the next
                ' save would repeat these numbers.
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
            If response = MsgBoxResult.No Then
                ' Hide keeps this instance and its field values, and the boxes are not cleared on
                ' this path, so showing the form again brings back the saved numbers.
                Me.Hide()
            End If
            ' The guard is released after the dialog has been answered, whichever button was
            ' chosen.
            savecounter = 0
        End If
    End Sub
End Class
