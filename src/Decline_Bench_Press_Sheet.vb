' Lets the user record three sets of decline bench press, each given as a set number, a weight and
' a rep count, and saves them as three rows in a local SQL Server Compact database. The user
' enters values by tapping picture-box keypad images. Each digit image appends to whichever of the
' nine text boxes has the focus and copies that box's value into a matching integer field. A next
' image moves the focus around the boxes, and a clear image empties one box, or all nine on a
' second press in a row. The save image creates the database file and table on first use, copies
' the nine integer fields into the record fields, inserts one row per set over a single
' connection, and then asks whether more sets follow. The menu handlers open other forms through
' shared references held by formTracker.
Imports System.Data.Sqlclient
Imports System.Data.SqlServerCe
Imports System.IO

''' <summary>
''' Main below shows this form at startup. All entry state is kept in instance fields, so a new
''' instance starts with empty boxes and every value at 0.
''' </summary>
Public Class Decline_Bench_Press_Sheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Integer copies of the nine boxes; the save handler reads these, not the text. Boxes 1 to 3
    ''' hold the set number, weight and reps of the first row, 4b to 6 the second row, and 7b to 9
    ''' the third. Only the keypad and clear handlers update them. Typing straight into a box
    ''' changes its text but leaves the matching field as it was until the next keypad press in that
    ''' box.
    ''' </summary>
    Private textbox1Value, textbox2Value, textbox3Value, textbox4bValue, textbox5Value, textbox6Value, textbox7bValue, textbox8Value, textbox9Value As Integer
    ''' <summary>
    ''' State of the clear image: 1 means the last clear press emptied the focused box, so the next
    ''' clear press empties all nine. Any digit press, or any box gaining the focus, sets it back to
    ''' 0.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while a save is running and back to 0 when the save ends normally or with a
    ''' SqlCeException. The save handler does nothing while it is 1.
    ''' </summary>
    Private savecounter As Integer = 0

    'These are the fields for the record:
    Private user_name As String
    ''' <summary>
    ''' Set to Date.Today on each save. Its time part is therefore midnight, and every row saved on
    ''' the same day carries the same date value.
    ''' </summary>
    Private workout_date As DateTime
    Private thisexercise As String
    ''' <summary>
    ''' The nine exSet, exWeight and exReps fields are snapshots of the integer fields, taken at the
    ''' start of a save. The three inserts send them as set_number, weight and reps.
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
    ''' InitializeComponent builds the designer controls. It must run first, because every handler
    ''' and the Load event use the text boxes and picture boxes it creates.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Entry point: Application.Run shows a new sheet and keeps the message loop running until that
    ''' form closes.
    ''' </summary>
    Shared Sub Main()
        Application.Run(New Decline_Bench_Press_Sheet)
    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, this one closes an existing wizard and replaces it. Each
    ''' click therefore shows a newly constructed WorkoutWizard instead of one that kept earlier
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
    ''' The same pattern is used by this handler and those below. formTracker holds one reference
    ''' per form, and a form is constructed only when its reference is Nothing. Later clicks show
    ''' that same instance again, with whatever state it kept.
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
    ''' Putting the focus in the first box at once gives the keypad a target. Every keypad handler
    ''' acts only on the focused box, so presses made while no box has the focus change nothing.
    ''' </summary>
    Private Sub Decline_Bench_Press_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()

    End Sub
    ''' <summary>
    ''' Called at the start of every save. The whole body is skipped once the database file exists,
    ''' so the table is created only together with a new file. An existing file is used as it is,
    ''' whether or not it holds the table.
    ''' </summary>
    Private Sub CreateDatabase()
        ' These are device paths under \My Documents with no drive letter. This check, both
        ' connection strings here and the one in the save handler must all name the same file.
        If Not (File.Exists("\My Documents\pww_dbase.sdf")) Then
            ' SqlCeEngine writes the empty database file. It is disposed before a separate
            ' connection opens the new file to add the table.
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            engine.Dispose()
            Dim connection As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                ' If Open or CREATE TABLE fails, the empty file made above stays on disk. Later
                ' calls then skip this method because the file exists.
                connection.Open()
                ' exercise_id is an identity column that starts at 0 and steps by 1, so the first
                ' row saved gets id 0, the next gets 1, and so on. The inserts in this form never
                ' name it or the comment column, so comment stays null in every row they write.
                Dim command_definition As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim command As New SqlCeCommand(command_definition, connection)
                command.CommandType = CommandType.Text
                command.ExecuteNonQuery()
            Finally
                connection.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 1. Every digit handler follows the same steps: append the digit to the focused
    ''' box, start the box over at that digit if the result exceeds 10000, then store the box's
    ''' value in its integer field. This relies on the text box keeping the focus while the image is
    ''' tapped. Because DoubleClick is handled too, a quick second tap reported as a double-click
    ''' still enters a digit.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit press cancels a pending clear-all, so a clear press after it empties only the
        ' focused box.
        clrcounter = 0
        ' Only one control holds the focus at a time, so at most one of these nine blocks runs per
        ' press.
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The text is compared with an Integer, so VB converts it to a number first. For
            ' example, a box showing 1000 becomes 10001 after a press of 1; that exceeds 10000, so
            ' the box restarts as 1. The text is never empty at this point, because a digit was
            ' just appended.
            If (TextBox1.Text) > 10000 Then
                TextBox1.Text = "1"
            End If
            ' After the check above, the text is either at most 10000 or a single digit, so it
            ' fits an Integer. Leading zeros are dropped in the field, so text 007 gives 7.
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "1"
            If (TextBox2.Text) > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "1"
            If (TextBox3.Text) > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If (TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "1"
            If (TextBox5.Text) > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "1"
            If (TextBox6.Text) > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If (TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "1"
            If (TextBox8.Text) > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "1"
            If (TextBox9.Text) > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Keypad digit 2, with the same steps as the digit 1 handler.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "2"
            ' Example: 5000 followed by 2 gives 50002, which exceeds 10000, so the box restarts as
            ' 2 and its field becomes 2.
            If (TextBox1.Text) > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "2"
            If (TextBox2.Text) > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "2"
            If (TextBox3.Text) > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If (TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "2"
            If (TextBox5.Text) > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "2"
            If (TextBox6.Text) > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If (TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "2"
            If (TextBox8.Text) > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "2"
            If (TextBox9.Text) > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 3, with the same steps as the digit 1 handler.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "3"
            ' Example: 999 followed by 3 gives 9993, which is under the limit, so the text stays
            ' and the field becomes 9993.
            If (TextBox1.Text) > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "3"
            If (TextBox2.Text) > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "3"
            If (TextBox3.Text) > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If (TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "3"
            If (TextBox5.Text) > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "3"
            If (TextBox6.Text) > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If (TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "3"
            If (TextBox8.Text) > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "3"
            If (TextBox9.Text) > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 4, with the same steps as the digit 1 handler.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "4"
            ' Example: 1000 followed by 4 gives 10004, just over the limit, so the box shows only
            ' 4.
            If (TextBox1.Text) > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "4"
            If (TextBox2.Text) > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "4"
            If (TextBox3.Text) > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If (TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "4"
            If (TextBox5.Text) > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "4"
            If (TextBox6.Text) > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If (TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "4"
            If (TextBox8.Text) > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "4"
            If (TextBox9.Text) > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 5, with the same steps as the digit 1 handler.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "5"
            ' Example: an empty box tapped with 5 becomes 5, and tapped again becomes 55. Neither
            ' value reaches the limit.
            If (TextBox1.Text) > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "5"
            If (TextBox2.Text) > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "5"
            If (TextBox3.Text) > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If (TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "5"
            If (TextBox5.Text) > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "5"
            If (TextBox6.Text) > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If (TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "5"
            If (TextBox8.Text) > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "5"
            If (TextBox9.Text) > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 6, with the same steps as the digit 1 handler.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "6"
            ' Example: 9999 followed by 6 is 99996, which is over 10000, so the box restarts at 6
            ' and never holds that five-digit value.
            If (TextBox1.Text) > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "6"
            If (TextBox2.Text) > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "6"
            If (TextBox3.Text) > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If (TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "6"
            If (TextBox5.Text) > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "6"
            If (TextBox6.Text) > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If (TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "6"
            If (TextBox8.Text) > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "6"
            If (TextBox9.Text) > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 7, with the same steps as the digit 1 handler.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "7"
            ' Example: text 12 typed on the device keys, then 7 tapped here, gives 127. The field
            ' becomes 127, which also brings the field up to date with the typed digits.
            If (TextBox1.Text) > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "7"
            If (TextBox2.Text) > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "7"
            If (TextBox3.Text) > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If (TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "7"
            If (TextBox5.Text) > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "7"
            If (TextBox6.Text) > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If (TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "7"
            If (TextBox8.Text) > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "7"
            If (TextBox9.Text) > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 8, with the same steps as the digit 1 handler.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "8"
            ' Example: 800 followed by 8 gives 8008, which is under the limit and kept as it is.
            If (TextBox1.Text) > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "8"
            If (TextBox2.Text) > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "8"
            If (TextBox3.Text) > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If (TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "8"
            If (TextBox5.Text) > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "8"
            If (TextBox6.Text) > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If (TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "8"
            If (TextBox8.Text) > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "8"
            If (TextBox9.Text) > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 9, with the same steps as the digit 1 handler.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "9"
            ' Example: 1200 followed by 9 gives 12009, so the box restarts at 9.
            If (TextBox1.Text) > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "9"
            If (TextBox2.Text) > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "9"
            If (TextBox3.Text) > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If (TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "9"
            If (TextBox5.Text) > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "9"
            If (TextBox6.Text) > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If (TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "9"
            If (TextBox8.Text) > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "9"
            If (TextBox9.Text) > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 0, with the same steps as the digit 1 handler. Appending 0 is how a box can
    ''' reach the limit exactly.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "0"
            ' Example: 1000 followed by 0 gives 10000, which is not greater than 10000 and is
            ' kept. One more 0 gives 100000, and the box restarts at 0.
            If (TextBox1.Text) > 10000 Then
                TextBox1.Text = "0"
            End If
            ' A leading 0 stays in the text: 0 followed by 5 shows 05 while the field holds 5.
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "0"
            If (TextBox2.Text) > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "0"
            If (TextBox3.Text) > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If (TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "0"
            If (TextBox5.Text) > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "0"
            If (TextBox6.Text) > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If (TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "0"
            If (TextBox8.Text) > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "0"
            If (TextBox9.Text) > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Clear image, which works in two steps. The first press empties only the focused box and arms
    ''' clrcounter. A second press in a row, with no digit press and no focus change in between,
    ''' empties all nine boxes and sets their fields to 0.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' Second press: every box and field is emptied, clrcounter drops to 0, and the focus
        ' returns to the first box, which also runs that box's GotFocus handler.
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
            ' The per-box checks below still run after this. If TextBox1 now has the focus, its
            ' block empties it again and sets clrcounter back to 1, so another press clears all
            ' nine once more.
            TextBox1.Focus()
        End If
        ' First press: empty the focused box and arm the clear-all. If no box has the focus, none
        ' of these blocks changes anything.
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
    ''' Moving to any box cancels an armed clear-all, so two clear presses empty everything only
    ''' when they come in a row in the same box. Each of the nine GotFocus handlers below does the
    ''' same.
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
        ' Setting Handled drops the key before the box inserts it. Char.IsControl lets backspace
        ' and similar keys through, so typing can still shorten or empty a box.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next image: moves the focus to the following box in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9,
    ''' and from 9 back to 1. If no box has the focus, nothing moves.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Guard flag. After TextBox1 passes the focus to TextBox2, TextBox2.Focused is already
        ' true when its own check runs, so without this flag one press would run down the whole
        ' chain. Example: the focus moves from TextBox3 to TextBox4b, and the flag then stops the
        ' TextBox4b block from passing it on to TextBox5.
        Dim textfocused As Integer = 0
        If TextBox1.Focused And textfocused = 0 Then
            TextBox2.Focus()
            textfocused = 1
        End If
        If TextBox2.Focused And textfocused = 0 Then
            TextBox3.Focus()
            textfocused = 1
        End If
        If TextBox3.Focused And textfocused = 0 Then
            TextBox4b.Focus()
            textfocused = 1
        End If
        If TextBox4b.Focused And textfocused = 0 Then
            TextBox5.Focus()
            textfocused = 1
        End If
        If TextBox5.Focused And textfocused = 0 Then
            TextBox6.Focus()
            textfocused = 1
        End If
        If TextBox6.Focused And textfocused = 0 Then
            TextBox7b.Focus()
            textfocused = 1
        End If
        If TextBox7b.Focused And textfocused = 0 Then
            TextBox8.Focus()
            textfocused = 1
        End If
        If TextBox8.Focused And textfocused = 0 Then
            TextBox9.Focus()
            textfocused = 1
        End If
        ' The last box wraps to the first. When TextBox8 has just passed the focus here, the flag
        ' stops this block from moving it on again.
        If TextBox9.Focused And textfocused = 0 Then
            TextBox1.Focus()
            textfocused = 1
        End If

    End Sub

    ''' <summary>
    ''' Save image: writes one row per set, three rows in all, whatever the boxes hold. A box never
    ''' filled through the keypad contributes 0. After a successful save, the user chooses to enter
    ''' more sets, leave the sheet, or stay with the current values.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' This call sits outside the Try below, so any exception from creating the file or table
        ' leaves this handler before savecounter is set.
        CreateDatabase()
        ' savecounter stays 1 until the inserts and the follow-up question are finished. A save
        ' press handled during that time does nothing.
        If savecounter = 0 Then
            savecounter = 1
            ' Snapshot of the fields: boxes 1 to 3 become the first row, 4b to 6 the second, and
            ' 7b to 9 the third. Example: boxes holding 1, 60 and 10 give a first row with
            ' set_number 1, weight 60 and reps 10.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value

            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value

            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            workout_date = Date.Today
            Dim response As MsgBoxResult
            Dim param_date As DateTime = workout_date
            ' Every row is saved under this fixed user name and the exercise name set next. The
            ' 19-character exercise name fits the nchar(35) column.
            user_name = "xxx"
            thisexercise = "Decline Bench Press"

            'Insert set 1: NOTE - to add a new record you leave out the exercise_id field
            '                     The exercise_id field will automatically be populated.
            Dim myconnection1 As SqlCeConnection = Nothing
            ' The three inserts share one connection and no transaction. If one raises
            ' SqlCeException, the rows already written stay, the rest are skipped, and the
            ' user is told the save failed. Other exception types are not caught here.
            Try
                ' Create the database connection
                myconnection1 = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                ' Instantiate a command object for each set
                Dim cmd1 As SqlCeCommand = myconnection1.CreateCommand
                ' CreateCommand ties each command to myconnection1. The commands can be created
                ' before Open because nothing runs until ExecuteNonQuery.
                Dim cmd2 As SqlCeCommand = myconnection1.CreateCommand
                Dim cmd3 As SqlCeCommand = myconnection1.CreateCommand
                ' The question marks are positional, bound in the order the parameters are added.
                ' The Add calls must therefore follow the column list user_name, date, exercise,
                ' set_number, weight, reps. The names are used only to look up each parameter when
                ' its value is set.
                cmd1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' Add the parameters.
                cmd1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                ' The NChar sizes match the table's nchar(30) and nchar(35) columns, and the other
                ' types match its datetime and int columns.
                cmd1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                ' Now set the parameter values to the new record values.
                cmd1.Parameters("user_name").Value = user_name
                ' All three rows get the same user, date and exercise; only set_number, weight and
                ' reps differ between them.
                cmd1.Parameters("date").Value = workout_date
                cmd1.Parameters("exercise").Value = thisexercise
                cmd1.Parameters("set_number").Value = exSet1
                cmd1.Parameters("weight").Value = exWeight1
                cmd1.Parameters("reps").Value = exReps1
                ' Open the database connection
                myconnection1.Open()
                ' The connection is opened here, after cmd1 is fully set up, and stays open for
                ' cmd2 and cmd3.
                cmd1.ExecuteNonQuery()

                ' Insert set 2
                cmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' Add the parameters.
                cmd2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                ' Same parameter list and order as cmd1. Each command has its own parameter
                ' collection, so the list is built once per command.
                cmd2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                ' Now set the parameter values to the new record values 
                cmd2.Parameters("user_name").Value = user_name
                cmd2.Parameters("date").Value = workout_date
                cmd2.Parameters("exercise").Value = thisexercise
                cmd2.Parameters("set_number").Value = exSet2
                cmd2.Parameters("weight").Value = exWeight2
                cmd2.Parameters("reps").Value = exReps2

                ' Runs on the connection opened for cmd1, so no further Open call is needed.
                cmd2.ExecuteNonQuery()

                ' Insert set 3
                cmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' Add the parameters.
                cmd3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                ' Now set the parameter values to the new record values 
                cmd3.Parameters("user_name").Value = user_name
                cmd3.Parameters("date").Value = workout_date
                cmd3.Parameters("exercise").Value = thisexercise
                cmd3.Parameters("set_number").Value = exSet3
                cmd3.Parameters("weight").Value = exWeight3
                cmd3.Parameters("reps").Value = exReps3

                ' Third and last row. Reaching the end of the Try means all three rows were
                ' written.
                cmd3.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' The message adds the engine's own error text. savecounter is reset so that save
                ' can be pressed again. Exit Sub skips the follow-up question, and the Finally
                ' block still runs.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' Close the connection.
                If myconnection1.State = ConnectionState.Open Then
                    myconnection1.Close()
                End If
            End Try

            ' YesNoCancel with the first button as the default, so Yes is preselected. No answer
            ' changes the rows already stored.
            response = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton1, "Workout Wizard")
            ' Yes: empty all nine boxes and their fields, and return the focus to the first box,
            ' ready for the next three sets.
            If response = MsgBoxResult.Yes Then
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
            ' No: the form is hidden rather than closed, so the instance and its box contents
            ' remain. Cancel does neither and leaves the entered values on screen.
            If response = MsgBoxResult.No Then
                Me.Hide()
            End If
            ' Reached after every answer, so the next save press is accepted.
            savecounter = 0
        End If

    End Sub
End Class
