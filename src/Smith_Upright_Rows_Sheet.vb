''' <summary>
''' Runs a workout-entry form for one exercise. Nine numeric boxes hold set number, weight and reps
''' for three sets, and they are filled by tapping on-screen digit pictures. Each digit handler
''' appends to whichever box has focus and mirrors the result into a matching Integer field. The
''' clear, next-box and save handlers work on those same boxes and fields, so text and field move in
''' step. A shared counter, reset by any digit tap or box focus, makes two clear taps in a row wipe
''' all nine boxes. Saving makes sure the database file and table exist, writes one row per set and
''' asks whether more sets follow.
''' </summary>
Public Class Smith_Upright_Rows_Sheet

    ''' <summary>
    ''' Integer copies of the nine boxes. Boxes 1-3, 4b-6 and 7b-9 are set number, weight and reps
    ''' for the first, second and third set. The keypad, clear and save-reset code set these, never
    ''' typed keys, and the save handler reads only these fields, not the box text.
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
    ''' clrcounter is 1 only right after a clear tap that emptied the focused box, and a clear tap
    ''' while it is 1 empties all nine boxes. Every digit tap and every box GotFocus sets it back to
    ''' 0.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' savecounter is 1 while a save is running, so the save handler's body cannot start again
    ''' until that save ends or fails, both of which set it back to 0.
    ''' </summary>
    Private savecounter As Integer = 0
    ''' <summary>
    ''' Filled just before saving and written into each of the three rows.
    ''' </summary>
    Private user_name As String

    ''' <summary>
    ''' The date, exercise name and user name here are shared by all three inserts of one save.
    ''' </summary>
    Private workout_date As Date
    Private thisexercise As String
    ''' <summary>
    ''' Per-set values copied from the box fields at save time; exSetN, exWeightN and exRepsN feed
    ''' the Nth insert.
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
    ''' InitializeComponent has to run before anything else, because every handler below reads the
    ''' text boxes and pictures it builds.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Entry point when this form is started on its own: Application.Run shows it and keeps
    ''' dispatching its events until it closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Smith_Upright_Rows_Sheet)
    End Sub


    ''' <summary>
    ''' Opens the workout wizard. A wizard already held in formTracker is closed and replaced, so
    ''' each tap shows a newly built wizard rather than one holding earlier state.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        Else
            ' Closing the old instance before the new one is assigned keeps only one wizard on
            ' screen, since the slot can hold just one reference.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Shows the shaping form, creating it on first use and reusing the instance kept in
    ''' formTracker after that; the handlers down to MenuItem14 follow the same create-once pattern,
    ''' each with its own slot and form type.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping()
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy()
        End If
        formTracker.frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts()
        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs()
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos()
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain()
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started()
        End If
        formTracker.frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs()
        End If
        formTracker.frmFaqs.Show()
    End Sub

    ''' <summary>
    ''' Same create-once pattern. A form that was only hidden is shown again with its earlier
    ''' contents, because the slot keeps its reference.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts()
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()

    End Sub

    ''' <summary>
    ''' Focus on TextBox1 at load sends the first keypad taps to the set-number box of set one; the
    ''' GotFocus handler also clears clrcounter.
    ''' </summary>
    Private Sub Smith_Upright_Rows_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()

    End Sub

    ''' <summary>
    ''' Makes sure the database file and its Workout_ppc table exist before any insert. Only the
    ''' file is checked: if the file is present, the table is assumed and nothing runs, so the
    ''' method is cheap to call before every save. The path here must match the one in the save
    ''' handler's connection string.
    ''' </summary>
    Private Sub CreateDatabase()
        'it will check for the existence of the database and if it doesn't find the database
        'it will create one.

        If System.IO.File.Exists("\My Documents\pww_dbase.sdf") = False Then 'check for existence of database
            'Database does not exist, so this following code will create the database.
            Dim engine As New SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase() 'This creates the database 

            Dim sqlconn As New SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf") 'make a connection to the database
            sqlconn.Open() 'open the connection
            ' Schema for each saved set. exercise_id starts at 0 and rises by 1 per row, and the
            ' inserts leave it out so the engine fills it. The nchar columns are fixed width, so
            ' stored names come back padded with spaces to 30 and 35 characters. This form never
            ' writes comment, so it stays null.
            Dim sqlcomm As String = "CREATE TABLE Workout_ppc (" + _
            "exercise_id int IDENTITY(0,1) Primary Key NOT NULL," + _
            "user_name nchar(30)," + _
            "date datetime," + _
            "exercise nchar(35)," + _
            "set_number int," + _
            "weight int," + _
            "reps int," + _
           "comment nchar(255))"

            Dim comd As New SqlServerCe.SqlCeCommand(sqlcomm, sqlconn) 'create the command instruction
            comd.CommandType = CommandType.Text 'specify the type of instruction
            comd.ExecuteNonQuery() 'execute the instruction
            sqlconn.Close() 'close the connection
        Else
            'if it already exists then don't do anything
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 1. It appends to the focused box and copies the new text into that box's
    ''' Integer field. If no box has focus, only clrcounter changes. DoubleClick is handled too, so
    ''' a quick second tap that arrives as DoubleClick still enters a digit.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick

        ' Any digit entry cancels a pending second clear tap, so clear-all needs two clear taps
        ' with nothing in between.
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The text is compared as a number, so 10000 is the largest value a box keeps.
            ' Example: '1000' plus '1' gives '10001', which is over the cap, so the box restarts
            ' as '1'; '999' plus '1' gives '9991', which is kept.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The string-to-Integer conversion relies on the box holding only digits, which the
            ' KeyPress filter and these handlers keep true.
            textbox1Value = TextBox1.Text
        End If

        ' The checks are separate Ifs, but only one control has focus at a time, so a tap changes
        ' at most one box.
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "1"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "1"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = TextBox3.Text
        End If

        ' TextBox4b is the set-number box of set two; its field becomes exSet2 on save.
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "1"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "1"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If

        ' TextBox7b starts set three, the last group of three boxes.
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "1"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If
        ' TextBox9 is reps for set three, the last box in the focus cycle.
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "1"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Keypad digit 2, with the same per-box steps as digit 1 but '2' appended and '2' as the
    ''' restart value.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick

        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
            ' Example: '5000' becomes '50002', which is over 10000, so the box starts over at '2'.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "2"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "2"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "2"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "2"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "2"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "2"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 3, same steps with '3'.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
            ' Example: '4' becomes '43' and stays; '9999' becomes '99993' and resets to '3'.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "3"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "3"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "3"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "3"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "3"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "3"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub


    ''' <summary>
    ''' Keypad digit 4, same steps with '4'.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "4"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "4"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "4"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "4"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "4"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "4"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "4"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 5, same steps with '5'.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick

        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "5"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "5"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "5"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "5"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "5"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "5"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "5"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 6, same steps with '6'.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick

        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "6"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "6"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "6"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "6"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "6"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "6"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "6"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 7, same steps with '7'.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "7"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "7"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "7"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "7"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "7"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "7"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "7"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Keypad digit 8, same steps with '8'.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick

        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "8"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "8"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "8"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "8"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "8"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "8"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "8"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 9, same steps with '9'. Any four-digit value plus '9' passes 10000, so the box
    ''' restarts at '9'.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick

        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "9"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "9"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "9"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "9"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "9"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "9"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "9"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 0. Appending a zero multiplies the value by ten, and an empty box becomes '0'.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "0"
            ' Example: '1000' becomes '10000', which equals the cap and is kept; '1001' becomes
            ' '10010' and resets the box to '0'.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "0"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "0"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "0"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "0"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "0"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "0"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Clear key with two stages. If the last action was a single clear, every box and field is
    ''' emptied first. Then the focused box, if any, is emptied and clrcounter set to 1. Example:
    ''' tap 5 in TextBox2, then clear, which empties TextBox2 and sets the counter to 1. A second
    ''' clear empties all nine and refocuses TextBox1.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' This block must come before the per-box checks. After the full wipe, TextBox1.Focus lets
        ' the check below see TextBox1 focused, which leaves clrcounter at 1, so a third clear tap
        ' repeats the full wipe.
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

        ' Zeroing the field along with the text makes a later save store 0 for this box.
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
    ''' Moving to another box, by the next key, a tap or the form load, resets clrcounter, so the
    ''' first clear in the new box clears only that box. The other eight GotFocus handlers do the
    ''' same.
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
        ' Example: '7' passes through; 'a' or '.' is marked handled and never reaches the box;
        ' backspace passes because it is a control character.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next-box key: moves focus one step through TextBox1, 2, 3, 4b, 5, 6, 7b, 8, 9, and from 9
    ''' back to 1. With no box focused, nothing moves.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' flag stops the chain after one move. Without it, once TextBox2 gets focus the next If
        ' would see it focused and jump on to TextBox3, and so on down the list.
        Dim flag As Integer = 0
        If TextBox1.Focused = True And flag = 0 Then
            TextBox2.Focus()
            flag = 1
        End If
        If TextBox2.Focused = True And flag = 0 Then
            TextBox3.Focus()
            flag = 1
        End If
        If TextBox3.Focused = True And flag = 0 Then
            TextBox4b.Focus()
            flag = 1
        End If
        If TextBox4b.Focused = True And flag = 0 Then
            TextBox5.Focus()
            flag = 1
        End If
        If TextBox5.Focused = True And flag = 0 Then
            TextBox6.Focus()
            flag = 1
        End If
        If TextBox6.Focused = True And flag = 0 Then
            TextBox7b.Focus()
            flag = 1
        End If
        If TextBox7b.Focused = True And flag = 0 Then
            TextBox8.Focus()
            flag = 1
        End If
        If TextBox8.Focused = True And flag = 0 Then
            TextBox9.Focus()
            flag = 1
        End If
        ' The wrap from the last box back to the first lets repeated taps cycle through all three
        ' sets.
        If TextBox9.Focused = True And flag = 0 Then
            TextBox1.Focus()
            flag = 1
        End If
    End Sub

    ''' <summary>
    ''' Save key. It ensures the database exists, writes three rows (one per set) for today under
    ''' this exercise name, and asks whether more sets follow. Yes clears the nine boxes for new
    ''' entry, No hides the form, and Cancel leaves the values in place. Unlike the keypad pictures,
    ''' only Click is handled.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        ' This runs before the guard, so even a repeated tap checks for the file; once the file
        ' exists it does nothing.
        CreateDatabase()
        ' The guard is set before any database work and cleared on both ways out, the error path
        ' and after the final prompt.
        If savecounter = 0 Then
            savecounter = 1

            ' Values come from the Integer fields, not the box text; a box never given a value
            ' saves as 0 because its field starts at 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value

            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value

            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' DateTime.Today has no time part, so all three rows carry midnight of the current
            ' day.
            workout_date = DateTime.Today
            user_name = "xxx"
            thisexercise = "Smith Upright Rows"

            'write the record to the database
            Dim dbconn As SqlServerCe.SqlCeConnection = Nothing
            ' No transaction wraps the three inserts. If one throws a SqlCeException, rows already
            ' written stay, the remaining inserts are skipped, and an error message is shown
            ' instead of the saved message below.
            Try
                ' All three commands share this one connection; it is opened only just before the
                ' first execute, after dbcomm1's parameters are filled.
                dbconn = New SqlServerCe.SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                Dim dbcomm1 As SqlServerCe.SqlCeCommand = dbconn.CreateCommand
                Dim dbcomm2 As SqlServerCe.SqlCeCommand = dbconn.CreateCommand
                Dim dbcomm3 As SqlServerCe.SqlCeCommand = dbconn.CreateCommand

                ' The ? markers are bound by position, so the parameters are added in the same
                ' order as the column list. exercise_id and comment are left out: the identity
                ' fills the first and the second stays null.
                dbcomm1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The sizes match the table's nchar(30) and nchar(35) columns.
                dbcomm1.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", Data.SqlDbType.NChar, 30))
                dbcomm1.Parameters.Add(New SqlServerCe.SqlCeParameter("date", Data.SqlDbType.DateTime))
                dbcomm1.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", Data.SqlDbType.NChar, 35))
                dbcomm1.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", Data.SqlDbType.Int))
                dbcomm1.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", Data.SqlDbType.Int))
                dbcomm1.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", Data.SqlDbType.Int))

                dbcomm1.Parameters("user_name").Value = user_name
                dbcomm1.Parameters("date").Value = workout_date
                dbcomm1.Parameters("exercise").Value = thisexercise
                dbcomm1.Parameters("set_number").Value = exSet1
                dbcomm1.Parameters("weight").Value = exWeight1
                dbcomm1.Parameters("reps").Value = exReps1
                ' The connection opened here is reused by dbcomm2 and dbcomm3, which execute
                ' without opening it again.
                dbconn.Open()
                dbcomm1.ExecuteNonQuery()

                ' Second set: same statement and parameter order, fed from exSet2, exWeight2 and
                ' exReps2.
                dbcomm2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                dbcomm2.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", Data.SqlDbType.NChar, 30))
                dbcomm2.Parameters.Add(New SqlServerCe.SqlCeParameter("date", Data.SqlDbType.DateTime))
                dbcomm2.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", Data.SqlDbType.NChar, 35))
                dbcomm2.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", Data.SqlDbType.Int))
                dbcomm2.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", Data.SqlDbType.Int))
                dbcomm2.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", Data.SqlDbType.Int))

                dbcomm2.Parameters("user_name").Value = user_name
                dbcomm2.Parameters("date").Value = workout_date
                dbcomm2.Parameters("exercise").Value = thisexercise
                dbcomm2.Parameters("set_number").Value = exSet2
                dbcomm2.Parameters("weight").Value = exWeight2
                dbcomm2.Parameters("reps").Value = exReps2
                dbcomm2.ExecuteNonQuery()

                ' Third set: same statement, fed from exSet3, exWeight3 and exReps3.
                dbcomm3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                dbcomm3.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", Data.SqlDbType.NChar, 30))
                dbcomm3.Parameters.Add(New SqlServerCe.SqlCeParameter("date", Data.SqlDbType.DateTime))
                dbcomm3.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", Data.SqlDbType.NChar, 35))
                dbcomm3.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", Data.SqlDbType.Int))
                dbcomm3.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", Data.SqlDbType.Int))
                dbcomm3.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", Data.SqlDbType.Int))

                dbcomm3.Parameters("user_name").Value = user_name
                dbcomm3.Parameters("date").Value = workout_date
                dbcomm3.Parameters("exercise").Value = thisexercise
                dbcomm3.Parameters("set_number").Value = exSet3
                dbcomm3.Parameters("weight").Value = exWeight3
                dbcomm3.Parameters("reps").Value = exReps3
                dbcomm3.ExecuteNonQuery()

            Catch ex As SqlServerCe.SqlCeException
                ' savecounter goes back to 0 so save can be tapped again. Exit Sub skips the saved
                ' prompt and leaves the boxes as they are, while Finally still closes the
                ' connection.
                MsgBox("Your " & thisexercise & " sets could not all be saved. " & ex.Message, MsgBoxStyle.Critical, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' Runs on both success and failure; a connection that never reached Open is left
                ' alone.
                If dbconn.State = ConnectionState.Open Then
                    dbconn.Close()
                End If
            End Try
            Dim response As MsgBoxResult

            ' YesNoCancel gives three outcomes handled below; Cancel matches neither test and
            ' keeps everything on screen.
            response = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")

            ' Yes: empty all nine boxes and fields so the next three sets start from blank, with
            ' focus back on TextBox1.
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
                TextBox1.Focus()
            End If

            If (response = MsgBoxResult.No) Then
                ' No: the form is hidden rather than closed, so it stays alive and still shows its
                ' values if shown again.
                Me.Hide()
            End If


            ' Reset on every path that reached the prompt, whatever the answer, so the next tap
            ' can save again.
            savecounter = 0

        End If

    End Sub

End Class
