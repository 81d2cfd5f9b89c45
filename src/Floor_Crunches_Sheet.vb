' Runs a data-entry form for one exercise, floor crunches, where three sets of set number, weight
' and reps are entered through an on-screen keypad of picture boxes and saved as three rows in a
' local SQL Server Compact database. Each digit picture appends its digit to whichever of the nine
' text boxes has focus and mirrors the result into a matching integer field. A next picture cycles
' focus through the boxes, and a clear picture empties one box or, on a second press, all of them,
' with clrcounter telling the two cases apart. The save picture first makes sure the database file
' and table exist, then copies the nine integer fields into per-set fields and inserts them over
' one connection. Menu handlers open other forms through instances kept in formTracker.
Imports System
Imports System.IO
Imports System.Data
Imports Microsoft.Win32
Imports System.data.common
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Partial Public Class Floor_Crunches_Sheet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'main sub
    Public Shared Sub Main()
        ' Entry point: runs the message loop with a new instance of this form as the main form.
        Application.Run(New Floor_Crunches_Sheet())
    End Sub

    'menu links
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Unlike the other menu handlers, an existing wizard is closed and replaced, so each click
        ' shows a fresh WorkoutWizard instead of reusing the old one.
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Creates the shaping form only when formTracker holds no instance yet, and later clicks show
    ''' that same instance again. The handlers below follow the same pattern, each with its own
    ''' formTracker field.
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
    ''' State for the clear picture: 1 means the last clear emptied only the focused box, so the
    ''' next clear press empties every box. Any digit press or any change of focus between boxes
    ''' sets it back to 0.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' While this is 1 the save handler does nothing. It goes back to 0 when a save finishes or
    ''' fails.
    ''' </summary>
    Private savecounter As Integer = 0
    ''' <summary>
    ''' Integer copies of the nine boxes, written by the digit and clear handlers and by the Yes
    ''' branch after a save; the save reads these fields, not the box text. Boxes 1 to 3 hold set
    ''' one's set number, weight and reps, 4b to 6 hold set two's, and 7b to 9 hold set three's.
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
    ''' These three are filled just before a save and are shared by all three inserted rows.
    ''' </summary>
    Private user_name As String
    Private workout_date As Date
    Private thisexercise As String

    ''' <summary>
    ''' Per-set values the save copies from the text box fields; each line of three becomes one
    ''' inserted row.
    ''' </summary>
    Private exSet1, exWeight1, exReps1 As Integer
    Private exSet2, exWeight2, exReps2 As Integer
    Private exSet3, exWeight3, exReps3 As Integer

    Private Sub Floor_Crunches_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Focuses the first box so the first keypad digit lands in set one's set number.
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Creates the database file and the Workout_ppc table only when the file is absent. When the
    ''' file exists nothing else is checked, so an existing file must already hold the table for the
    ''' inserts to work.
    ''' </summary>
    Private Sub CreateDatabase()
        If System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then
        Else
            Dim strDBPath As String = "data source=\My Documents\pww_dbase.sdf"
            Dim ce As New SqlCeEngine(strDBPath)
            Dim sqlcString As String
            Dim sqlcCommand As SqlCeCommand
            ' The engine creates the empty file and is disposed before a separate connection opens
            ' that file to add the table.
            ce.CreateDatabase()
            ce.Dispose()
            Dim CN As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            ' The Finally closes the connection even if creating the table throws; the exception
            ' still propagates out of this method.
            Try
                CN.Open()
                ' exercise_id is an identity starting at 0 and counting by 1, so the first row
                ' saved gets 0. The inserts on this form fill neither it nor comment, so comment
                ' stays null. The text columns are fixed-width nchar, so names are padded to 30
                ' and 35 characters.
                sqlcString = "CREATE TABLE Workout_ppc " & "(exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
                    "user_name nchar(30)," & "date datetime," & "exercise nchar(35)," & "set_number int," & _
                               "weight int," & "reps int," & "comment nchar(255))"
                sqlcCommand = New SqlCeCommand(sqlcString, CN)
                sqlcCommand.CommandType = CommandType.Text
                sqlcCommand.ExecuteNonQuery()
            Finally
                CN.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Appends 1 to the focused box and stores the result in that box's integer field. The text is
    ''' compared with 10000 as a number, so a value that would pass 10000 restarts at the pressed
    ''' digit: "999" becomes "9991" and is kept, while "1000" becomes "10001", which is over the
    ''' limit and is replaced by "1". An empty box simply becomes "1".
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit entered between two clear presses cancels the pending clear-all.
        clrcounter = 0
        ' Each box is tested in turn, and only the one holding focus matches.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "1"
            ' VB converts the text to a number for this test, so values up to and including 10000
            ' are kept.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The text is converted implicitly to Integer and kept in textbox1Value, which the
            ' save reads later.
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "1"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "1"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "1"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "1"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "1"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "1"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Same rules as the digit 1 handler, with 2: "5000" becomes "50002", which exceeds 10000, so
    ''' the box restarts at "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "2"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "2"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "2"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "2"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "2"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "2"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "2"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Appends 3 by the same rules: "333" becomes "3333", still under the limit, so it is kept and
    ''' stored as 3333.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "3"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "3"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "3"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "3"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "3"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "3"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "3"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Appends 4: a box at "1000" would become "10004" and reset to "4", while "100" becomes "1004"
    ''' and is kept.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "4"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "4"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "4"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "4"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "4"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "4"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "4"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Appends 5. A value is kept only while it is at most 10000, so "9999" can't grow further:
    ''' "99995" restarts at "5".
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "5"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "5"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "5"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "5"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "5"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "5"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "5"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Appends 6: "2000" becomes "20006" and restarts at "6", while "20" becomes "206" and is
    ''' stored as 206.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "6"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "6"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "6"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "6"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "6"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "6"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "6"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Appends 7. The reset test sees the whole new value, so "9999" becomes "99997", exceeds 10000
    ''' and restarts at "7".
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "7"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "7"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "7"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "7"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "7"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "7"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "7"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Appends 8: starting from an empty box, three presses give "8", "88" and "888", and each is
    ''' stored in the box's field as it is built.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "8"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "8"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "8"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "8"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "8"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "8"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "8"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Appends 9: "1000" followed by 9 gives "10009", which is over 10000, so the box shows "9" and
    ''' its field holds 9.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "9"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "9"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "9"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "9"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "9"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "9"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "9"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Appends 0. "1000" becomes "10000", which is not greater than the limit and is kept; this is
    ''' the only way the keypad reaches 10000. From "10000" any further digit resets the box.
    ''' Leading zeros stay in the text, so "0" then "5" shows "05" and stores 5.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "0"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "0"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "0"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "0"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "0"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "0"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "0"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Clear with two stages. The first press empties only the focused box and sets clrcounter to
    ''' 1. A second press with no digit and no focus change in between enters the first block,
    ''' empties all nine boxes and their fields, and returns focus to TextBox1.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' The clear-all branch runs before the single-box checks below.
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
            ' Once TextBox1 holds focus, the TextBox1 check below also matches and sets clrcounter
            ' back to 1, so another immediate press clears all the boxes again.
            TextBox1.Focus()
        End If
        ' Single-box clear: the focused box becomes empty, its field becomes 0, and the next press
        ' is set to clear everything.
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

    Private Sub TextBox1_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        ' Moving to another box cancels a pending clear-all, so the first clear in the newly
        ' focused box empties only that box. The handlers for the other eight boxes do the same.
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
        ' Characters are compared by code, so '5' passes, 'a' or '-' is swallowed, and backspace
        ' passes through the control-character test.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and wraps from 9 back
    ''' to 1. If no box has focus, nothing happens.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' focusflag stops the chain after one move: once TextBox1 hands focus to TextBox2, the
        ' next test would see TextBox2 focused and move again without this flag.
        Dim focusflag As Integer = 0
        If TextBox1.Focused = True And focusflag = 0 Then
            TextBox2.Focus()
            focusflag = 1
        End If
        If TextBox2.Focused = True And focusflag = 0 Then
            TextBox3.Focus()
            focusflag = 1
        End If
        If TextBox3.Focused = True And focusflag = 0 Then
            TextBox4b.Focus()
            focusflag = 1
        End If
        If TextBox4b.Focused = True And focusflag = 0 Then
            TextBox5.Focus()
            focusflag = 1
        End If
        If TextBox5.Focused = True And focusflag = 0 Then
            TextBox6.Focus()
            focusflag = 1
        End If
        If TextBox6.Focused = True And focusflag = 0 Then
            TextBox7b.Focus()
            focusflag = 1
        End If
        If TextBox7b.Focused = True And focusflag = 0 Then
            TextBox8.Focus()
            focusflag = 1
        End If
        If TextBox8.Focused = True And focusflag = 0 Then
            TextBox9.Focus()
            focusflag = 1
        End If
        If TextBox9.Focused = True And focusflag = 0 Then
            TextBox1.Focus()
            focusflag = 1
        End If

    End Sub

    ''' <summary>
    ''' Saves the three sets as three rows in Workout_ppc, then asks whether more sets follow.
    ''' Values come from the integer fields, so a set whose boxes were never filled is saved with 0
    ''' for each value. Only SqlCeException is caught.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Runs on every save so the file and table exist before the connection opens; it does
        ' nothing when the file is already there.
        CreateDatabase()
        ' Guard: nothing happens while savecounter is 1.
        If savecounter = 0 Then
            savecounter = 1
            Dim response As Microsoft.VisualBasic.MsgBoxResult
            ' Boxes 1 to 3 go to set one, 4b to 6 to set two, and 7b to 9 to set three, each as
            ' set number, weight and reps.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today has no time part, so every set saved on one day gets the same date value,
            ' midnight of that day.
            workout_date = Date.Today
            ' A fixed literal user name and exercise label are written into every row.
            user_name = "xxx"
            thisexercise = "Floor Crunches"
            Dim cn As SqlCeConnection = Nothing
            Try
                cn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' Three commands from the same connection, one per set; they differ only in their
                ' set, weight and reps values.
                Dim query As SqlCeCommand = cn.CreateCommand()
                Dim query2 As SqlCeCommand = cn.CreateCommand()
                Dim query3 As SqlCeCommand = cn.CreateCommand()
                ' The ? markers are positional, so parameters bind in the order they are added,
                ' matching the column list. The names are used only to look the parameters up when
                ' setting values.
                query.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The sizes 30 and 35 match the nchar widths CreateDatabase declares for these
                ' columns.
                query.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                query.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                query.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                query.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                query.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                query.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                query.Parameters("user_name").Value = user_name
                query.Parameters("date").Value = workout_date
                query.Parameters("exercise").Value = thisexercise
                query.Parameters("set_number").Value = exSet1
                query.Parameters("weight").Value = exWeight1
                query.Parameters("reps").Value = exReps1
                ' The connection opens only after the first command is fully built, and it stays
                ' open for all three inserts.
                cn.Open()
                query.ExecuteNonQuery()

                ' Each insert stands on its own, so if this one throws, set one's row stays in the
                ' table.
                query2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                query2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                query2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                query2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                query2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                query2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                query2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                query2.Parameters("user_name").Value = user_name
                query2.Parameters("date").Value = workout_date
                query2.Parameters("exercise").Value = thisexercise
                query2.Parameters("set_number").Value = exSet2
                query2.Parameters("weight").Value = exWeight2
                query2.Parameters("reps").Value = exReps2
                query2.ExecuteNonQuery()

                ' Third set, built the same way as the first two.
                query3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                query3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                query3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                query3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                query3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                query3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                query3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                query3.Parameters("user_name").Value = user_name
                query3.Parameters("date").Value = workout_date
                query3.Parameters("exercise").Value = thisexercise
                query3.Parameters("set_number").Value = exSet3
                query3.Parameters("weight").Value = exWeight3
                query3.Parameters("reps").Value = exReps3
                query3.ExecuteNonQuery()


            Catch ex As SqlCeException
                ' On a database error the message is shown, the guard is released and the method
                ' returns before the prompt, so the boxes keep their values for another try.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' Closes only if Open was reached; a failure before cn.Open leaves the connection
                ' closed.
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If

            End Try
            ' Yes clears the boxes for the next sets, No hides the form, and Cancel leaves
            ' everything as it is.
            response = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")

            If response = MsgBoxResult.Yes Then
                ' Resets both the text and the fields, so the next save does not repeat these
                ' values, and puts focus back on set one.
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
                ' Hides rather than closes, so this instance and its current values remain.
                Me.Hide()
            End If
            ' Releases the guard after every save that reaches the prompt, whatever the answer.
            savecounter = 0
        End If

    End Sub

End Class
