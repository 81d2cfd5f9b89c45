' Runs a data-entry sheet for one exercise. Nine boxes, three per set, are filled from an
' on-screen keypad of picture boxes, then written as three rows to a local SQL Server Compact
' database file. Each digit handler appends its digit to whichever box has focus, caps the text
' and copies the converted number into a matching integer field. The clear handler empties one
' box, or all nine on a second press in a row, using clrcounter to remember the previous press,
' and the next-box handler moves focus through the boxes in a fixed cycle. The save handler makes
' sure the database file and table exist, copies the integer fields into row variables and inserts
' one row per set, guarded by savecounter, while menu handlers open other forms held in
' formTracker.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

''' <summary>
''' State lives in two places: the visible text boxes and the Integer fields that shadow them. The
''' save step reads only the Integer fields, so any code that changes a box's text must also update
''' its field if that value is to reach the database.
''' </summary>
Public Class Seated_Dumbbell_Curls_Sheet
    ' Set 1 Variables
    Dim textbox1Value As Integer
    Dim textbox2Value As Integer
    Dim textbox3Value As Integer

    ' Set 2 Variables
    Dim textbox4bValue As Integer
    ''' <summary>
    ''' Set 2's weight and reps, written into the second row on save.
    ''' </summary>
    Dim textbox5Value As Integer
    Dim textbox6Value As Integer

    ' Set 3 Variables
    Dim textbox7bValue As Integer
    ''' <summary>
    ''' Set 3's weight and reps, written into the third row on save.
    ''' </summary>
    Dim textbox8Value As Integer
    Dim textbox9Value As Integer

    ''' <summary>
    ''' The clear handler sets this to 1 after it empties a single focused box, and a second clear
    ''' while it is still 1 empties all nine boxes. Any digit press and any box gaining focus put it
    ''' back to 0, so the full wipe needs two clear presses with nothing in between.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' 1 while a save is running and 0 otherwise. The save handler does nothing while it is 1, and
    ''' it goes back to 0 when a save ends or hits a SqlCeException.
    ''' </summary>
    Dim savecounter As Integer = 0

    ' Database Variables
    Dim user_name As String
    ''' <summary>
    ''' Filled from DateTime.Today at save, so its time part is midnight and every row saved on the
    ''' same day carries exactly the same date value.
    ''' </summary>
    Dim workout_date As DateTime
    Dim thisexercise As String
    ''' <summary>
    ''' Copies of the nine Integer fields taken at the start of a save. Each triple of set, weight
    ''' and reps becomes one inserted row, and the values stay here after the save ends.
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
    ''' Entry point that starts the message loop with this sheet as the main form. Application.Run
    ''' returns when that form closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Seated_Dumbbell_Curls_Sheet())
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' A fresh WorkoutWizard is built on every click. An existing one is closed first, and the
        ' new instance replaces it in formTracker, so the wizard always opens from its initial
        ' state.
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Open-once pattern shared by the menu handlers down to MenuItem14_Click: the form is created
    ''' only when formTracker holds none, and later clicks re-show the same instance with whatever
    ''' state it had. These handlers carry no Handles clause, so they run only where they are
    ''' attached to an event with AddHandler.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub

    ''' <summary>
    ''' Reuses the instance stored in formTracker.frmanatomy, so anything shown on that form
    ''' persists between openings.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()

    End Sub

    ''' <summary>
    ''' The wts form is created on first use and then only shown again.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()

    End Sub

    ''' <summary>
    ''' Same create-once rule for the training logs form held in formTracker.frmtraininglogs.
    ''' </summary>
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

    ''' <summary>
    ''' The field is named frmMuscleGain while the type is musclegain. Both names are used as
    ''' written here.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()

    End Sub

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

    ''' <summary>
    ''' Last of the create-once menu handlers. Its form instance lives in
    ''' formTracker.frmSaving_and_Viewing_Workouts.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()

    End Sub
    ''' <summary>
    ''' Focus starts in the first box. The keypad handlers act only on the focused box, so without
    ''' this a tap on a digit before touching any box would change nothing.
    ''' </summary>
    Private Sub Seated_Dumbbell_Curls_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Creates the database file and the Workout_ppc table only when the file does not exist. When
    ''' the file is already there nothing is checked or changed, and the save handler uses it as it
    ''' finds it.
    ''' </summary>
    Private Sub CreateDatabase()
        ' The save handler builds its connection string with this same path. The two must change
        ' together.
        Dim path As String = "\My Documents\pww_dbase.sdf"
        If Not File.Exists(path) Then
            ' SqlCeEngine only creates the empty database file. The table needs a separate
            ' connection and command, opened after the engine is disposed.
            Dim engine As New SqlCeEngine("data source=" & path)
            engine.CreateDatabase()
            engine.Dispose()
            Dim dbConnection As New SqlCeConnection("Data Source=" & path)
            Try
                dbConnection.Open()
                ' exercise_id starts at 0 and rises by 1 per row. The nchar columns are fixed
                ' width, so shorter values are stored padded with spaces, and the comment column
                ' is never set by the insert below, so it stays NULL.
                Dim CommandString As String = ("CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))")
                Dim databasecommand As New SqlCeCommand(CommandString, dbConnection)
                databasecommand.CommandType = CommandType.Text
                databasecommand.ExecuteNonQuery()
            Finally
                ' The connection is closed even if table creation throws. The exception still
                ' propagates to the caller, which is the save handler.
                dbConnection.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 1. Only one box can have focus, so at most one branch runs, and with no box
    ''' focused the click only resets clrcounter. Each branch appends the digit, compares the text
    ''' as a number with 10000 and, if it is larger, restarts the box with just the digit, so a box
    ''' never exceeds 10000. Example: "1000" becomes "10001", which is over 10000, so the box shows
    ''' "1". Each Click and each DoubleClick event appends one digit.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit press cancels a pending clear-all, so a later clear press empties only the
        ' focused box again.
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The text is converted to a number for this comparison. Since only digits reach the
            ' box, the appended result is always a digit string, even when the box started empty.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' Implicit conversion from text to Integer. Leading zeros stay in the box but not in
            ' the field: "0" followed by 1 shows "01" and stores 1.
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "1"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "1"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = TextBox3.Text
        End If
        ' TextBox4b is the first box of set 2, so its value becomes set 2's set_number.
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "1"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "1"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "1"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "1"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 2, same steps as digit 1. Example: "999" plus "2" is 9992 and is kept, while
    ''' "2000" plus "2" is 20002, which is over 10000, so the box restarts at "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "2"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "2"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "2"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "2"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "2"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "2"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "2"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 3. Example: "3333" plus "3" gives 33333, which is above the cap, so the box
    ''' becomes "3" and its field 3.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "3"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "3"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "3"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "3"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "3"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "3"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "3"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 4. Example: "100" plus "4" gives 1004, which is under the cap, so the text
    ''' stays "1004" and the field becomes 1004.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "4"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "4"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "4"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "4"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "4"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "4"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "4"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 5. Example: "1000" plus "5" gives 10005, one over the cap, so the box drops
    ''' back to "5".
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "5"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "5"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "5"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "5"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "5"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "5"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "5"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 6. Example: a box holding "0" becomes "06", which passes the cap, and the field
    ''' stores 6 while the text keeps the leading zero.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "6"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "6"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "6"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "6"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "6"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "6"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "6"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 7. Example: "7" becomes "77" and the field 77. A fifth digit on any four-digit
    ''' value above 1000 resets the box to "7".
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "7"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "7"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "7"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "7"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "7"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "7"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "7"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 8. Example: "888" becomes "8888" and is kept. One more 8 gives 88888, so the
    ''' box restarts at "8".
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "8"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "8"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "8"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "8"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "8"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "8"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "8"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 9. Example: "9999" plus "9" is 99999, over the cap, so the box shows "9" and
    ''' the field holds 9.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "9"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "9"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "9"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "9"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "9"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "9"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "9"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 0, which marks the cap's edge. "1000" plus "0" is exactly 10000 and is kept,
    ''' because the test is strictly greater. "10000" plus "0" is 100000, so the box restarts at "0"
    ''' with field 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "0"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "0"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "0"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "0"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "0"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "0"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "0"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Clear key. The first press empties the focused box and its field and sets clrcounter to 1. A
    ''' second press with no digit or focus change in between empties all nine boxes and fields and
    ''' puts focus on the first box. Example: with focus in TextBox5, one press empties TextBox5; a
    ''' second press empties everything.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' The clear-all block runs before the per-box checks. After it moves focus to TextBox1,
        ' the TextBox1 check below also runs if that box reports focus, setting clrcounter back to
        ' 1, so a further press wipes all boxes again.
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
        ' When no box is focused, none of these branches runs and clrcounter keeps its value.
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
    ''' Moving focus into any of the nine boxes cancels a pending clear-all. A clear press after
    ''' switching boxes therefore empties only the newly focused box.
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
        ' Characters compare by code, so among printable keys only '0' to '9' pass, and setting
        ' Handled keeps any other character out of the box. Keys typed this way change only the
        ' box text, not its Integer field, which keeps the value from the last keypad or clear
        ' action.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next key. Moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and wraps
    ''' from 9 back to 1. With no box focused it does nothing.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' i records that focus has already moved during this press. Without it, focusing TextBox2
        ' would let the next check see TextBox2 focused and move again, carrying focus along the
        ' whole chain in one press.
        Dim i As Integer = 0
        ' And evaluates both sides, but once i is 1 the condition is False whichever box has
        ' focus.
        If TextBox1.Focused And i = 0 Then
            TextBox2.Focus()
            i = 1
        End If
        If TextBox2.Focused And i = 0 Then
            TextBox3.Focus()
            i = 1
        End If
        If TextBox3.Focused And i = 0 Then
            TextBox4b.Focus()
            i = 1
        End If
        If TextBox4b.Focused And i = 0 Then
            TextBox5.Focus()
            i = 1
        End If
        If TextBox5.Focused And i = 0 Then
            TextBox6.Focus()
            i = 1
        End If
        If TextBox6.Focused And i = 0 Then
            TextBox7b.Focus()
            i = 1
        End If
        If TextBox7b.Focused And i = 0 Then
            TextBox8.Focus()
            i = 1
        End If
        If TextBox8.Focused And i = 0 Then
            TextBox9.Focus()
            i = 1
        End If
        If TextBox9.Focused And i = 0 Then
            TextBox1.Focus()
            i = 1
        End If
    End Sub

    ''' <summary>
    ''' Save key, wired to Click only. It makes sure the database exists, copies the nine fields
    ''' into the row variables, inserts three rows and then asks whether more sets follow.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles PictureBox13.Click
        ' CreateDatabase is called on every press, before the savecounter guard and outside the
        ' Try below. An exception from it leaves this handler before savecounter is changed.
        CreateDatabase()
        ' While a save is in progress savecounter is 1, and further presses skip the whole body.
        If savecounter = 0 Then
            savecounter = 1
            ' The first box of each set becomes set_number, the second weight and the third reps.
            ' Example: boxes 1, 2 and 3 holding 1, 20 and 12 give a row with set_number 1, weight
            ' 20 and reps 12. Empty boxes save as 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value

            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value

            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            workout_date = DateTime.Today
            ' Fixed literal stored as the user name in every row. It fits the nchar(30) column and
            ' is stored padded.
            user_name = "xxx"
            ' 21 characters, within the nchar(35) exercise column, so it is stored padded rather
            ' than cut.
            thisexercise = "Seated Dumbbell Curls"


            ' One command per set. All three share one connection and run in order, each as its
            ' own statement.
            Dim cmd As SqlCeCommand
            Dim cmd2 As SqlCeCommand
            Dim cmd3 As SqlCeCommand

            Dim conn As SqlCeConnection = Nothing
            Try
                ' The connection points at the same file path that CreateDatabase checks and
                ' creates.
                conn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                cmd = conn.CreateCommand()
                cmd2 = conn.CreateCommand()
                cmd3 = conn.CreateCommand()
                ' The ? placeholders are bound by position, in the order the parameters are added
                ' below, so that order must follow the column list. The parameter names only serve
                ' the Item lookups that set the values.
                cmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                ' Sizes and types mirror the table's column definitions in CreateDatabase.
                cmd.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmd.Parameters.Item("user_name").Value = user_name
                cmd.Parameters.Item("date").Value = workout_date
                cmd.Parameters.Item("exercise").Value = thisexercise
                cmd.Parameters.Item("set_number").Value = exSet1
                cmd.Parameters.Item("weight").Value = exWeight1
                cmd.Parameters.Item("reps").Value = exReps1

                ' The connection opens only after the first command is fully built. The Finally
                ' block closes it on every path once it is open.
                conn.Open()
                ' Each insert commits on its own. If one throws SqlCeException, the later ones are
                ' skipped, rows already written stay, and the user is told the save failed.
                cmd.ExecuteNonQuery()

                ' Second row: same statement and parameter layout, filled from set 2's variables.
                cmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                cmd2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                cmd2.Parameters.Item("user_name").Value = user_name
                cmd2.Parameters.Item("date").Value = workout_date
                cmd2.Parameters.Item("exercise").Value = thisexercise
                cmd2.Parameters.Item("set_number").Value = exSet2
                cmd2.Parameters.Item("weight").Value = exWeight2
                cmd2.Parameters.Item("reps").Value = exReps2

                cmd2.ExecuteNonQuery()

                ' Third row, filled from set 3's variables with the same layout.
                cmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                cmd3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                cmd3.Parameters.Item("user_name").Value = user_name
                cmd3.Parameters.Item("date").Value = workout_date
                cmd3.Parameters.Item("exercise").Value = thisexercise
                cmd3.Parameters.Item("set_number").Value = exSet3
                cmd3.Parameters.Item("weight").Value = exWeight3
                cmd3.Parameters.Item("reps").Value = exReps3

                cmd3.ExecuteNonQuery()

            Catch sqlexception As SqlCeException
                MsgBox("Your " + thisexercise + " sets could not all be saved. " + sqlexception.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                ' Reset so save can be pressed again. The boxes and fields keep their values for
                ' that retry.
                savecounter = 0
                ' Exit Sub still runs the Finally block before leaving, so the connection is
                ' closed.
                Exit Sub
            Finally
                ' Closes only an opened connection. If Open failed, the state is not Open and
                ' nothing is closed.
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
            End Try

            Dim Msg As MsgBoxResult

            ' Yes clears the sheet for another round and No hides the form. Cancel leaves every
            ' box and field as it is.
            Msg = MsgBox("Your " + thisexercise + " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If Msg = MsgBoxResult.Yes Then
                ' Text and fields are reset together, keeping the two in step for the next save.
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
            If Msg = MsgBoxResult.No Then
                ' Hide keeps the form object and its values. Only the window goes away.
                Me.Hide()
            End If
            ' Reached on every path that got past the inserts, which re-enables the save key.
            savecounter = 0
        End If
    End Sub

End Class
