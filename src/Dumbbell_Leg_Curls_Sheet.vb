Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

Partial Public Class Dumbbell_Leg_Curls_Sheet
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' These are Integer copies of the nine boxes, set by the keypad and clear keys and read by
    ''' save. Each row is one set: TextBox1 to TextBox3 hold set one (set, weight, reps), TextBox4b
    ''' to TextBox6 hold set two, and TextBox7b to TextBox9 hold set three. An empty box counts as
    ''' 0.
    ''' </summary>
    Dim textbox1Value, textbox2Value, textbox3Value, textbox4bValue, textbox5Value, textbox6Value, textbox7bValue, textbox8Value, textbox9Value As Integer
    ''' <summary>
    ''' This is 1 after a clear press emptied the focused box with no digit press or focus change
    ''' since; the next clear press then empties all nine boxes. Any other value means a clear press
    ''' empties only the focused box.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' This is 1 only while a save is running; the save body runs only when it is 0.
    ''' </summary>
    Private savecounter As Integer = 0
    Dim user_name As String
    Dim workout_date As DateTime
    Dim thisexercise As String
    Dim exSet1, exWeight1, exReps1, exSet2, exWeight2, exReps2, exSet3, exWeight3, exReps3 As Integer

    ''' <summary>
    ''' Home always closes any WorkoutWizard held in formTracker and shows a new one, so it opens
    ''' with fresh state.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' This shows the instance held in formTracker, creating it only when none is stored. The menu
    ''' handlers below follow the same pattern.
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
    ''' Entry starts at set one's set-number box.
    ''' </summary>
    Private Sub Dumbbell_Leg_Curls_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' The file's existence is the only check. The table is created only together with a new file,
    ''' so an existing file is taken to already hold Workout_ppc.
    ''' </summary>
    Private Sub CreateDatabase() 'Creates database if it doesn't already exist
        If Not File.Exists("\My Documents\pww_dbase.sdf") Then  'checks if pww_dbase.sdf exists
            Dim sTableQuery As String 'creates a string variable = to text
            ' This path must match the one in the save connection string.
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf") 'creates database
            engine.CreateDatabase() 'creates database
            Dim conn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf") 'define connection
            conn.Open() 'opens connection

            ' IDENTITY(0,1) numbers rows from 0 upward by 1. The nchar sizes here must match the
            ' parameter sizes used when saving.
            sTableQuery = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))" 'creates workout table in the new database
            Dim cmdCreateTable As New SqlCeCommand(sTableQuery, conn)
            cmdCreateTable.CommandType = CommandType.Text
            cmdCreateTable.ExecuteNonQuery()

            conn.Close()
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 1. Only the box that has focus gets the digit, and if none of the nine has
    ''' focus the press does nothing. Every digit press sets clrcounter to 0, so the next clear
    ''' press empties one box only.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick 'takes number entered into nmbrbuttonpad and adds it to focused textbox
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "1" 'count up in textbox1
            ' The Text is converted to a number for this test. A value above 10000 restarts the
            ' box at just the pressed digit. For example, "1000" then 1 gives "10001", which
            ' becomes "1", while "1000" then 0 gives "10000", which stays. So a box never holds
            ' more than 10000, and the conversion to Integer below always fits.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' Save reads these cached Integers, not the Text, so any code that changes a box's
            ' Text must also set its value. Leading zeros drop here: "05" gives 5.
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "1" 'countu up in textbox2
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "1" 'countu up in textbox3
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "1" 'countu up in textbox4b
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "1" 'countu up in textbox5
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "1" 'countu up in textbox6
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "1" 'countu up in textbox7b
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "1" 'countu up in textbox8
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "1" 'countu up in textbox9
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 2, with the same focus and 10000 rules as digit 1.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick 'takes number entered into nmbrbuttonpad and adds it to focused textbox
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "2" 'count up in textbox1
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "2" 'countu up in textbox2
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "2" 'countu up in textbox3
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "2" 'countu up in textbox4b
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "2" 'countu up in textbox5
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "2" 'countu up in textbox6
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "2" 'countu up in textbox7b
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "2" 'countu up in textbox8
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "2" 'countu up in textbox9
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 3, with the same focus and 10000 rules as digit 1.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick 'takes number entered into nmbrbuttonpad and adds it to focused textbox
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "3" 'count up in textbox1
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "3" 'countu up in textbox2
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "3" 'countu up in textbox3
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "3" 'countu up in textbox4b
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "3" 'countu up in textbox5
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "3" 'countu up in textbox6
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "3" 'countu up in textbox7b
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "3" 'countu up in textbox8
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "3" 'countu up in textbox9
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 4, with the same focus and 10000 rules as digit 1.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick 'takes number entered into nmbrbuttonpad and adds it to focused textbox
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "4" 'count up in textbox1
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "4" 'countu up in textbox2
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "4" 'countu up in textbox3
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "4" 'countu up in textbox4b
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "4" 'countu up in textbox5
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "4" 'countu up in textbox6
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "4" 'countu up in textbox7b
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "4" 'countu up in textbox8
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "4" 'countu up in textbox9
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 5, with the same focus and 10000 rules as digit 1.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick 'takes number entered into nmbrbuttonpad and adds it to focused textbox
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "5" 'count up in textbox1
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "5" 'countu up in textbox2
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "5" 'countu up in textbox3
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "5" 'countu up in textbox4b
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "5" 'countu up in textbox5
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "5" 'countu up in textbox6
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "5" 'countu up in textbox7b
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "5" 'countu up in textbox8
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "5" 'countu up in textbox9
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 6, with the same focus and 10000 rules as digit 1.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick 'takes number entered into nmbrbuttonpad and adds it to focused textbox
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "6" 'count up in textbox1
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "6" 'countu up in textbox2
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "6" 'countu up in textbox3
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "6" 'countu up in textbox4b
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "6" 'countu up in textbox5
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "6" 'countu up in textbox6
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "6" 'countu up in textbox7b
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "6" 'countu up in textbox8
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "6" 'countu up in textbox9
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 7, with the same focus and 10000 rules as digit 1.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick 'takes number entered into nmbrbuttonpad and adds it to focused textbox
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "7" 'count up in textbox1
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "7" 'countu up in textbox2
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "7" 'countu up in textbox3
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "7" 'countu up in textbox4b
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "7" 'countu up in textbox5
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "7" 'countu up in textbox6
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "7" 'countu up in textbox7b
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "7" 'countu up in textbox8
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "7" 'countu up in textbox9
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 8, with the same focus and 10000 rules as digit 1.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick 'takes number entered into nmbrbuttonpad and adds it to focused textbox
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "8" 'count up in textbox1
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "8" 'countu up in textbox2
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "8" 'countu up in textbox3
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "8" 'countu up in textbox4b
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "8" 'countu up in textbox5
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "8" 'countu up in textbox6
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "8" 'countu up in textbox7b
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "8" 'countu up in textbox8
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "8" 'countu up in textbox9
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 9, with the same focus and 10000 rules as digit 1.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick 'takes number entered into nmbrbuttonpad and adds it to focused textbox

        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "9" 'count up in textbox1
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "9" 'countu up in textbox2
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "9" 'countu up in textbox3
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "9" 'countu up in textbox4b
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "9" 'countu up in textbox5
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "9" 'countu up in textbox6
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "9" 'countu up in textbox7b
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "9" 'countu up in textbox8
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "9" 'countu up in textbox9
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 0. A box that goes over 10000 restarts at "0", so its value becomes 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick 'takes number entered into nmbrbuttonpad and adds it to focused textbox

        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "0" 'count up in textbox1
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "0" 'countu up in textbox2
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "0" 'countu up in textbox3
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "0" 'countu up in textbox4b
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "0" 'countu up in textbox5
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "0" 'countu up in textbox6
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "0" 'countu up in textbox7b
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "0" 'countu up in textbox8
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "0" 'countu up in textbox9
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' This is the clear key. The first press empties the focused box and sets clrcounter to 1. A
    ''' second press in a row, with no digit and no focus change in between, empties all nine boxes
    ''' and puts focus back on TextBox1.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick 'when clear button is clicked clears field
        ' The all-clear check runs before the single-box clear that sets clrcounter to 1, so one
        ' press alone can never empty every box.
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
            ' Focus goes back to the first box so entry restarts at set one.
            TextBox1.Focus()
        End If
        'clear textboxes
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
    ''' Moving to another box, by tap or by the next key, resets the clear sequence, so a pending
    ''' all-clear does not carry over to the new box.
    ''' </summary>
    Private Sub TextBox1_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus 'resets clear counter when textbox gets focus
        clrcounter = 0
    End Sub
    Private Sub TextBox2_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus 'resets clear counter when textbox gets focus
        clrcounter = 0
    End Sub
    Private Sub TextBox3_focued(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus 'resets clear counter when textbox gets focus
        clrcounter = 0
    End Sub
    Private Sub TextBox4b_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4b.GotFocus 'resets clear counter when textbox gets focus
        clrcounter = 0
    End Sub
    Private Sub TextBox5_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.GotFocus 'resets clear counter when textbox gets focus
        clrcounter = 0
    End Sub
    Private Sub TextBox6_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.GotFocus 'resets clear counter when textbox gets focus
        clrcounter = 0
    End Sub
    Private Sub TextBox7b_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7b.GotFocus 'resets clear counter when textbox gets focus
        clrcounter = 0
    End Sub
    Private Sub TextBox8_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.GotFocus 'resets clear counter when textbox gets focus
        clrcounter = 0
    End Sub
    Private Sub TextBox9_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus 'resets clear counter when textbox gets focus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' This moves focus to the next box. It depends on a PictureBox click not taking focus away
    ''' from the text box that has it.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick 'allows user to move from text box to text box
        Dim datafilledflag As Integer = 0
        ' Each move sets datafilledflag so the later checks in this click are skipped. Without it,
        ' focusing TextBox2 would make the next check true, and focus would run through every box
        ' in one click. The order goes row by row (set, weight, reps), and TextBox9 wraps back to
        ' TextBox1.
        If TextBox1.Focused And datafilledflag = 0 Then ' if textbox1 is focused and focus has not moved yet
            TextBox2.Focus() 'gives textbox2 focus

            datafilledflag = 1
        End If

        If TextBox2.Focused And datafilledflag = 0 Then ' if textbox2 is focused and focus has not moved yet
            TextBox3.Focus() 'gives textbox3 focus

            datafilledflag = 1
        End If

        If TextBox3.Focused And datafilledflag = 0 Then ' if textbox3 is focused and focus has not moved yet
            TextBox4b.Focus() 'gives textbox4b focus

            datafilledflag = 1
        End If

        If TextBox4b.Focused And datafilledflag = 0 Then ' if textbox4b is focused and focus has not moved yet
            TextBox5.Focus() 'gives textbox5 focus

            datafilledflag = 1
        End If

        If TextBox5.Focused And datafilledflag = 0 Then ' if textbox5 is focused and focus has not moved yet
            TextBox6.Focus() 'gives textbox6 focus

            datafilledflag = 1
        End If

        If TextBox6.Focused And datafilledflag = 0 Then ' if textbox6 is focused and focus has not moved yet
            TextBox7b.Focus() 'gives textbox7b focus

            datafilledflag = 1
        End If

        If TextBox7b.Focused And datafilledflag = 0 Then ' if textbox7b is focused and focus has not moved yet
            TextBox8.Focus() 'gives textbox8 focus

            datafilledflag = 1
        End If

        If TextBox8.Focused And datafilledflag = 0 Then ' if textbox8 is focused and focus has not moved yet
            TextBox9.Focus() 'gives textbox9 focus

            datafilledflag = 1
        End If

        If TextBox9.Focused And datafilledflag = 0 Then ' if textbox9 is focused and focus has not moved yet
            TextBox1.Focus() 'gives textbox1 focus

            datafilledflag = 1
        End If
    End Sub
#Region "savesheetdata"
    ''' <summary>
    ''' This creates the database if needed, then writes one row per set, each with today's date,
    ''' the same user name and the same exercise name.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click 'saves to pww_dbase.sdf database table Workout_ppc
        CreateDatabase()
        If savecounter = 0 Then
            savecounter = 1
            ' Values come from the cached integers, so an empty box saves as 0, and all three rows
            ' are written even when a set was left blank.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' Today has no time part, so every set saved on one day carries the same date at
            ' midnight.
            workout_date = Today
            Dim dateThing As Date = workout_date
            user_name = "xxx"
            thisexercise = "Dumbbell Leg Curls"
            Dim cnSQL As SqlCeConnection = Nothing
            ' The three inserts share one connection and no transaction. A SqlCeException stops
            ' the remaining inserts, rows already written stay, and an error message is shown in
            ' place of the prompt below.
            Try
                cnSQL = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                Dim cmd As SqlCeCommand = cnSQL.CreateCommand()
                Dim cmd1 As SqlCeCommand = cnSQL.CreateCommand()
                Dim cmd2 As SqlCeCommand = cnSQL.CreateCommand()

                ' The ? markers are filled in the order the parameters are added, so the Add order
                ' must follow the column list.
                cmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                ' Sizes 30 and 35 match the nchar columns created in CreateDatabase.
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
                ' The connection is opened after cmd is set up and before the first insert. cmd1
                ' and cmd2 run on this same open connection.
                cnSQL.Open()
                cmd.ExecuteNonQuery()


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

                cmd1.ExecuteNonQuery()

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

            Catch ex As SqlCeException
                MsgBox("Not all of your " & thisexercise & " sets could be saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' The connection is closed only if Open succeeded.
                If cnSQL.State = ConnectionState.Open Then
                    cnSQL.Close()
                End If
            End Try

            ' Yes clears the sheet for more sets, No hides the form with its entries kept, and
            ' Cancel leaves everything as it is.
            Dim response As MsgBoxResult = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard") 'use to show saved data and allow them to continuw workout

            If response = MsgBoxResult.Yes Then            'if user chooses yes workout sheet is cleared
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
                ' Focus goes back to the first box so the next sets start at set one.
                TextBox1.Focus()
            End If

            If response = MsgBoxResult.No Then             'if user chooses no form is hidden
                ' Hide keeps this instance and its entries alive; the form is not closed.
                Me.Hide()
            End If
            ' This is reset whatever the answer, so pressing save again after Cancel writes the
            ' same three rows a second time.
            savecounter = 0
        End If
    End Sub
#End Region
End Class
