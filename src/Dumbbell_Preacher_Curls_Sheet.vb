' Runs a data-entry form that records three sets of one exercise, each as a set number, a weight
' and a rep count, and writes them as three rows to a local SQL Server Compact database file.
' Picture boxes act as an on-screen keypad: the digit handlers append to whichever of the nine
' text boxes has focus and copy its value into a matching Integer field, PictureBox11 moves focus
' to the next box, PictureBox12 clears one box or all of them, and PictureBox13 saves. Saving
' first makes sure the database file and its table exist, then reads the Integer fields rather
' than the box texts. The clrcounter field ties the clear button to the digit and GotFocus
' handlers, and savecounter gates the save handler. The menu handlers show other forms through
' references kept in formTracker.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Data.sqlServerCe

''' <summary>
''' Form for three sets of one exercise; all state lives in the private fields below and the nine
''' text boxes, and is reset by the clear button or by choosing Yes after a save.
''' </summary>
Public Class Dumbbell_Preacher_Curls_Sheet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Entry point that runs this form as the application's main form, so closing it ends the
    ''' message loop started by Application.Run.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Dumbbell_Preacher_Curls_Sheet)
    End Sub

    ''' <summary>
    ''' Integer copies of the nine boxes, kept in step by the keypad, clear and save handlers.
    ''' Saving reads these fields, not the Text properties, so any new way of changing a box must
    ''' also update its field. Boxes 1 to 3 hold set 1 (set number, weight, reps), 4b to 6 hold set
    ''' 2, and 7b to 9 hold set 3.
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
    ''' Set to 1 only after a clear press empties the focused box; any digit press or box focus
    ''' reset it to 0, so the next clear press empties all nine boxes only if nothing else happened
    ''' in between.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' 1 while a save is running, 0 otherwise; a save press does nothing while it is 1, and it
    ''' returns to 0 on the error path and after the closing prompt.
    ''' </summary>
    Private savecounter As Integer = 0
    ''' <summary>
    ''' Values bound to every insert; set at the start of each save, so their earlier contents never
    ''' reach the database.
    ''' </summary>
    Private user_name As String
    Private workout_date As Date
    Private thisexercise As String
    ''' <summary>
    ''' Snapshot of the nine Integer fields taken when a save starts; the digit suffix is the set,
    ''' so exSet2, exWeight2 and exReps2 come from TextBox4b, TextBox5 and TextBox6.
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
    ''' Unlike the menu handlers below, this one closes any wizard already held in formTracker and
    ''' shows a new instance, so each choice opens a fresh wizard rather than one with earlier
    ''' state.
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
    ''' Creates the form only when formTracker holds no instance yet, so later choices show the same
    ''' instance with its state kept; the handlers below follow this pattern for their own forms.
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
    ''' Requests focus on the first box so that keypad digits have a target from the start; with no
    ''' box focused, the digit handlers change nothing.
    ''' </summary>
    Private Sub Dumbbell_Preacher_Curls_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Makes sure the database file and the Workout_ppc table exist before a save. It is called on
    ''' every save press and does nothing when the file is already there.
    ''' </summary>
    Private Sub CreateDatabase()

        Dim createTableSql As String
        ' Only the file's presence is checked, so if the file is created but CREATE TABLE then
        ' fails, later calls skip table creation.
        If Not (System.IO.File.Exists("\My Documents\pww_dbase.sdf")) Then
            Dim eng As New SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            eng.CreateDatabase()
            eng.Dispose()
            Dim conn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")

            Try
                conn.Open()
                ' IDENTITY(0,1) numbers rows from 0 upward in steps of 1. The comment column is
                ' never written by the save handler, so it stays NULL in rows from this form.
                createTableSql = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
                "user_name nchar(30)," & _
                "date datetime," & _
                "exercise nchar(35)," & _
                "set_number int," & _
                "weight int," & _
                "reps int," & _
                "comment nchar(255))"

                Dim cmd As SqlCeCommand = New SqlCeCommand(createTableSql, conn)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()

            Finally
                conn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keypad key for digit 1, also bound to DoubleClick. It appends the digit to the focused box,
    ''' limits the number to at most 10000 and mirrors the result into that box's Integer field. Any
    ''' press cancels a pending clear-all by resetting clrcounter.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        clrcounter = 0
        ' The nine boxes are tested one after another with no early exit; normally only one has
        ' focus, so only that box changes, and with none focused the press only resets clrcounter.
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The Text is compared as a number here. Example: "1234" plus "1" gives "12345", which
            ' is above 10000, so the box restarts with just "1"; "1000" plus "0" would give
            ' "10000", which is kept.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The Text converts to Integer here; after the limit check it holds at most 10000, so
            ' the conversion cannot overflow.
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
    ''' Same steps as the handler for digit 1, with "2" appended and "2" left alone in the box when
    ''' the limit is passed.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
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
    ''' Digit 3 key; it differs from the digit 1 handler only in the character appended and the
    ''' restart value.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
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
    ''' Digit 4 key, handled the same way as digit 1.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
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
    ''' Digit 5 key. Example: "2000" plus "5" gives "20005", above 10000, so the box becomes "5" and
    ''' the field 5.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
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
    ''' Digit 6 key, handled the same way as digit 1.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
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
    ''' Digit 7 key, handled the same way as digit 1.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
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
    ''' Digit 8 key, handled the same way as digit 1.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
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
    ''' Digit 9 key, handled the same way as digit 1.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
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
    ''' Zero key. A leading zero stays in the text: "0" then a 7 gives "07", while the field holds
    ''' 7. "1000" plus "0" gives "10000", which is kept, but "10000" plus "0" gives "100000", so the
    ''' box restarts as "0".
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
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
    ''' Clear key with two steps: a press empties only the focused box and sets clrcounter to 1; a
    ''' second press with no digit or focus change in between empties all nine boxes and their
    ''' fields, then focuses TextBox1.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' Clear-all branch. It runs before the single-box checks, so one press never takes both
        ' the clear-all and the first-step path from the same starting state.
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
            ' The single-box checks below still run after this call. If TextBox1 reports focus at
            ' once, it is emptied again and clrcounter goes back to 1, so a further clear press
            ' empties everything again.
            TextBox1.Focus()

        End If
        ' First-step clear: the box's Integer field is zeroed with its text, so a save after this
        ' stores 0 for that value.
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
    ''' Focusing any box, by tapping it or through the next-field key, resets clrcounter, so a
    ''' pending clear-all is dropped when the user moves between boxes.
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
        ' Keys typed on the hardware keyboard bypass the keypad handlers, so they get neither the
        ' 10000 limit nor an update of the matching Integer field.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next-field key: moves focus one box forward in the order TextBox1, 2, 3, 4b, 5, 6, 7b, 8, 9,
    ''' then back to TextBox1. It does nothing when no box has focus.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Set to 1 after the first move. Without it, focusing TextBox2 would make the next check
        ' see TextBox2 focused and move again, so one press would run through every later box.
        Dim focusset As Integer = 0

        If (TextBox1.Focused And focusset = 0) Then
            TextBox2.Focus()
            focusset = 1
        End If
        If (TextBox2.Focused And focusset = 0) Then
            TextBox3.Focus()
            focusset = 1
        End If
        If (TextBox3.Focused And focusset = 0) Then
            TextBox4b.Focus()
            focusset = 1
        End If
        If (TextBox4b.Focused And focusset = 0) Then
            TextBox5.Focus()
            focusset = 1
        End If
        If (TextBox5.Focused And focusset = 0) Then
            TextBox6.Focus()
            focusset = 1
        End If
        If (TextBox6.Focused And focusset = 0) Then
            TextBox7b.Focus()
            focusset = 1
        End If
        If (TextBox7b.Focused And focusset = 0) Then
            TextBox8.Focus()
            focusset = 1
        End If
        If (TextBox8.Focused And focusset = 0) Then
            TextBox9.Focus()
            focusset = 1
        End If
        ' Wraps from the last box to the first; this runs only if no earlier check moved focus
        ' during this press.
        If (TextBox9.Focused And focusset = 0) Then
            TextBox1.Focus()
            focusset = 1
        End If

    End Sub

    ''' <summary>
    ''' Save key. It creates the database if needed, snapshots the nine Integer fields, inserts one
    ''' row per set over a single connection, then asks whether more sets follow and clears the
    ''' form, hides it or leaves it as is.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        Dim Selection As MsgBoxResult
        ' This runs before the savecounter check and outside the Try below, so a failure here
        ' leaves savecounter at its current value and the error is not caught by this handler.
        Call CreateDatabase()
        ' Gate taken before any database work; it is released on the error path and at the end of
        ' the method.
        If savecounter = 0 Then
            savecounter = 1

            ' A blank or cleared box contributes 0, because its Integer field is zeroed whenever
            ' the box is emptied by the clear key or after a save.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' Date.Today carries a midnight time, so all rows saved on one day share the same date
            ' value.
            workout_date = Date.Today
            user_name = "xxx"
            thisexercise = "Dumbbell Preacher Curls"
            Dim oConnection As SqlCeConnection = Nothing

            Try


                ' The connection is only built here; it is opened later, after the first command's
                ' parameters are in place, and then used for all three inserts.
                oConnection = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                Dim oCommand1 As SqlCeCommand = oConnection.CreateCommand
                Dim oCommand2 As SqlCeCommand = oConnection.CreateCommand
                Dim oCommand3 As SqlCeCommand = oConnection.CreateCommand


                ' With ? placeholders, each value is bound by its position in the Parameters
                ' collection, so the Add calls must keep the order of the column list; the names
                ' serve only for the Item lookups below.
                oCommand1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' NChar sizes match the table's nchar(30) and nchar(35) columns; fixed-length
                ' values are padded with spaces when stored.
                oCommand1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                oCommand1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                oCommand1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                oCommand1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                oCommand1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                oCommand1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                oCommand1.Parameters.Item("user_name").Value = user_name
                oCommand1.Parameters.Item("date").Value = workout_date
                oCommand1.Parameters.Item("exercise").Value = thisexercise
                oCommand1.Parameters.Item("set_number").Value = exSet1
                oCommand1.Parameters.Item("weight").Value = exWeight1
                oCommand1.Parameters.Item("reps").Value = exReps1

                ' Opened once here; commands 2 and 3 run on the same open connection, and the
                ' Finally block closes it.
                oConnection.Open()
                oCommand1.ExecuteNonQuery()

                ' Second set's row: the same statement and parameter layout as the first, with the
                ' set 2 values.
                oCommand2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                oCommand2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                oCommand2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                oCommand2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                oCommand2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                oCommand2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                oCommand2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                oCommand2.Parameters.Item("user_name").Value = user_name
                oCommand2.Parameters.Item("date").Value = workout_date
                oCommand2.Parameters.Item("exercise").Value = thisexercise
                oCommand2.Parameters.Item("set_number").Value = exSet2
                oCommand2.Parameters.Item("weight").Value = exWeight2
                oCommand2.Parameters.Item("reps").Value = exReps2

                oCommand2.ExecuteNonQuery()


                ' Third set's row, built the same way with the set 3 values.
                oCommand3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                oCommand3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                oCommand3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                oCommand3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                oCommand3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                oCommand3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                oCommand3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                oCommand3.Parameters.Item("user_name").Value = user_name
                oCommand3.Parameters.Item("date").Value = workout_date
                oCommand3.Parameters.Item("exercise").Value = thisexercise
                oCommand3.Parameters.Item("set_number").Value = exSet3
                oCommand3.Parameters.Item("weight").Value = exWeight3
                oCommand3.Parameters.Item("reps").Value = exReps3

                oCommand3.ExecuteNonQuery()

            Catch exc As SqlCeException
                ' Only SqlCeException is caught; other exceptions leave the method with the
                ' Finally block still run. The inserts share no transaction, so rows written
                ' before a failing insert stay in the table.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & exc.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                ' Reopens the gate so the user can press save again. Return still passes through
                ' the Finally block, so the connection is closed first.
                savecounter = 0
                Return

            Finally
                ' Runs on success, on the caught error and on any other exception, so the
                ' connection is never left open after this handler.
                If (oConnection.State = System.Data.ConnectionState.Open) Then
                    oConnection.Close()
                End If
            End Try

            ' This message appears only when all inserts succeeded, because the Catch above
            ' reports the error and returns. Style 3 shows Yes, No and Cancel, and Cancel keeps the
            ' entered values and leaves the form open.
            Selection = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", 3, "Workout Wizard")
            ' Yes empties every box and Integer field and refocuses TextBox1, ready for the next
            ' three sets on the same form.
            If Selection = vbYes Then   ' User chose Yes.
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

            If Selection = vbNo Then    ' User chose No.
                ' Hide keeps this instance alive, so the boxes and Integer fields still hold the
                ' saved values if the form is shown again.
                Me.Hide()
            End If
            ' Reached after Yes, No or Cancel alike, so the save key works again whichever answer
            ' was chosen.
            savecounter = 0
        End If
    End Sub


End Class
