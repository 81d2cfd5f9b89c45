' Records one exercise's workout sheet. The user enters set number, weight and reps for three sets
' with on-screen keypad images, then saves them as three rows in a SQL Server Compact database
' file. Each digit image appends to whichever of the nine text boxes has the focus and copies that
' box's number into a matching Integer field. A next image moves the focus through the boxes, and
' a clear image empties the focused box or, on a second press in a row, all nine. The save handler
' makes sure the database file and its Workout_ppc table exist, copies the nine Integer fields
' into per-set fields and inserts one row per set. Two counters carry state between clicks:
' clrcounter drives the two-press clear, and savecounter stops a second save from starting while
' one is in progress.
Imports System.Data.Common
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.IO

Public Class Reverse_Grip_Pull_Downs_Sheet
#Region " Code to connect to Sql CE Database "
    ''' <summary>
    ''' Two-press clear state. At 0, the next clear press empties only the focused box; at 1, the
    ''' last action was a single-box clear, so the next press empties all nine. Every digit press
    ''' and every GotFocus on a box puts it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 when a save starts and back to 0 when the save fails or the follow-up question has
    ''' been answered; the save handler does nothing while it is 1.
    ''' </summary>
    Dim savecounter As Integer = 0

    ''' <summary>
    ''' Row values for the inserts, filled in by the save handler just before the commands are
    ''' built; user_name, workout_date and thisexercise are the same for all three rows of one save.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As Date
    Dim thisexercise As String
    ''' <summary>
    ''' exSet, exWeight and exReps 1 to 3 are snapshots of the nine box fields taken at save time,
    ''' one triple per inserted row.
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
    ''' Integer copies of the nine boxes, updated by each keypad digit press and zeroed by the clear
    ''' handlers. The save reads these fields and not the box text, so they must be kept in step
    ''' whenever a box's text changes. An untouched box contributes 0 because Integer fields start
    ''' at 0. Boxes 1, 2 and 3 are set number, weight and reps of the first row; 4b, 5 and 6 of the
    ''' second; 7b, 8 and 9 of the third.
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
#End Region

    ''' <summary>
    ''' InitializeComponent creates the text boxes, picture boxes and menu items. It must run before
    ''' anything else uses them, and assigning the controls there also connects the Handles clauses
    ''' below.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Entry point when this form is the startup object: Application.Run shows the form and keeps
    ''' the message loop going until the form closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Reverse_Grip_Pull_Downs_Sheet)
    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, this one never reuses a wizard. It closes any instance held
    ''' in formTracker and shows a newly created one, so each click gets a fresh WorkoutWizard.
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
    ''' The remaining menu handlers share one pattern: create the form only when formTracker holds
    ''' none, then show that shared instance, so repeated clicks show the same form instead of
    ''' creating another.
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
    ''' Focusing the first box here sends keypad presses straight to the first set's set number
    ''' without the user having to tap a box first.
    ''' </summary>
    Private Sub Reverse_Grip_Pull_Downs_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Called at the start of every save. The File.Exists check makes it do nothing once the file
    ''' is there, so the table is created only together with a new file, and an existing file is
    ''' left exactly as it is. The same path appears in the connection strings here and in the save
    ''' handler.
    ''' </summary>
    Private Sub CreateDatabase()

        If File.Exists("\My Documents\pww_dbase.sdf") Then
            Return
        End If
        ' Create the Database
        Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
        ' The engine is needed only to create the empty file, so it is disposed before the table
        ' is added through an ordinary connection.
        engine.CreateDatabase()
        engine.Dispose()

        ' Create a connection and a table within it
        Const TABLE_CMD As String = _
              "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"

        ' exercise_id is an identity starting at 0 and rising by 1, so the first row saved gets id
        ' 0. The nchar widths 30 and 35 match the sizes given to the user_name and exercise
        ' parameters in the save handler, and the inserts there leave comment unset.
        Dim connection As New SqlCeConnection( _
              "Data Source=\My Documents\pww_dbase.sdf")
        ' The connection is closed in Finally so the file is not left open if CREATE TABLE fails;
        ' the exception itself still leaves the method and reaches the save handler, whose call
        ' sits outside its Try.
        Try
            connection.Open()
            Dim cmd As New SqlCeCommand(TABLE_CMD, connection)
            cmd.CommandType = CommandType.Text
            cmd.ExecuteNonQuery()
        Finally
            connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Keypad key 1. Each block acts only if its box has the focus: it appends the digit, compares
    ''' the new number with 10000 and, if it is larger, restarts the box with just this digit.
    ''' Example: "1000" becomes "10001", which is over 10000, so the box shows "1" and textbox1Value
    ''' becomes 1.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit press cancels a pending clear-all, so clear, then a digit, then clear empties
        ' only one box.
        clrcounter = 0
        'entering number 1 into Textboxes 1-9
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The text is converted to a number for this comparison; after the append it always
            ' holds at least one digit, so the conversion never sees an empty string.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The Integer conversion drops leading zeros, so a box showing "01" stores 1 while its
            ' text keeps the zero.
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
    ''' Keypad key 2, same pattern as key 1. Example: "999" becomes "9992", which is within the
    ''' limit, so the box keeps it and the field holds 9992; "2000" becomes "20002", which is over
    ''' 10000, so the box restarts at "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        'entering number 2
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
    ''' Keypad key 3. The limit applies to the value, not to the length: "100" plus 3 gives 1003 and
    ''' is kept, while "1001" plus 3 gives 10013 and resets the box to "3".
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        'entering number 3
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
    ''' Keypad key 4. Only one box holds the focus at a time, so at most one of the nine blocks runs
    ''' per press; with no box focused, the press only cancels a pending clear-all.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        'entering number 4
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
    ''' Keypad key 5. Starting from an empty box, pressing 5 gives "5", "55", "555" and "5555"; the
    ''' fifth press makes 55555, which is over 10000, so the box shows "5" again and the field is 5.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        'entering number 5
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
    ''' Keypad key 6. Example: "66" becomes "666" and the field 666; "6666" plus 6 is 66666, which
    ''' is over the limit, so the box drops back to "6".
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        'entering number 6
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
    ''' Keypad key 7. Each block sets both the visible text and the matching Integer field; keeping
    ''' them paired matters because saving reads only the fields.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        'entering number 7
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
    ''' Keypad key 8. Example with a leading zero: from "0", pressing 8 gives "08", which is 8 and
    ''' within range, so the text stays "08" and the field holds 8.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        'entering number 8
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
    ''' Keypad key 9. Example: "999" becomes "9999", still within range; one more 9 gives 99999, so
    ''' the box resets to "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        'entering number 9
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
    ''' Keypad key 0 is the only key that can reach the limit exactly. "1000" becomes "10000", which
    ''' is not greater than 10000 and is kept, and any other five-digit result is over it. From
    ''' "10000", another 0 gives 100000, so the box drops to "0" and its field to 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        'entering number 0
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
    ''' Two-press clear. The first press, with clrcounter at 0, empties only the focused box and its
    ''' field and sets clrcounter to 1. A second press with no digit press or focus change in
    ''' between finds clrcounter at 1 and empties all nine boxes. The clear-all block runs before
    ''' the single-box checks, so on that second press those checks then act on whichever box holds
    ''' the focus afterwards.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' clrcounter is 1 here only if the last action was a single-box clear, because typing a
        ' digit or moving the focus puts it back to 0.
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
            ' Focus returns to the first box so entry starts again at set one; TextBox1 getting
            ' the focus also runs its GotFocus handler, which sets clrcounter to 0.
            TextBox1.Focus()
        End If


        ' If TextBox1 now holds the focus after a clear-all, this block runs on the same press,
        ' empties the already empty box and sets clrcounter back to 1, so a further press clears
        ' all boxes again. With no box focused and clrcounter at 0, a press changes nothing.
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
    ''' Moving to any box, whether by tapping it, through the next key or through the clear-all,
    ''' cancels a pending clear-all, so a clear press after a change of box empties only the new
    ''' box.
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
        ' Setting Handled stops the box from inserting the character; the test compares character
        ' codes, so only the ten characters '0' to '9' and control characters get through.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Moves the focus to the next box in the order of the three sets and wraps from TextBox9 back
    ''' to TextBox1. The checks run top to bottom, and a box that has just taken the focus would
    ''' pass the next check. Without fTextBoxIsFocused, one press starting at TextBox1 would carry
    ''' the focus through every later check and end back at TextBox1. With no box focused, nothing
    ''' moves.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        Dim fTextBoxIsFocused As Integer = 0
        If TextBox1.Focused And fTextBoxIsFocused = 0 Then
            TextBox2.Focus()
            fTextBoxIsFocused = 1
        End If
        If TextBox2.Focused And fTextBoxIsFocused = 0 Then
            TextBox3.Focus()
            fTextBoxIsFocused = 1
        End If
        If TextBox3.Focused And fTextBoxIsFocused = 0 Then
            TextBox4b.Focus()
            fTextBoxIsFocused = 1
        End If
        If TextBox4b.Focused And fTextBoxIsFocused = 0 Then
            TextBox5.Focus()
            fTextBoxIsFocused = 1
        End If
        If TextBox5.Focused And fTextBoxIsFocused = 0 Then
            TextBox6.Focus()
            fTextBoxIsFocused = 1
        End If
        If TextBox6.Focused And fTextBoxIsFocused = 0 Then
            TextBox7b.Focus()
            fTextBoxIsFocused = 1
        End If
        If TextBox7b.Focused And fTextBoxIsFocused = 0 Then
            TextBox8.Focus()
            fTextBoxIsFocused = 1
        End If
        If TextBox8.Focused And fTextBoxIsFocused = 0 Then
            TextBox9.Focus()
            fTextBoxIsFocused = 1
        End If
        ' Wrap-around: the last box sends the focus back to the first, and the flag stops any
        ' earlier check from acting again on this press.
        If TextBox9.Focused And fTextBoxIsFocused = 0 Then
            TextBox1.Focus()
            fTextBoxIsFocused = 1
        End If
    End Sub

    ''' <summary>
    ''' Saves the three sets as three Workout_ppc rows, then asks whether more sets follow. Yes
    ''' clears the sheet for another entry, No hides the form and Cancel leaves the entered numbers
    ''' in place. After a successful save, savecounter returns to 0 whatever the answer.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        ' Runs before the guard and outside the Try, so the file and table are checked on every
        ' click, and an exception thrown from it is not caught here.
        CreateDatabase()
        ' While savecounter is 1 a click does nothing, which keeps a click that arrives before
        ' this save has finished from inserting the rows a second time.
        If savecounter = 0 Then
            savecounter = 1
            'save the data from the worksheet
            'Set field variables to the values entered by the user
            exSet1 = textbox1Value
            ' Copying into per-set fields fixes the values for this save; a box never touched
            ' contributes 0.
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today carries no time of day, so all three rows, and every save made on the
            ' same day, store the same midnight date.
            workout_date = Date.Today

            'Insert this workout record into the Workout_ppc table.
            user_name = "xxx"
            ' Exercise name written to every row from this sheet; it must fit the nchar(35) column
            ' and parameter size.
            thisexercise = "Reverse-Grip Pull Downs"
            ' Declared outside the Try so that the Finally block can reach it.
            Dim myConnection As SqlCeConnection = Nothing
            Try
                ' This must name the same file that CreateDatabase creates, or the table the
                ' inserts expect will not be there.
                myConnection = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' All three commands share this one connection and run while it stays open. No
                ' transaction wraps them, so rows inserted before a failing command stay in the
                ' table.
                Dim myCommand1 As SqlCeCommand = myConnection.CreateCommand()
                Dim myCommand2 As SqlCeCommand = myConnection.CreateCommand()
                Dim myCommand3 As SqlCeCommand = myConnection.CreateCommand()
                'First set of data
                myCommand1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
                    "Values (?,?,?,?,?,?)"

                'Each parameter is added with its column name and, for text columns, the column length
                myCommand1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                ' The ? placeholders are filled by position, so these Add calls must stay in the
                ' same order as the column list in the INSERT; the names serve only to set the
                ' values below.
                myCommand1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                myCommand1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                myCommand1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                myCommand1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                myCommand1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                'insert the inputfields into the sql compact edition
                myCommand1.Parameters("user_name").Value = user_name
                myCommand1.Parameters("date").Value = workout_date
                myCommand1.Parameters("exercise").Value = thisexercise
                ' Row one takes the first three boxes: set number, weight and reps.
                myCommand1.Parameters("set_number").Value = exSet1
                myCommand1.Parameters("weight").Value = exWeight1
                myCommand1.Parameters("reps").Value = exReps1

                'Open the connection
                myConnection.Open()

                'Add the record to the Database
                myCommand1.ExecuteNonQuery()

                'Second set of data
                myCommand2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
                    "Values (?,?,?,?,?,?)"

                ' The second command repeats the same column list and parameter order and runs on
                ' the connection already opened for the first insert.
                myCommand2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                myCommand2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                myCommand2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                myCommand2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                myCommand2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                myCommand2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                myCommand2.Parameters("user_name").Value = user_name
                myCommand2.Parameters("date").Value = workout_date
                myCommand2.Parameters("exercise").Value = thisexercise
                ' Row two takes the values from TextBox4b, TextBox5 and TextBox6.
                myCommand2.Parameters("set_number").Value = exSet2
                myCommand2.Parameters("weight").Value = exWeight2
                myCommand2.Parameters("reps").Value = exReps2

                'Add the record to the Database
                myCommand2.ExecuteNonQuery()

                'Third set of data
                myCommand3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
                    "Values (?,?,?,?,?,?)"

                ' The third command repeats the same column list and parameter order again, still
                ' on the same open connection.
                myCommand3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                myCommand3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                myCommand3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                myCommand3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                myCommand3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                myCommand3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                myCommand3.Parameters("user_name").Value = user_name
                myCommand3.Parameters("date").Value = workout_date
                myCommand3.Parameters("exercise").Value = thisexercise
                ' Row three takes the values from TextBox7b, TextBox8 and TextBox9.
                myCommand3.Parameters("set_number").Value = exSet3
                myCommand3.Parameters("weight").Value = exWeight3
                myCommand3.Parameters("reps").Value = exReps3

                'Add the record to the Database
                myCommand3.ExecuteNonQuery()


            Catch ex As SqlCeException
                ' Only SqlCeException is caught here; the message names the exercise and passes on
                ' the engine's own message text.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, _
                    MsgBoxStyle.Critical, "Workout Wizard")
                ' Resetting the guard lets the user press save again. Return skips the follow-up
                ' question, and the Finally block still runs before the method leaves.
                savecounter = 0
                Return
            Finally
                ' The state check skips Close when the connection never reached the Open state.
                If myConnection.State = ConnectionState.Open Then
                    myConnection.Close()
                End If
            End Try
            ' YesNoCancel gives three outcomes; Cancel matches neither check below, so the boxes
            ' keep their numbers and the form stays shown.
            Dim result As MsgBoxResult = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", _
                MsgBoxStyle.YesNoCancel, "Workout Wizard")

            If result = MsgBoxResult.Yes Then
                'User chose Yes.
                TextBox1.Text = ""
                ' Both the boxes and their Integer fields are zeroed so the next save starts from
                ' 0 values, and the focus goes back to the first box for the next entry.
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
            If result = MsgBoxResult.No Then
                ' Hide keeps the form instance, and the numbers still in its boxes, so a later
                ' Show brings them back.
                Me.Hide()
            End If
            ' Runs after every answer, so the sheet can be saved again.
            savecounter = 0
        End If
    End Sub
End Class
