' Provides a keypad-driven entry form for up to three sets of one exercise, each recorded as set
' number, weight and reps, and saves them as rows in a SQL Server Compact database. Picture boxes
' act as keys. Digit keys append to whichever of the nine text boxes has focus and mirror the
' number into a matching integer field. A clear key empties one box or, on a second press, all of
' them, and a next key moves focus round the boxes in a fixed cycle. The save key makes sure the
' database file and table exist, copies the nine integer fields into per-set fields, inserts three
' rows over one connection and then asks whether more sets follow. clrcounter and savecounter are
' the state these handlers share, and menu handlers open other forms through references held in
' formTracker.
Option Explicit On 

Imports System
Imports System.IO 
Imports System.Data.SqlServerCe
Imports System.Data


Partial Public Class Rear_Leg_Scissors_Sheet

    ''' <summary>
    ''' The text boxes and picture boxes that every handler below works with are built by
    ''' InitializeComponent, so nothing may touch them before this call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'globals
    Dim textbox1Value, textbox2Value, textbox3Value, textbox4bValue As Integer
    ''' <summary>
    ''' Integer copies of the nine text boxes, which the save handler reads instead of the box text.
    ''' Boxes 1, 4b and 7b hold set numbers, boxes 2, 5 and 8 hold weights, and boxes 3, 6 and 9
    ''' hold reps, as the save handler maps them. A box that is left empty saves as 0, because the
    ''' fields start at 0 and clearing resets them to 0.
    ''' </summary>
    Dim textbox5Value, textbox6Value, textbox7bValue As Integer
    Dim textbox8Value, textbox9Value As Integer
    ''' <summary>
    ''' Two-press clear state. A value of 1 means the last clear-key press emptied the focused box,
    ''' so the next press empties every box. Any digit key, or any of the nine boxes gaining focus,
    ''' sets it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Save guard. The save handler sets it to 1 while writing and back to 0 on failure or when
    ''' done, and it does nothing if it finds the value at 1.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' These values are written into each of the three rows of a save: one user name, one date and
    ''' one exercise name shared by all three rows.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As Date
    Dim thisexercise As String
    ''' <summary>
    ''' Snapshot of the nine text-box fields taken at the start of a save. The row for set N uses
    ''' exSetN, exWeightN and exRepsN.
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
    ''' Entry point that runs the message loop with a new instance of this form as the main form.
    ''' </summary>
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Rear_Leg_Scissors_Sheet())
    End Sub
    ''' <summary>
    ''' Unlike the other menu handlers, this one always ends with a fresh WorkoutWizard instance. A
    ''' tracked instance is closed and replaced, so no state left on the old one is carried over.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            'close form and re-open so its available again in memory
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub
    ''' <summary>
    ''' Opens the shaping form through the shared reference in formTracker. The form is created only
    ''' when that reference is Nothing, so later calls show the same instance again instead of
    ''' making a new one.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub
    ''' <summary>
    ''' Same create-once-then-show pattern as the shaping handler, applied to the anatomy form; the
    ''' remaining menu handlers follow it too, each with its own formTracker reference.
    ''' </summary>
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
    ''' <summary>
    ''' The instance is stored in formTracker.frmMuscleGain, so any other code reading that
    ''' reference sees the same form this handler shows.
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
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

    ''' <summary>
    ''' Focus starts on TextBox1, so the first keypad digits go to the first set's set-number box.
    ''' </summary>
    Private Sub Rear_Leg_Scissors_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Makes sure the database file and its Workout_ppc table exist before the save handler
    ''' connects. A missing file is the only trigger: if the file exists, nothing is checked or
    ''' created, so a file without the table is left as it is. The path must match the one in the
    ''' save handler's connection string.
    ''' </summary>
    Private Sub CreateDatabase()
        If System.IO.File.Exists("\My Documents\pww_dbase.sdf") = False Then
            ' CreateDatabase writes an empty database file at the path in the connection string.
            ' The Using block disposes the engine before the connection below opens the new file.
            Using engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
                engine.CreateDatabase()
            End Using


            ' A separate connection creates the table once the file exists. The save handler's
            ' insert relies on the column names defined here.
            Using sqlconn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
                sqlconn.Open()
                ' exercise_id is an identity starting at 0 and stepping by 1, so the first row
                ' gets 0, the next 1, and so on. The nchar columns are fixed width, so shorter
                ' strings are stored padded with spaces to 30, 35 or 255 characters. This form
                ' never fills the comment column.
                Dim ddlText As String = _
        "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim createTableCmd As New SqlCeCommand(ddlText, sqlconn)
                createTableCmd.CommandType = CommandType.Text
                createTableCmd.ExecuteNonQuery()
                sqlconn.Close()
            End Using

        End If
    End Sub
    ''' <summary>
    ''' Digit key 1 appends "1" to whichever box reports Focused and leaves everything unchanged if
    ''' none does. The new text is then compared with 10000 as a number; if it is larger, the box
    ''' restarts with just the new digit, so keypad entry never leaves a value above 10000. Example:
    ''' "1000" becomes "10001", which exceeds 10000, so the box shows "1"; "999" becomes "9991" and
    ''' is kept.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit press cancels a pending clear-all, so the next clear-key press empties only the
        ' focused box.
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "1"
            ' Visual Basic converts the string to a number for this comparison. Leading zeros add
            ' nothing: "0" followed by "1" gives "01", which is 1 and is kept as typed.
            If TextBox1.Text > 10000 Then TextBox1.Text = "1"
            ' The field takes the converted integer of the text. Because the text was just capped,
            ' the value is at most 10000 and fits in an Integer.
            textbox1Value = TextBox1.Text
        End If
        ' Each If tests its own box. Only one control can hold focus at a time, so at most one of
        ' these branches runs per press.
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "1"
            If TextBox2.Text > 10000 Then TextBox2.Text = "1"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "1"
            If TextBox3.Text > 10000 Then TextBox3.Text = "1"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "1"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "1"
            If TextBox5.Text > 10000 Then TextBox5.Text = "1"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "1"
            If TextBox6.Text > 10000 Then TextBox6.Text = "1"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "1"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "1"
            If TextBox8.Text > 10000 Then TextBox8.Text = "1"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "1"
            If TextBox9.Text > 10000 Then TextBox9.Text = "1"
            textbox9Value = TextBox9.Text
        End If

    End Sub
    ''' <summary>
    ''' Digit key 2 follows the same steps as key 1. Example: "5000" becomes "50002", which is over
    ''' 10000, so the box restarts at "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "2"
            If TextBox1.Text > 10000 Then TextBox1.Text = "2"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "2"
            If TextBox2.Text > 10000 Then TextBox2.Text = "2"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "2"
            If TextBox3.Text > 10000 Then TextBox3.Text = "2"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "2"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "2"
            If TextBox5.Text > 10000 Then TextBox5.Text = "2"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "2"
            If TextBox6.Text > 10000 Then TextBox6.Text = "2"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "2"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "2"
            If TextBox8.Text > 10000 Then TextBox8.Text = "2"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "2"
            If TextBox9.Text > 10000 Then TextBox9.Text = "2"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit key 3, same steps. "999" becomes "9993" and is kept as 9993, while "9999" becomes
    ''' "99993" and restarts at "3".
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "3"
            If TextBox1.Text > 10000 Then TextBox1.Text = "3"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "3"
            If TextBox2.Text > 10000 Then TextBox2.Text = "3"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "3"
            If TextBox3.Text > 10000 Then TextBox3.Text = "3"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "3"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "3"
            If TextBox5.Text > 10000 Then TextBox5.Text = "3"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "3"
            If TextBox6.Text > 10000 Then TextBox6.Text = "3"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "3"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "3"
            If TextBox8.Text > 10000 Then TextBox8.Text = "3"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "3"
            If TextBox9.Text > 10000 Then TextBox9.Text = "3"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit key 4, same steps. "1000" becomes "10004", which is over 10000 by 4, so the box
    ''' restarts at "4".
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "4"
            If TextBox1.Text > 10000 Then TextBox1.Text = "4"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "4"
            If TextBox2.Text > 10000 Then TextBox2.Text = "4"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "4"
            If TextBox3.Text > 10000 Then TextBox3.Text = "4"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "4"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "4"
            If TextBox5.Text > 10000 Then TextBox5.Text = "4"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "4"
            If TextBox6.Text > 10000 Then TextBox6.Text = "4"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "4"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "4"
            If TextBox8.Text > 10000 Then TextBox8.Text = "4"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "4"
            If TextBox9.Text > 10000 Then TextBox9.Text = "4"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit key 5, same steps. "25" becomes "255" and the field is set to 255; as with every digit
    ''' key, clrcounter returns to 0.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "5"
            If TextBox1.Text > 10000 Then TextBox1.Text = "5"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "5"
            If TextBox2.Text > 10000 Then TextBox2.Text = "5"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "5"
            If TextBox3.Text > 10000 Then TextBox3.Text = "5"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "5"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "5"
            If TextBox5.Text > 10000 Then TextBox5.Text = "5"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "5"
            If TextBox6.Text > 10000 Then TextBox6.Text = "5"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "5"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "5"
            If TextBox8.Text > 10000 Then TextBox8.Text = "5"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "5"
            If TextBox9.Text > 10000 Then TextBox9.Text = "5"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit key 6, same steps. "100" becomes "1006" and stays, and a further 6 gives "10066",
    ''' which restarts the box at "6".
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "6"
            If TextBox1.Text > 10000 Then TextBox1.Text = "6"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "6"
            If TextBox2.Text > 10000 Then TextBox2.Text = "6"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "6"
            If TextBox3.Text > 10000 Then TextBox3.Text = "6"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "6"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "6"
            If TextBox5.Text > 10000 Then TextBox5.Text = "6"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "6"
            If TextBox6.Text > 10000 Then TextBox6.Text = "6"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "6"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "6"
            If TextBox8.Text > 10000 Then TextBox8.Text = "6"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "6"
            If TextBox9.Text > 10000 Then TextBox9.Text = "6"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit key 7, same steps. "7777" becomes "77777", which is over 10000, so the box shows just
    ''' "7".
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "7"
            If TextBox1.Text > 10000 Then TextBox1.Text = "7"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "7"
            If TextBox2.Text > 10000 Then TextBox2.Text = "7"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "7"
            If TextBox3.Text > 10000 Then TextBox3.Text = "7"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "7"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "7"
            If TextBox5.Text > 10000 Then TextBox5.Text = "7"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "7"
            If TextBox6.Text > 10000 Then TextBox6.Text = "7"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "7"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "7"
            If TextBox8.Text > 10000 Then TextBox8.Text = "7"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "7"
            If TextBox9.Text > 10000 Then TextBox9.Text = "7"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit key 8, same steps. An empty box becomes "8" and the field becomes 8; the cap cannot
    ''' apply to a single digit.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "8"
            If TextBox1.Text > 10000 Then TextBox1.Text = "8"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "8"
            If TextBox2.Text > 10000 Then TextBox2.Text = "8"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "8"
            If TextBox3.Text > 10000 Then TextBox3.Text = "8"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "8"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "8"
            If TextBox5.Text > 10000 Then TextBox5.Text = "8"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "8"
            If TextBox6.Text > 10000 Then TextBox6.Text = "8"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "8"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "8"
            If TextBox8.Text > 10000 Then TextBox8.Text = "8"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "8"
            If TextBox9.Text > 10000 Then TextBox9.Text = "8"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit key 9, same steps. "999" becomes "9999" and is kept, and one more 9 gives "99999",
    ''' which restarts the box at "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "9"
            If TextBox1.Text > 10000 Then TextBox1.Text = "9"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "9"
            If TextBox2.Text > 10000 Then TextBox2.Text = "9"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "9"
            If TextBox3.Text > 10000 Then TextBox3.Text = "9"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "9"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "9"
            If TextBox5.Text > 10000 Then TextBox5.Text = "9"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "9"
            If TextBox6.Text > 10000 Then TextBox6.Text = "9"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "9"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "9"
            If TextBox8.Text > 10000 Then TextBox8.Text = "9"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "9"
            If TextBox9.Text > 10000 Then TextBox9.Text = "9"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit key 0 is the one key that can leave exactly 10000 in a box. "1000" becomes "10000",
    ''' which is not larger than 10000, so it stays; one more 0 gives "100000", and the box restarts
    ''' at "0". Zeros on an empty box give "0", "00" and so on, all with the value 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "0"
            If TextBox1.Text > 10000 Then TextBox1.Text = "0"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "0"
            If TextBox2.Text > 10000 Then TextBox2.Text = "0"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "0"
            If TextBox3.Text > 10000 Then TextBox3.Text = "0"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "0"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "0"
            If TextBox5.Text > 10000 Then TextBox5.Text = "0"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "0"
            If TextBox6.Text > 10000 Then TextBox6.Text = "0"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "0"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "0"
            If TextBox8.Text > 10000 Then TextBox8.Text = "0"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "0"
            If TextBox9.Text > 10000 Then TextBox9.Text = "0"
            textbox9Value = TextBox9.Text
        End If
    End Sub


    ''' <summary>
    ''' Clear key, working in two stages. With clrcounter at 0, a press empties only the focused box
    ''' and sets clrcounter to 1. A second press, with no digit or focus change in between, finds 1,
    ''' empties all nine boxes and fields, and moves focus to TextBox1. The single-box checks below
    ''' still run in that same press, so if TextBox1 then reports focus it is emptied again and
    ''' clrcounter goes back to 1.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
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
            ' After a clear-all, focus returns to the first set's set-number box, ready for new
            ' entry.
            TextBox1.Focus()
        End If

        ' Example: with TextBox3 focused and holding "120", the first press empties it, sets its
        ' field to 0 and sets clrcounter to 1; a second press then clears all nine boxes.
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
    ''' The GotFocus handler of every box resets clrcounter. After moving to another box, by tapping
    ''' it or with the next key, the next clear press empties only that box.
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
        ' Any character outside '0' to '9' is blocked unless it is a control character, and
        ' setting Handled stops the box from inserting it. Example: '5' and backspace pass, while
        ' 'a' or '-' is dropped.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next key. Moves focus one box along the cycle 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and back to 1,
    ''' following set number, weight and reps for each set in turn. donecount allows at most one
    ''' move per press. Without it, the box just focused could match a later check in the same press
    ''' and be moved on again, so a press starting at TextBox1 could run through every box and end
    ''' back at TextBox1.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Declared locally, so it starts at 0 on every press and guards only that one click.
        Dim donecount As Integer = 0

        If TextBox1.Focused And donecount = 0 Then
            'move to next textbox
            TextBox2.Focus()
            donecount = 1

        End If

        If TextBox2.Focused And donecount = 0 Then
            'move to next textbox
            TextBox3.Focus()
            donecount = 1

        End If

        If TextBox3.Focused And donecount = 0 Then
            'move to next textbox
            TextBox4b.Focus()
            donecount = 1

        End If

        If TextBox4b.Focused And donecount = 0 Then
            'move to next textbox
            TextBox5.Focus()
            donecount = 1

        End If

        If TextBox5.Focused And donecount = 0 Then
            'move to next textbox
            TextBox6.Focus()
            donecount = 1

        End If

        If TextBox6.Focused And donecount = 0 Then
            'move to next textbox
            TextBox7b.Focus()
            donecount = 1

        End If

        If TextBox7b.Focused And donecount = 0 Then
            'move to next textbox
            TextBox8.Focus()
            donecount = 1

        End If
        If TextBox8.Focused And donecount = 0 Then
            'move to next textbox
            TextBox9.Focus()
            donecount = 1

        End If
        ' The last box wraps round to TextBox1. This check comes last, so a move made earlier in
        ' the same press is not passed on by it.
        If TextBox9.Focused And donecount = 0 Then
            'move to next textbox
            TextBox1.Focus()
            donecount = 1

        End If

    End Sub

    ''' <summary>
    ''' Save key, which acts only when savecounter is 0. It creates the database if needed,
    ''' snapshots the nine fields into three sets and inserts one row per set, each with the same
    ''' user name, today's date and the fixed exercise name. It then asks the user what comes next.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' This must run before the connection below opens, because the inserts need the file and
        ' table to exist.
        CreateDatabase()
        If savecounter = 0 Then
            ' Set before any other work, so a call arriving while this save is in progress does
            ' nothing. Both the catch and the end of this block put the value back to 0.
            savecounter = 1
            ' The copy follows a fixed order: boxes 1, 2 and 3 make set 1, boxes 4b, 5 and 6 make
            ' set 2, and boxes 7b, 8 and 9 make set 3, each as set number, weight and reps.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today has its time part at midnight, so every row saved on the same day carries
            ' the same date value.
            workout_date = Date.Today()
            Dim dialogresult As Microsoft.VisualBasic.MsgBoxResult
            user_name = "xxx"
            ' This name is stored in the nchar(35) exercise column, padded with spaces to 35
            ' characters.
            thisexercise = "Rear Leg Scissors"
            'rear leg scissors
            Dim conn As SqlCeConnection = Nothing

            Try
                ' The connection is created here but opened only just before the first insert, and
                ' that one open connection serves all three commands.
                conn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                Dim cmd1 As SqlCeCommand = conn.CreateCommand()
                Dim cmd2 As SqlCeCommand = conn.CreateCommand()
                Dim cmd3 As SqlCeCommand = conn.CreateCommand()

                ' Six columns are named, so exercise_id is left to the identity and comment stays
                ' unset. The six parameters below are added in the same order as these columns and
                ' the ? marks.
                cmd1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                ' The parameter sizes match the column definitions: 30 for user_name and 35 for
                ' exercise.
                cmd1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                ' make each of the parameters point to a textbox
                cmd1.Parameters("user_name").Value = user_name
                cmd1.Parameters("date").Value = workout_date
                cmd1.Parameters("exercise").Value = thisexercise
                cmd1.Parameters("set_number").Value = exSet1
                cmd1.Parameters("weight").Value = exWeight1
                cmd1.Parameters("reps").Value = exReps1

                ' Opened only after cmd1 is fully set up; cmd2 and cmd3 then run on the already
                ' open connection.
                conn.Open()
                ' Each ExecuteNonQuery inserts one row. The three inserts run one after another
                ' with no transaction, so if cmd2 or cmd3 fails, the rows already inserted stay in
                ' the table.
                cmd1.ExecuteNonQuery()

                ' cmd2 and cmd3 repeat cmd1's text and parameter setup with the set 2 and set 3
                ' values, so any change to the columns must be made in all three commands.
                cmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                cmd2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                ' make each of the parameters point to a textbox
                cmd2.Parameters("user_name").Value = user_name
                cmd2.Parameters("date").Value = workout_date
                cmd2.Parameters("exercise").Value = thisexercise
                cmd2.Parameters("set_number").Value = exSet2
                cmd2.Parameters("weight").Value = exWeight2
                cmd2.Parameters("reps").Value = exReps2
                cmd2.ExecuteNonQuery()

                ' This is the third row, built from the set 3 values taken from boxes 7b, 8 and 9.
                cmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                cmd3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                ' make each of the parameters point to a textbox
                cmd3.Parameters("user_name").Value = user_name
                cmd3.Parameters("date").Value = workout_date
                cmd3.Parameters("exercise").Value = thisexercise
                cmd3.Parameters("set_number").Value = exSet3
                cmd3.Parameters("weight").Value = exWeight3
                cmd3.Parameters("reps").Value = exReps3
                cmd3.ExecuteNonQuery()

            Catch tryCatchException As SqlCeException
                ' Only SqlCeException is caught, and the message shows the engine's own text.
                ' savecounter is reset so the user can press save again. Exit Sub skips the
                ' follow-up prompt, while Finally still runs.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & tryCatchException.Message, MsgBoxStyle.Critical, "Workout Wizard")
                savecounter = 0
                Exit Sub

            Finally

                ' A State of 1 is ConnectionState.Open, so Close runs only when Open has
                ' succeeded. This block runs on both the success path and the failure path.
                If (conn.State = 1) Then
                    conn.Close()
                End If
            End Try

            ' Reached only after all three inserts have succeeded. Yes empties every box and field
            ' and returns focus to TextBox1 for the next sets. No hides the form, which keeps the
            ' instance and its entries in memory. Cancel leaves the form and its entries
            ' unchanged.
            dialogresult = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If dialogresult = MsgBoxResult.Yes Then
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
                ' Focus returns to TextBox1, so keypad entry starts again at the set number of set
                ' 1.
                TextBox1.Focus()
            End If

            If dialogresult = MsgBoxResult.No Then
                Me.Hide()

            End If
            ' Reset whatever the answer was, so the next press of the save key is accepted.
            savecounter = 0
        End If

    End Sub


End Class
