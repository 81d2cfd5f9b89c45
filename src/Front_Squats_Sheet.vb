' Records three sets of front squats, each as a set number, weight and rep count, entered into
' nine text boxes through an on-screen keypad made of picture boxes. The results go to a SQL
' Server Compact database file as three rows. The ten digit pictures append to whichever box has
' focus and copy its text into a matching Integer field. Other pictures clear a box, move to the
' next box, or save. Saving creates the database if needed and then inserts one row per set,
' reading the Integer fields rather than the box text. clrcounter ties the clear picture to the
' digit and focus handlers so that two clears in a row empty every box, savecounter guards the
' save handler while it runs, and the menu handlers open other forms of the program.
Imports system.data.sqlClient
Imports System.Data.SqlServerCe
Imports System.IO

Public Class Front_Squats_Sheet

    ''' <summary>
    ''' Integer copies of the nine boxes in screen order: set, weight and reps for set one (1, 2,
    ''' 3), set two (4b, 5, 6) and set three (7b, 8, 9). Only the keypad digit handlers, the clear
    ''' handler and the save handler's reset write these. The save reads them, not the Text
    ''' properties.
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
    ''' clrcounter is 1 right after the clear picture has emptied a single box, and the next clear
    ''' then empties all nine. A digit tap or any box gaining focus sets it back to 0, so only two
    ''' consecutive clears reach the clear-all.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' savecounter is 1 while the save handler is working. It returns to 0 after the closing prompt
    ''' or when a database error is caught. While it is 1, the save handler skips its whole body.
    ''' </summary>
    Dim savecounter As Integer = 0

    ''' <summary>
    ''' Values for the rows being saved. The exSet/exWeight/exReps triplets are snapshots of the
    ''' Integer fields taken at the start of a save, one triplet per set, so later edits to the
    ''' boxes do not change a save already under way.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As DateTime
    Dim thisexercise As String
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

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Entry point when this form is the startup object. Application.Run keeps the message loop
    ''' going until this form closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Front_Squats_Sheet)
    End Sub

    ''' <summary>
    ''' An open wizard is closed and replaced, so each tap on this menu item shows a newly
    ''' constructed wizard rather than the previous instance.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If

        frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' The remaining menu handlers create their form only when the variable is Nothing and show
    ''' that same instance on later taps.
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

    Private Sub Front_Squats_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting with focus in the first box means keypad taps fill set one's set number without
        ' the user first tapping a box.
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Creates the database file and its Workout_ppc table the first time a save runs. Only the
    ''' file's presence is checked, so an existing file is taken to already contain the table, and
    ''' later calls do nothing.
    ''' </summary>
    Private Sub CreateDatabase()
        ' The save handler builds its connection string from this same path, so the two must be
        ' changed together.
        Const dbName As String = "\My Documents\pww_dbase.sdf"
        If Not File.Exists(dbName) Then
            ' SqlCeEngine only creates the empty database file. It is disposed before a separate
            ' connection is opened to add the table.
            Dim engine As New SqlCeEngine("data source=" & dbName)
            engine.CreateDatabase()
            engine.Dispose()

            'create table
            Dim conn As New SqlCeConnection("Data Source=" & dbName)
            Try
                conn.Open()

                ' exercise_id is an identity column starting at 0 and rising by 1, so the first
                ' row ever saved gets 0. The inserts leave this column out and let the database
                ' fill it. The nchar widths of 30 and 35 match the parameter sizes the save
                ' handler declares. The save handler's inserts never list comment, so it stays
                ' empty for rows from this form.
                Dim strSqlCreateTable As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL," _
                & "user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim cmd As New SqlCeCommand(strSqlCreateTable, conn)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()

            Finally
                conn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 1 appends to whichever box has focus and refreshes that box's Integer field.
    ''' The &gt; 10000 test compares the text as a number. For example, "1000" followed by 1 gives
    ''' 10001, which is over the limit, so the box restarts at "1"; "1000" followed by 0 keeps
    ''' 10000, the largest value the keypad can build. If no box has focus, only clrcounter changes.
    ''' Both Click and DoubleClick run this handler, so a quick second tap reported as a double
    ''' click still adds a digit.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit after a single clear disarms the clear-all on the next clear press.
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "1"
            ' Text is never empty at this point because a digit was just appended, so the numeric
            ' comparison always has something to convert.
            If TextBox1.Text > 10000 Then TextBox1.Text = "1"
            ' This assignment is the only place a digit reaches textbox1Value. Digits typed
            ' straight into the box are picked up only when a keypad digit is tapped next: typing
            ' "25" and then tapping 1 stores 251.
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "1"
            If TextBox2.Text > 10000 Then TextBox2.Text = "1"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "1"
            If TextBox3.Text > 10000 Then TextBox3.Text = "1"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "1"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "1"
            If TextBox5.Text > 10000 Then TextBox5.Text = "1"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "1"
            If TextBox6.Text > 10000 Then TextBox6.Text = "1"
            textbox6Value = TextBox6.Text
        End If


        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "1"
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "1"
            If TextBox8.Text > 10000 Then TextBox8.Text = "1"
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "1"
            If TextBox9.Text > 10000 Then TextBox9.Text = "1"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 2, following the same rules as the digit 1 handler. For example, "5000" followed by 2
    ''' gives 50002, which is over 10000, so the box restarts at "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
            If TextBox1.Text > 10000 Then TextBox1.Text = "2"
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "2"
            If TextBox2.Text > 10000 Then TextBox2.Text = "2"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "2"
            If TextBox3.Text > 10000 Then TextBox3.Text = "2"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "2"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "2"
            If TextBox5.Text > 10000 Then TextBox5.Text = "2"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "2"
            If TextBox6.Text > 10000 Then TextBox6.Text = "2"
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "2"
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "2"
            If TextBox8.Text > 10000 Then TextBox8.Text = "2"
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "2"
            If TextBox9.Text > 10000 Then TextBox9.Text = "2"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 3, following the same rules. For example, "999" followed by 3 gives 9993, which stays
    ''' because it is under the limit.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
            If TextBox1.Text > 10000 Then TextBox1.Text = "3"
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "3"
            If TextBox2.Text > 10000 Then TextBox2.Text = "3"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "3"
            If TextBox3.Text > 10000 Then TextBox3.Text = "3"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "3"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "3"
            If TextBox5.Text > 10000 Then TextBox5.Text = "3"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "3"
            If TextBox6.Text > 10000 Then TextBox6.Text = "3"
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "3"
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "3"
            If TextBox8.Text > 10000 Then TextBox8.Text = "3"
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "3"
            If TextBox9.Text > 10000 Then TextBox9.Text = "3"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 4, following the same rules. For example, "2500" followed by 4 gives 25004, so the box
    ''' restarts at "4" and the field becomes 4.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "4"
            If TextBox1.Text > 10000 Then TextBox1.Text = "4"
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "4"
            If TextBox2.Text > 10000 Then TextBox2.Text = "4"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "4"
            If TextBox3.Text > 10000 Then TextBox3.Text = "4"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "4"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "4"
            If TextBox5.Text > 10000 Then TextBox5.Text = "4"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "4"
            If TextBox6.Text > 10000 Then TextBox6.Text = "4"
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "4"
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "4"
            If TextBox8.Text > 10000 Then TextBox8.Text = "4"
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "4"
            If TextBox9.Text > 10000 Then TextBox9.Text = "4"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 5, following the same rules. For example, "12" followed by 5 gives 125 in both the box
    ''' and its field.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "5"
            If TextBox1.Text > 10000 Then TextBox1.Text = "5"
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "5"
            If TextBox2.Text > 10000 Then TextBox2.Text = "5"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "5"
            If TextBox3.Text > 10000 Then TextBox3.Text = "5"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "5"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "5"
            If TextBox5.Text > 10000 Then TextBox5.Text = "5"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "5"
            If TextBox6.Text > 10000 Then TextBox6.Text = "5"
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "5"
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "5"
            If TextBox8.Text > 10000 Then TextBox8.Text = "5"
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "5"
            If TextBox9.Text > 10000 Then TextBox9.Text = "5"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 6, following the same rules. For example, "1001" followed by 6 gives 10016, which
    ''' restarts the box at "6".
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "6"
            If TextBox1.Text > 10000 Then TextBox1.Text = "6"
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "6"
            If TextBox2.Text > 10000 Then TextBox2.Text = "6"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "6"
            If TextBox3.Text > 10000 Then TextBox3.Text = "6"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "6"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "6"
            If TextBox5.Text > 10000 Then TextBox5.Text = "6"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "6"
            If TextBox6.Text > 10000 Then TextBox6.Text = "6"
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "6"
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "6"
            If TextBox8.Text > 10000 Then TextBox8.Text = "6"
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "6"
            If TextBox9.Text > 10000 Then TextBox9.Text = "6"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 7, following the same rules. For example, "700" followed by 7 gives 7007, which is
    ''' under 10000 and kept.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "7"
            If TextBox1.Text > 10000 Then TextBox1.Text = "7"
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "7"
            If TextBox2.Text > 10000 Then TextBox2.Text = "7"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "7"
            If TextBox3.Text > 10000 Then TextBox3.Text = "7"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "7"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "7"
            If TextBox5.Text > 10000 Then TextBox5.Text = "7"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "7"
            If TextBox6.Text > 10000 Then TextBox6.Text = "7"
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "7"
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "7"
            If TextBox8.Text > 10000 Then TextBox8.Text = "7"
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "7"
            If TextBox9.Text > 10000 Then TextBox9.Text = "7"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 8, following the same rules. For example, "8000" followed by 8 gives 80008, so the box
    ''' restarts at "8".
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "8"
            If TextBox1.Text > 10000 Then TextBox1.Text = "8"
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "8"
            If TextBox2.Text > 10000 Then TextBox2.Text = "8"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "8"
            If TextBox3.Text > 10000 Then TextBox3.Text = "8"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "8"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "8"
            If TextBox5.Text > 10000 Then TextBox5.Text = "8"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "8"
            If TextBox6.Text > 10000 Then TextBox6.Text = "8"
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "8"
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "8"
            If TextBox8.Text > 10000 Then TextBox8.Text = "8"
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "8"
            If TextBox9.Text > 10000 Then TextBox9.Text = "8"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 9, following the same rules. For example, "999" followed by 9 gives 9999, the largest
    ''' four-digit value, which is kept.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "9"
            If TextBox1.Text > 10000 Then TextBox1.Text = "9"
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "9"
            If TextBox2.Text > 10000 Then TextBox2.Text = "9"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "9"
            If TextBox3.Text > 10000 Then TextBox3.Text = "9"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "9"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "9"
            If TextBox5.Text > 10000 Then TextBox5.Text = "9"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "9"
            If TextBox6.Text > 10000 Then TextBox6.Text = "9"
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "9"
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "9"
            If TextBox8.Text > 10000 Then TextBox8.Text = "9"
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "9"
            If TextBox9.Text > 10000 Then TextBox9.Text = "9"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 0 multiplies the current value by ten. "1000" becomes 10000, which is not over the
    ''' limit and stays, while "2000" becomes 20000 and restarts at "0". A leading zero stays in the
    ''' text: "0" followed by 5 shows "05" while the field holds 5.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "0"
            If TextBox1.Text > 10000 Then TextBox1.Text = "0"
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "0"
            If TextBox2.Text > 10000 Then TextBox2.Text = "0"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "0"
            If TextBox3.Text > 10000 Then TextBox3.Text = "0"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "0"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "0"
            If TextBox5.Text > 10000 Then TextBox5.Text = "0"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "0"
            If TextBox6.Text > 10000 Then TextBox6.Text = "0"
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "0"
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "0"
            If TextBox8.Text > 10000 Then TextBox8.Text = "0"
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "0"
            If TextBox9.Text > 10000 Then TextBox9.Text = "0"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' The clear picture works in two stages. The first press empties only the focused box and its
    ''' field and sets clrcounter to 1. A second press with no digit or focus change in between
    ''' empties all nine boxes and fields and returns focus to the first box.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' This clear-all runs before the per-box checks below, and those checks still run after
        ' it. Whichever box then reports focus is cleared again, which does nothing because it is
        ' already empty, and clrcounter goes back to 1. A further press therefore clears
        ' everything again.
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

        If TextBox1.Focused = True Then
            TextBox1.Text = ""
            textbox1Value = 0
            clrcounter = 1
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = ""
            textbox2Value = 0
            clrcounter = 1
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = ""
            textbox3Value = 0
            clrcounter = 1
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = ""
            textbox4bValue = 0
            clrcounter = 1
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = ""
            textbox5Value = 0
            clrcounter = 1
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = ""
            textbox6Value = 0
            clrcounter = 1
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = ""
            textbox7bValue = 0
            clrcounter = 1
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = ""
            textbox8Value = 0
            clrcounter = 1
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = ""
            textbox9Value = 0
            clrcounter = 1
        End If
    End Sub

    ''' <summary>
    ''' Moving into a box, whether by tapping it or through the next-box picture, resets clrcounter.
    ''' A clear in a new box therefore starts again at the single-box stage; the other eight focus
    ''' handlers do the same for their boxes.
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
        ' Setting Handled drops the character before it reaches the box. Control characters such
        ' as backspace are let through so the user can still edit typed digits.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9, wrapping from 9 back
    ''' to 1. donomore stops after the first move. Without it, each later If would see the box just
    ''' focused and move again, so a single tap starting in box 1 would run through every box and
    ''' end back in box 1.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        Dim donomore As Integer = 0

        If TextBox1.Focused = True And donomore = 0 Then
            TextBox2.Focus()
            donomore = 1
        End If

        If TextBox2.Focused = True And donomore = 0 Then
            TextBox3.Focus()
            donomore = 1
        End If

        If TextBox3.Focused = True And donomore = 0 Then
            TextBox4b.Focus()
            donomore = 1
        End If

        If TextBox4b.Focused = True And donomore = 0 Then
            TextBox5.Focus()
            donomore = 1
        End If


        If TextBox5.Focused = True And donomore = 0 Then
            TextBox6.Focus()
            donomore = 1
        End If

        If TextBox6.Focused = True And donomore = 0 Then
            TextBox7b.Focus()
            donomore = 1
        End If

        If TextBox7b.Focused = True And donomore = 0 Then
            TextBox8.Focus()
            donomore = 1
        End If

        If TextBox8.Focused = True And donomore = 0 Then
            TextBox9.Focus()
            donomore = 1
        End If

        If TextBox9.Focused = True And donomore = 0 Then
            TextBox1.Focus()
            donomore = 1
        End If

    End Sub

    ''' <summary>
    ''' Saves the three sets as three rows and then asks whether more sets will follow. The database
    ''' is created first if its file is missing. Only Click is handled here, unlike the keypad
    ''' pictures, so a double tap does not reach this handler a second time through DoubleClick.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        CreateDatabase()

        If savecounter = 0 Then
            savecounter = 1
            ' Each row's first box becomes set_number, its second becomes weight, and its third
            ' becomes reps. Empty boxes hold 0 in their fields, so a blank set is still written as
            ' a row of zeros. For example, with only set one filled as 1, 60, 8, the table gains
            ' the rows (1, 60, 8), (0, 0, 0) and (0, 0, 0).
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' DateTime.Today carries no time of day, so every set saved on the same day gets the
            ' same date value.
            workout_date = DateTime.Today
            Dim response As MsgBoxResult
            ' user_name is the same fixed literal for every row. thisexercise is stored in all
            ' three rows and also names the exercise in the message boxes.
            user_name = "xxx"
            thisexercise = "Front Squats"

            Dim cnn As SqlCeConnection = Nothing

            Try
                ' This path must stay identical to the one CreateDatabase checks and creates.
                cnn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                Dim cmd As SqlCeCommand = cnn.CreateCommand()
                Dim cmd2 As SqlCeCommand = cnn.CreateCommand()
                Dim cmd3 As SqlCeCommand = cnn.CreateCommand()

                ' The ? markers are positional, so parameters must be added in the same order as
                ' the column list. Their names are used only to look them up when setting values.
                ' The NChar sizes of 30 and 35 match the table's column widths.
                cmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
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

                ' The connection opens only after the first command is fully set up, and all three
                ' inserts run on it in set order.
                cnn.Open()
                ' Each insert commits on its own. If one throws a SqlCeException, the remaining
                ' inserts are skipped and rows already written stay in the table. An error message
                ' is shown instead of the confirmation below.
                cmd.ExecuteNonQuery()

                ' The second and third commands repeat the same statement with the set-two and
                ' set-three snapshots. Each insert has its own command object, so no parameter
                ' values carry over from one insert to the next.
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
            Catch exc As SqlCeException
                ' The database's own message is shown to the user. Resetting savecounter lets the
                ' user tap save again, and a new attempt starts once more from set one. Exit Sub
                ' still runs the Finally block first, so the connection gets closed.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & exc.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' The connection is closed only if it reached the Open state, whether the inserts
                ' all finished or a SqlCeException was caught.
                If cnn.State = ConnectionState.Open Then
                    cnn.Close()
                End If
            End Try

            ' Yes clears the boxes for another three sets, No hides the form, and Cancel leaves
            ' the entered values in place. After any answer savecounter returns to 0, so saving
            ' again after Cancel writes the same values as three new rows.
            response = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")

            If (response = MsgBoxResult.Yes) Then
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
                ' Focus goes back to the first box so the keypad starts on set one of the next
                ' batch.
                TextBox1.Focus()
            End If
            If (response = MsgBoxResult.No) Then
                ' Hide keeps the form instance and whatever its boxes hold. The form is not closed
                ' or disposed here.
                Me.Hide()
            End If
            savecounter = 0
        End If
    End Sub

End Class
