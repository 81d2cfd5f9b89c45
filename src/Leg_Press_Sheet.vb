' Runs a leg press logging screen with nine numeric boxes, laid out as three sets of set number,
' weight and reps, which are filled by tapping picture-box keypad buttons and then written to a
' local SQL Server Compact database. Each digit button appends to whichever box has focus and
' copies the new number into a matching integer field. A next button moves focus round the boxes,
' and a clear button empties one box, or all of them on a second tap in a row. The clrcounter
' field links the clear button to the digit and focus handlers, which reset it, so only two clear
' taps with nothing between them wipe the whole sheet. Saving first makes sure the database file
' and table exist, then inserts one row per set from the integer fields and asks whether to start
' over, leave the screen or keep the values.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Partial Public Class Leg_Press_Sheet

    ''' <summary>
    ''' The base form is constructed before InitializeComponent creates the text boxes and picture
    ''' boxes that every handler below reads.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

    '*****************************************************
    ' global variables
    '*****************************************************

    Dim textbox1Value As Integer
    ''' <summary>
    ''' Together with textbox1Value above, these fields hold the integer last written into each box
    ''' by a keypad or clear handler. Saving reads these fields rather than the box text, so a box
    ''' counts as 0 until one of those handlers has set it.
    ''' </summary>
    Dim textbox2Value As Integer
    Dim textbox3Value As Integer
    Dim textbox4bValue As Integer
    Dim textbox5Value As Integer
    Dim textbox6Value As Integer
    Dim textbox7bValue As Integer
    Dim textbox8Value As Integer
    Dim textbox9Value As Integer
    ''' <summary>
    ''' Only a single-box clear sets this to 1. Any digit tap, or any of the nine boxes gaining
    ''' focus, sets it back to 0, so a 1 at the next clear tap means the previous action was a clear
    ''' on the same box.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Holds 1 while a save is in progress. The save handler only runs its body when this is 0, and
    ''' it sets it back to 0 after a caught database error and after the closing prompt.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' Filled with a fixed value when saving and written into every inserted row.
    ''' </summary>
    Dim user_name As String
    ''' <summary>
    ''' Set to Date.Today when saving, so all three rows from one save share the same date with no
    ''' time of day.
    ''' </summary>
    Dim workout_date As Date
    ''' <summary>
    ''' Exercise name stored in every row and shown in both save messages.
    ''' </summary>
    Dim thisexercise As String
    ''' <summary>
    ''' Each exSet/exWeight/exReps triple is a copy of three integer fields taken at the start of a
    ''' save and becomes one inserted row. This first triple comes from TextBox1, TextBox2 and
    ''' TextBox3.
    ''' </summary>
    Dim exSet1 As Integer
    Dim exWeight1 As Integer
    Dim exReps1 As Integer
    ''' <summary>
    ''' The second triple comes from TextBox4b, TextBox5 and TextBox6.
    ''' </summary>
    Dim exSet2 As Integer
    Dim exWeight2 As Integer
    Dim exReps2 As Integer
    ''' <summary>
    ''' The third triple comes from TextBox7b, TextBox8 and TextBox9.
    ''' </summary>
    Dim exSet3 As Integer
    Dim exWeight3 As Integer
    Dim exReps3 As Integer
    '*****************************************************
    ' Sub Main
    '*****************************************************

    Shared Sub Main()
        ' Starts the message loop with a new instance of this sheet, and the loop ends when that
        ' form is closed.
        Application.Run(New Leg_Press_Sheet)
    End Sub

    '*****************************************************
    'Menu selection click events show various forms
    '*****************************************************
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' An existing wizard is closed and replaced rather than shown again, so this menu item
        ' opens a fresh wizard instance each time.
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub
    ''' <summary>
    ''' The form is created on first use, and later calls show the same instance again, so its
    ''' contents are kept between visits. The handlers below for the other menu items follow the
    ''' same create-once pattern with their own form variables.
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

    Private Sub Leg_Press_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Focus starts on the first box because the keypad handlers only write into a box that
        ' currently has focus. With no box focused, a digit tap changes nothing.
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Makes sure the database exists before a save. When the file is missing, it creates an empty
    ''' database with SqlCeEngine and then adds the Workout_ppc table over a new connection. When
    ''' the file already exists nothing is done, so the table is only created together with a new
    ''' file.
    ''' </summary>
    Private Sub CreateDatabase()

        ' The save handler builds its own connection string with this same path, so the two must
        ' be changed together.
        Dim filePath As String = "\My Documents\pww_dbase.sdf"
        If System.IO.File.Exists(filePath) = False Then

            ' Here you should create the data file.
            Dim eng As System.Data.SqlServerCe.SqlCeEngine = New SqlCeEngine("data source=" & filePath)
            ' The engine writes the empty database file and is disposed before a connection to
            ' that file is opened.
            eng.CreateDatabase()
            eng.Dispose()
            Dim conn As SqlCeConnection = New SqlCeConnection("Data Source=" & filePath)
            ' The Finally closes the connection even if table creation throws. The exception
            ' itself is not caught here and propagates out of the save handler, so no rows are
            ' inserted in that case.
            Try
                conn.Open()
                ' exercise_id is an identity starting at 0 and rising by 1, so the first row ever
                ' saved gets id 0. The inserts never supply it or comment, so comment stays null.
                ' The nchar columns are fixed length, so shorter names and exercise text are
                ' stored padded with spaces.
                Dim sqlCmd As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim cmd As SqlCeCommand = New SqlCeCommand(sqlCmd, conn)
                cmd.CommandType = System.Data.CommandType.Text
                cmd.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Digit 1 key of the on-screen keypad. It appends '1' to whichever of the nine boxes has focus
    ''' and refreshes that box's integer field. Click and DoubleClick are both handled so two quick
    ''' taps enter two digits instead of one. The checks rely on the text box keeping focus while
    ''' the picture box is tapped.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit entry breaks a clear sequence, so the next tap on the clear key only empties
        ' the focused box.
        clrcounter = 0

        ' Each box is tested on its own rather than in an ElseIf chain. Only one control can have
        ' focus at a time, so at most one of these blocks runs per tap.
        If TextBox1.Focused = True Then
            ' Appending text builds the number digit by digit: with '25' in the box, a tap gives
            ' '251'.
            TextBox1.Text = TextBox1.Text + "1"
            ' An entry above 10000 restarts at the digit just tapped. For example '1000' followed
            ' by 1 gives '10001', which exceeds the limit and becomes '1'. This keeps every box at
            ' 10000 or below, well inside Integer range for the CInt that follows.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The save handler stores this integer copy rather than the text, so it has to be
            ' refreshed after every change to the box.
            textbox1Value = CInt(TextBox1.Text)

        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "1"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)

        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "1"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "1"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "1"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "1"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "1"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 2 key. It uses the same append, cap and copy steps as the 1 key, with '2' as both the
    ''' appended digit and the restart value.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "2"
            ' For example '5000' plus '2' is '50002', which is above 10000, so the box restarts at
            ' '2'.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)

        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "2"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)

        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "2"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "2"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "2"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "2"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "2"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 3 key, following the same pattern. Tapping it twice on an empty box gives '33' and a
    ''' field value of 33.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "3"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)

        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "3"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "3"
            End If

            textbox2Value = CInt(TextBox2.Text)

        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "3"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "3"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "3"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "3"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "3"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 4 key, following the same pattern. '999' plus '4' gives '9994', which is under the cap
    ''' and kept.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "4"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)

        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "4"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)

        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "4"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "4"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "4"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "4"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "4"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 5 key, following the same pattern. It also resets clrcounter, so a clear tap after it
    ''' starts a new clear sequence.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "5"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)

        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "5"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "5"
            End If

            textbox2Value = CInt(TextBox2.Text)

        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "5"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "5"
            End If

            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "5"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "5"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "5"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "5"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 6 key, following the same pattern. '2000' plus '6' gives '20006', which is above
    ''' 10000, so the box becomes '6'.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "6"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)

        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "6"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)

        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "6"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "6"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "6"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "6"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "6"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 7 key, following the same pattern with '7' as the appended and restart digit.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "7"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)

        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "7"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)

        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "7"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "7"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "7"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "7"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "7"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 8 key, following the same pattern. Only the focused box and its own field change; the
    ''' other eight keep their values.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "8"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)

        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "8"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)

        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "8"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "8"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "8"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "8"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "8"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 9 key, following the same pattern. '1111' plus '9' gives '11119', which resets the box
    ''' to '9'.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "9"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)

        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "9"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)

        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "9"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "9"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "9"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "9"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "9"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 0 key. Tapped into an empty box it gives '0' and value 0, and later digits follow that
    ''' zero, so '05' is read by CInt as 5.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "0"
            ' '1000' plus '0' is exactly 10000 and is kept, because the test is strictly greater
            ' than. Another 0 gives '100000', which resets the box to '0'.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)

        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "0"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)

        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "0"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "0"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "0"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "0"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "0"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub


    ''' <summary>
    ''' Clear key with two levels. A first tap empties only the focused box and sets clrcounter to
    ''' 1. A second tap, with no digit tap and no focus change in between, finds clrcounter at 1 and
    ''' empties all nine boxes. The clear-all block runs before the single-box checks, so on that
    ''' second tap both run one after the other.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        If clrcounter = 1 Then
            TextBox1.Text = ""
            ' Each field is zeroed together with its text, so an emptied box saves as 0.
            textbox1Value = CInt(0)
            TextBox2.Text = ""
            textbox2Value = CInt(0)
            TextBox3.Text = ""
            textbox3Value = CInt(0)
            TextBox4b.Text = ""
            textbox4bValue = CInt(0)
            TextBox5.Text = ""
            textbox5Value = CInt(0)
            TextBox6.Text = ""
            textbox6Value = CInt(0)
            TextBox7b.Text = ""
            textbox7bValue = CInt(0)
            TextBox8.Text = ""
            textbox8Value = CInt(0)
            TextBox9.Text = ""
            textbox9Value = CInt(0)
            clrcounter = 0
            ' If TextBox1 now has focus, its single-box check below also runs on this same tap and
            ' sets clrcounter back to 1.
            TextBox1.Focus()
        End If
        ' Single-box clear: only the focused box and its field are emptied, and clrcounter is set
        ' so that a repeat tap clears everything.
        If TextBox1.Focused = True Then
            TextBox1.Text = ""
            textbox1Value = CInt(0)
            clrcounter = 1

        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = ""
            textbox2Value = CInt(0)
            clrcounter = 1

        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = ""
            textbox3Value = CInt(0)
            clrcounter = 1
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = ""
            textbox4bValue = CInt(0)
            clrcounter = 1
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = ""
            textbox5Value = CInt(0)
            clrcounter = 1
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = ""
            textbox6Value = CInt(0)
            clrcounter = 1
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = ""
            textbox7bValue = CInt(0)
            clrcounter = 1
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = ""
            textbox8Value = CInt(0)
            clrcounter = 1
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = ""
            textbox9Value = CInt(0)
            clrcounter = 1
        End If
    End Sub
    ''' <summary>
    ''' Moving to a box cancels a pending clear-all, so the clear key's second tap only wipes the
    ''' sheet when focus stayed on the same box. The eight GotFocus handlers below do the same for
    ''' their own boxes.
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
        ' Comparing against '0' and '9' accepts ASCII digits only. For example a typed 'a' lies
        ' outside that range and is not a control character, so Handled is set and the box never
        ' receives it, while backspace passes through.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Next key. It moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and wraps
    ''' from TextBox9 back to TextBox1. With no box focused, nothing moves.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Tracker stops the chain after one move. Focus() on TextBox2 makes TextBox2 the focused
        ' box, so without the flag the next check would move on to TextBox3, and one tap would
        ' walk through every box.
        Dim Tracker As Integer = 0
        ' And evaluates both operands here, but both are plain reads, so that has no effect beyond
        ' the result of the test.
        If TextBox1.Focused = True And Tracker = 0 Then
            TextBox2.Focus()
            Tracker = 1
        End If
        If TextBox2.Focused = True And Tracker = 0 Then
            TextBox3.Focus()
            Tracker = 1
        End If
        If TextBox3.Focused = True And Tracker = 0 Then
            TextBox4b.Focus()
            Tracker = 1
        End If
        If TextBox4b.Focused = True And Tracker = 0 Then
            TextBox5.Focus()
            Tracker = 1
        End If
        If TextBox5.Focused = True And Tracker = 0 Then
            TextBox6.Focus()
            Tracker = 1
        End If
        If TextBox6.Focused = True And Tracker = 0 Then
            TextBox7b.Focus()
            Tracker = 1
        End If
        If TextBox7b.Focused = True And Tracker = 0 Then
            TextBox8.Focus()
            Tracker = 1
        End If
        If TextBox8.Focused = True And Tracker = 0 Then
            TextBox9.Focus()
            Tracker = 1
        End If
        If TextBox9.Focused = True And Tracker = 0 Then
            TextBox1.Focus()
            Tracker = 1
        End If

    End Sub

    ''' <summary>
    ''' Save key. It copies the nine integer fields into three set triples and inserts one
    ''' Workout_ppc row per set, each tagged with the same user name, today's date and exercise
    ''' name. A database error shows a message and leaves before the follow-up prompt.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Runs first so the file and table exist before the connection below opens. An exception
        ' thrown while creating them is not caught in this handler, so no rows are written.
        CreateDatabase()
        ' The body only runs when savecounter is 0. It is set to 1 immediately, so the guard is
        ' closed for the whole save.
        If savecounter = 0 Then
            savecounter = 1
            ' Box 1 gives row 1's set number, box 2 its weight and box 3 its reps. The other two
            ' triples repeat this layout.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today carries no time of day, so every row saved on the same day has an
            ' identical date value.
            workout_date = Date.Today
            user_name = "xxx"
            thisexercise = "Leg Press"
            Dim con As SqlCeConnection = Nothing
            Try
                ' This path must match the one CreateDatabase checked, or the inserts would go to
                ' a different file than the one just prepared.
                con = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' The three commands share one connection and each inserts one row. They run one
                ' after another without a transaction, so a failure on the second or third insert
                ' leaves the earlier rows stored.
                Dim cmd As SqlCeCommand = con.CreateCommand
                Dim cmd2 As SqlCeCommand = con.CreateCommand
                Dim cmd3 As SqlCeCommand = con.CreateCommand

                ' SQL Server Compact binds the '?' markers by position, so the parameters must be
                ' added in the same order as the column list. The parameter names are only used to
                ' set the values below.
                cmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The sizes 30 and 35 on the text parameters match the nchar widths of the
                ' user_name and exercise columns.
                cmd.Parameters.Add(New SqlCeParameter("user_name", Data.SqlDbType.NVarChar, 30))
                cmd.Parameters.Add(New SqlCeParameter("date", Data.SqlDbType.DateTime))
                cmd.Parameters.Add(New SqlCeParameter("exercise", Data.SqlDbType.NVarChar, 35))
                cmd.Parameters.Add(New SqlCeParameter("set_number", Data.SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("weight", Data.SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("reps", Data.SqlDbType.Int))

                cmd.Parameters("user_name").Value = user_name
                cmd.Parameters("date").Value = workout_date
                cmd.Parameters("exercise").Value = thisexercise
                cmd.Parameters("set_number").Value = exSet1
                cmd.Parameters("weight").Value = exWeight1
                cmd.Parameters("reps").Value = exReps1

                ' The connection opens only once cmd is fully prepared, and cmd2 and cmd3 run on
                ' it while it stays open.
                con.Open()
                cmd.ExecuteNonQuery()
                ' The second row has the same shape as the first and is filled from the second
                ' triple.
                cmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd2.Parameters.Add(New SqlCeParameter("user_name", Data.SqlDbType.NVarChar, 30))
                cmd2.Parameters.Add(New SqlCeParameter("date", Data.SqlDbType.DateTime))
                cmd2.Parameters.Add(New SqlCeParameter("exercise", Data.SqlDbType.NVarChar, 35))
                cmd2.Parameters.Add(New SqlCeParameter("set_number", Data.SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("weight", Data.SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("reps", Data.SqlDbType.Int))

                cmd2.Parameters("user_name").Value = user_name
                cmd2.Parameters("date").Value = workout_date
                cmd2.Parameters("exercise").Value = thisexercise
                cmd2.Parameters("set_number").Value = exSet2
                cmd2.Parameters("weight").Value = exWeight2
                cmd2.Parameters("reps").Value = exReps2

                cmd2.ExecuteNonQuery()
                ' The third row is filled from the third triple.
                cmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd3.Parameters.Add(New SqlCeParameter("user_name", Data.SqlDbType.NVarChar, 30))
                cmd3.Parameters.Add(New SqlCeParameter("date", Data.SqlDbType.DateTime))
                cmd3.Parameters.Add(New SqlCeParameter("exercise", Data.SqlDbType.NVarChar, 35))
                cmd3.Parameters.Add(New SqlCeParameter("set_number", Data.SqlDbType.Int))
                cmd3.Parameters.Add(New SqlCeParameter("weight", Data.SqlDbType.Int))
                cmd3.Parameters.Add(New SqlCeParameter("reps", Data.SqlDbType.Int))

                cmd3.Parameters("user_name").Value = user_name
                cmd3.Parameters("date").Value = workout_date
                cmd3.Parameters("exercise").Value = thisexercise
                cmd3.Parameters("set_number").Value = exSet3
                cmd3.Parameters("weight").Value = exWeight3
                cmd3.Parameters("reps").Value = exReps3

                cmd3.ExecuteNonQuery()

            Catch myerror As SqlCeException
                ' The message names the exercise and passes on the database error text.
                ' savecounter is reset so the user can try again, and Exit Sub skips the prompt
                ' below while the Finally still runs.
                MsgBox("Your " & thisexercise & " sets were not saved. " & myerror.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' Closes the connection only if Open succeeded. When the failure came before Open,
                ' the connection is left as it was.
                If con.State = ConnectionState.Open Then
                    con.Close()

                End If


            End Try
            ' The prompt has three outcomes. Yes empties the sheet for another round of sets, No
            ' hides this form, and Cancel leaves the saved values on screen, so pressing save
            ' again would insert the same three rows once more.
            Dim Result As MsgBoxResult
            Result = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")

            If Result = MsgBoxResult.Yes Then
                'If they answer yes it clears all the fileds and start them over
                TextBox1.Text = ""
                ' Each field is reset together with its text, so the next save uses only newly
                ' entered numbers.
                textbox1Value = CInt(0)
                TextBox2.Text = ""
                textbox2Value = CInt(0)
                TextBox3.Text = ""
                textbox3Value = CInt(0)
                TextBox4b.Text = ""
                textbox4bValue = CInt(0)
                TextBox5.Text = ""
                textbox5Value = CInt(0)
                TextBox6.Text = ""
                textbox6Value = CInt(0)
                TextBox7b.Text = ""
                textbox7bValue = CInt(0)
                TextBox8.Text = ""
                textbox8Value = CInt(0)
                TextBox9.Text = ""
                textbox9Value = CInt(0)
                ' Focus goes back to the first box so keypad entry can resume at set 1.
                TextBox1.Focus()

            End If
            ' Me.Hide keeps this instance and its values in memory rather than closing the form.
            If Result = MsgBoxResult.No Then
                'If they answer no after the save it goes back to the WOrkout_Wizard screen.
                Me.Hide()
            End If

            ' This is cleared after the prompt whatever the answer, so the next tap on the save
            ' key starts a new save.
            savecounter = 0
        End If

    End Sub
End Class
