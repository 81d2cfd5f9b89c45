' Runs a data-entry sheet that logs three sets of one exercise, with each set's set number, weight
' and reps in a grid of nine text boxes, filled by tapping picture boxes that act as a digit
' keypad. Each digit tap appends to the focused box and copies its value into a matching Integer
' field. A Next picture moves focus through the boxes in a fixed cycle, and a Clear picture
' empties one box or, on a second tap in a row, every box. The save picture creates the SQL Server
' CE file and table if the file is missing, then inserts one row per set built from the Integer
' fields, and asks whether more sets follow. Menu handlers show other forms whose shared
' references live in formTracker.
Option Explicit On 

Imports System.Windows.Forms
Imports System.IO
Imports System.Data
Imports System.Data.SqlServerCe


''' <summary>
''' The form's state is only these fields plus the controls; the keypad, Clear, Next and save
''' handlers all read or write the same fields, and no handler takes arguments beyond the event
''' sender.
''' </summary>
Public Class Bent_Knee_Leg_Raises_Sheet
    ''' <summary>
    ''' Integer copies of the nine boxes: 1, 2 and 3 hold set, weight and reps of the first set; 4b,
    ''' 5 and 6 the second; 7b, 8 and 9 the third. The save handler reads these fields, not the box
    ''' text, so every handler that changes a box through the keypad or Clear also updates its
    ''' field.
    ''' </summary>
    Dim textbox1Value, textbox2Value, textbox3Value, textbox4bValue As Integer
    Dim textbox5Value, textbox6Value, textbox7bValue, textbox8Value, textbox9Value As Integer
    ''' <summary>
    ''' Clear-press state: 1 means the last keypad action cleared a single box, so the next Clear
    ''' tap wipes the whole grid. Digit taps and any box gaining focus set it back to 0.
    ''' </summary>
    Dim clrcounter As Int32 = 0
    ''' <summary>
    ''' Re-entry guard for saving: 1 while a save is running, 0 otherwise. The save handler does
    ''' nothing while it is 1.
    ''' </summary>
    Dim savecounter As Int32 = 0
    ''' <summary>
    ''' Row values shared by all three inserts of one save; they are set inside the save handler
    ''' just before the commands are built.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As Date
    Dim thisexercise As String
    ''' <summary>
    ''' Snapshot of the nine Integer fields taken at the start of a save, one set/weight/reps triple
    ''' per inserted row.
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

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Entry point when this form is the startup object: Application.Run shows the sheet and keeps
    ''' the message loop alive until it closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Bent_Knee_Leg_Raises_Sheet)
    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, this one closes an existing wizard and always shows a fresh
    ''' instance, so the wizard starts from a new object each time this item is chosen.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If (formTracker.frmWorkoutWizard Is Nothing) Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Reuses the shared form held in formTracker and creates it only when none is stored, so
    ''' repeated clicks show the same instance. The handlers below follow the same
    ''' create-once-then-show pattern for other forms.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If (formTracker.frmshaping Is Nothing) Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If (formTracker.frmanatomy Is Nothing) Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If (formTracker.frmwts Is Nothing) Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If (formTracker.frmtraininglogs Is Nothing) Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If (formTracker.frmexDemos Is Nothing) Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If (formTracker.frmMuscleGain Is Nothing) Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If (formTracker.frmGetting_Started Is Nothing) Then
            formTracker.frmGetting_Started = New Getting_Started
        End If
        formTracker.frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If (formTracker.frmFaqs Is Nothing) Then
            formTracker.frmFaqs = New Faqs
        End If
        formTracker.frmFaqs.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If (formTracker.frmSaving_and_Viewing_Workouts Is Nothing) Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub
    ''' <summary>
    ''' Putting focus on the first box at load means the keypad taps go into the set number of set
    ''' one until the user moves on.
    ''' </summary>
    Private Sub Bent_Knee_Leg_Raises_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub


    ''' <summary>
    ''' Creates the database file and its single table on first use. When the file already exists
    ''' nothing is checked or created, so the table is assumed to be present in any existing file.
    ''' </summary>
    Private Sub CreateDatabase()
        If (Not File.Exists("\My Documents\pww_dbase.sdf")) Then
            ' The path is rooted at the device's My Documents folder; the same path appears in the
            ' save handler's connection string, so both must change together.
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            ' The engine is disposed before a connection is opened on the new file.
            engine.Dispose()
            Dim cnn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                cnn.Open()
                ' exercise_id is an identity starting at 0 and stepping by 1, so inserts omit it.
                ' The nchar columns are fixed length, so text shorter than 30 or 35 characters is
                ' stored padded with spaces. The comment column is created but the save handler
                ' never writes it, so saved rows leave it null.
                Dim sqlCommand As String = "CREATE TABLE Workout_ppc " _
                & "(exercise_id int IDENTITY(0,1) Primary Key NOT NULL" _
                & ",user_name nchar(30)" _
                & ",date datetime" _
                & ",exercise nchar(35)" _
                & ",set_number int" _
                & ",weight int" _
                & ",reps int" _
                & ",comment nchar(255))"
                ' Runs the CREATE TABLE once on the open connection; any SqlCeException here is
                ' not caught in this method and reaches the caller after the Finally closes the
                ' connection.
                Dim cmd As New SqlCeCommand(sqlCommand, cnn)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()
            Finally
                cnn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 1. Every digit handler has the same shape: reset the Clear state, then for
    ''' whichever box has focus append the digit, cap the value, and copy it into the box's Integer
    ''' field. With no box focused, nothing changes.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit between two Clear taps breaks the pair, so the second Clear tap clears only the
        ' focused box again instead of the whole grid.
        clrcounter = 0
        ' Only one control can hold focus, so at most one of these nine blocks runs per tap.
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The text is converted to a number for this comparison. Example: "1000" plus "1"
            ' gives "10001", which is over 10000, so the box restarts at "1"; "999" plus "1" gives
            ' "9991" and is kept.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The text converts to Integer here. Leading zeros survive in the text but not in the
            ' field: "0" then "1" shows "01" and stores 1.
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
    ''' Keypad digit 2, same logic as digit 1. Example: "5000" plus "2" gives "50002", over the cap,
    ''' so the box restarts at "2" and its field becomes 2.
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
    ''' Keypad digit 3. Example: "100" plus "3" gives "1003", under 10000, so the text and field
    ''' both become 1003.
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
    ''' Keypad digit 4. Example: an empty box plus "4" gives "4"; the empty string never reaches the
    ''' comparison because a digit is always appended first.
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
    ''' Keypad digit 5. Example: "2000" plus "5" gives "20005", over 10000, so the box restarts at
    ''' "5".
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
    ''' Keypad digit 6. Example: "12" plus "6" gives "126", kept, and the field becomes 126.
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
    ''' Keypad digit 7. Example: "9999" plus "7" gives "99997", over the cap, so the box restarts at
    ''' "7".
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
    ''' Keypad digit 8. Example: "80" plus "8" gives "808", kept unchanged.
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
    ''' Keypad digit 9. Example: "1001" plus "9" gives "10019", over 10000, so the box restarts at
    ''' "9".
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
    ''' Keypad digit 0. Appending 0 multiplies by ten, so "1000" becomes "10000", which is not over
    ''' 10000 and is kept; 10000 is the largest value any box can hold. "1001" becomes "10010" and
    ''' restarts at "0".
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
    ''' Clear key with two-step behavior: the first tap empties only the focused box and arms
    ''' clrcounter; a second tap with no digit tap or focus change in between empties all nine boxes
    ''' and their fields.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' Whole-grid clear runs first, before the single-box checks below, so it acts on the state
        ' left by the previous tap.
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
            ' Moving focus raises TextBox1's GotFocus, which also resets clrcounter. When TextBox1
            ' then holds focus, the single-box check below runs for it, empties it again and sets
            ' clrcounter back to 1, so a further Clear tap wipes the grid once more.
            TextBox1.Focus()
        End If
        ' Each block clears only its own box and sets clrcounter to 1; the Integer field is zeroed
        ' along with the text so the save handler sees 0 for the cleared box.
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
    ''' Focus moving to any box, by tapping it or through the Next key, cancels a pending whole-grid
    ''' clear.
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
        ' Characters compare by code value, and "0" to "9" are consecutive, so this rejects every
        ' non-digit that is not a control character; setting Handled stops the box from receiving
        ' it.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Next key: moves focus one step along the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and back to 1.
    ''' With no box focused, focus stays where it is.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Needed because each Focus call changes which box reports Focused: after TextBox1 passes
        ' focus to TextBox2, the next check would see TextBox2 focused and move again. The flag
        ' limits each tap to one step.
        Dim done As Integer = 0
        If TextBox1.Focused And done = 0 Then
            TextBox2.Focus()
            done = 1
        End If
        If TextBox2.Focused And done = 0 Then
            TextBox3.Focus()
            done = 1
        End If
        If TextBox3.Focused And done = 0 Then
            TextBox4b.Focus()
            done = 1
        End If
        If TextBox4b.Focused And done = 0 Then
            TextBox5.Focus()
            done = 1
        End If
        If TextBox5.Focused And done = 0 Then
            TextBox6.Focus()
            done = 1
        End If
        If TextBox6.Focused And done = 0 Then
            TextBox7b.Focus()
            done = 1
        End If
        If TextBox7b.Focused And done = 0 Then
            TextBox8.Focus()
            done = 1
        End If
        If TextBox8.Focused And done = 0 Then
            TextBox9.Focus()
            done = 1
        End If
        ' Wraps from the last reps box back to the first set number, so the cycle has no end.
        If TextBox9.Focused And done = 0 Then
            TextBox1.Focus()
            done = 1
        End If
    End Sub

    ''' <summary>
    ''' Save key: ensures the database exists, copies the grid into one row per set, inserts the
    ''' three rows with a fixed user name, today's date and this sheet's exercise name, then asks
    ''' whether more sets will be entered.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Runs before the guard and outside the Try below, so an error while creating the file or
        ' table is not handled by the insert error message.
        Call CreateDatabase()
        ' While a save is in progress further taps are ignored; savecounter returns to 0 on a
        ' SqlCeException and after the closing prompt.
        If savecounter = 0 Then
            savecounter = 1
            ' Reads the Integer fields, not the box text. A box the keypad never touched holds 0,
            ' so an untouched set saves as set 0, weight 0, reps 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today has no time part, so every row saved on one day carries the same midnight
            ' timestamp.
            workout_date = Date.Today
            Dim ReturnValue As MsgBoxResult


            ' Every saved row stores this literal as its user name and the exercise text below;
            ' the exercise text is 20 characters, within the 35-character column.
            user_name = "xxx"
            thisexercise = "Bent-Knee Leg Raises"
            ' Declared outside the Try so the Finally block can reach it.
            Dim connection As SqlCeConnection = Nothing

            Try
                ' The connection is created here but opened only just before the first insert.
                connection = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                Dim command As SqlCeCommand = connection.CreateCommand()
                Dim command2 As SqlCeCommand = connection.CreateCommand()
                Dim command3 As SqlCeCommand = connection.CreateCommand()

                ' SQL Server CE matches ? placeholders by position, so the Add calls below must
                ' stay in the same order as the column list; the parameter names serve only to
                ' look parameters up when setting values.
                command.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' Sizes and types mirror the CREATE TABLE definition: nchar(30) user name,
                ' datetime date, nchar(35) exercise, and Int set, weight and reps.
                command.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                command.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                command.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                command.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                command.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                command.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                command.Parameters("user_name").Value = user_name
                command.Parameters("date").Value = workout_date
                command.Parameters("exercise").Value = thisexercise
                command.Parameters("set_number").Value = exSet1
                command.Parameters("weight").Value = exWeight1
                command.Parameters("reps").Value = exReps1

                ' Opened once; the second and third commands run on this same open connection
                ' without reopening it.
                connection.Open()
                command.ExecuteNonQuery()

                ' Second set's row, built the same way from exSet2, exWeight2 and exReps2. A
                ' failure in this insert leaves the first row in the table.
                command2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                command2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                command2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                command2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                command2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                command2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                command2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                command2.Parameters("user_name").Value = user_name
                command2.Parameters("date").Value = workout_date
                command2.Parameters("exercise").Value = thisexercise
                command2.Parameters("set_number").Value = exSet2
                command2.Parameters("weight").Value = exWeight2
                command2.Parameters("reps").Value = exReps2

                command2.ExecuteNonQuery()

                ' Third set's row from exSet3, exWeight3 and exReps3; all three rows of one save
                ' share user, date and exercise.
                command3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                command3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                command3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                command3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                command3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                command3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                command3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                command3.Parameters("user_name").Value = user_name
                command3.Parameters("date").Value = workout_date
                command3.Parameters("exercise").Value = thisexercise
                command3.Parameters("set_number").Value = exSet3
                command3.Parameters("weight").Value = exWeight3
                command3.Parameters("reps").Value = exReps3

                command3.ExecuteNonQuery()

            Catch CEx As SqlCeException
                ' A SqlCeException stops the inserts at the failing row. Rows already inserted
                ' stay, since no transaction wraps them. The error is shown and the save ends
                ' without the saved message.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & CEx.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                ' Reset before leaving so the next tap can retry. Exit Sub still runs the Finally
                ' block, which closes the connection.
                savecounter = 0
                Exit Sub
            Finally
                ' Checking State first allows this block to run whether the failure came before or
                ' after Open.
                If connection.State = ConnectionState.Open Then
                    connection.Close()
                End If
            End Try

            ' Shown after the Try block only when the inserts succeeded. Yes clears the grid
            ' for more sets. No hides the form. Cancel leaves the values in place, so saving again
            ' inserts the same three rows a second time.
            ReturnValue = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            ' Zeroes the Integer fields as well as the text, since the next save reads the fields;
            ' focus returns to the first set number ready for keypad entry.
            If ReturnValue = MsgBoxResult.Yes Then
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
            ' Hides rather than closes, so the form object and its field values remain available
            ' if the form is shown again.
            If ReturnValue = MsgBoxResult.No Then
                Me.Hide()
            End If
            ' Reached for every answer, including Cancel, so the sheet accepts another save tap
            ' afterwards.
            savecounter = 0
        End If
    End Sub

End Class
