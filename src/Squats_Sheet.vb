' Data-entry form for squat sets. Nine number boxes hold the set number, weight and reps for three
' sets, in groups 1/2/3, 4b/5/6 and 7b/8/9. They are filled mainly by picture-box keypad buttons,
' which append a digit to whichever box has focus and copy the parsed value into a matching field.
' A Next button moves focus round the boxes, and a Clear button empties the focused box on one
' click and every box on a second click in a row, tracked by clrcounter. The Save button makes
' sure the SQL Server CE file and its table exist, then inserts one row per set from the cached
' fields (not the box text), with today's date, a fixed user name and the exercise name. Menu
' handlers open other forms through references stored in formTracker.
Imports System
Imports System.io
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

''' <summary>
''' All handlers share the nine digit fields, clrcounter and savecounter declared below. These live
''' as long as the form instance, and hiding the form with Me.Hide does not discard them.
''' </summary>
Public Class Squats_Sheet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Starts the program on a new instance of this form; Application.Run returns, and the program
    ''' ends, when that form closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Squats_Sheet)
    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, this one never reuses a stored WorkoutWizard: any existing
    ''' instance is closed and replaced, so each click shows a freshly constructed wizard and
    ''' formTracker points at the one just shown.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then 'To ensure only one instance of form is active
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' Closing the old instance before storing the new one leaves only one wizard reachable
            ' through formTracker; without the Close the previous form would stay open with
            ' nothing referring to it here.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If

        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Here and in the handlers below, the target form is created only on the first click; every
    ''' later click calls Show on the same stored instance, so it reappears with whatever state it
    ''' had when last hidden.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmshaping Is Nothing Then 'To ensure only one instance of form is active
            formTracker.frmshaping = New shaping
        End If

        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmanatomy Is Nothing Then 'To ensure only one instance of form is active
            formTracker.frmanatomy = New anatomy
        End If

        formTracker.frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmwts Is Nothing Then 'To ensure only one instance of form is active
            formTracker.frmwts = New wts
        End If

        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmtraininglogs Is Nothing Then 'To ensure only one instance of form is active
            formTracker.frmtraininglogs = New traininglogs
        End If

        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmexDemos Is Nothing Then 'To ensure only one instance of form is active
            formTracker.frmexDemos = New exDemos
        End If

        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmMuscleGain Is Nothing Then 'To ensure only one instance of form is active
            formTracker.frmMuscleGain = New musclegain
        End If

        formTracker.frmMuscleGain.Show()
    End Sub



    ''' <summary>
    ''' This and the next two handlers use the same formTracker check, so each of these forms keeps
    ''' a single stored instance across clicks.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then 'To ensure only one instance of form is active
            formTracker.frmGetting_Started = New Getting_Started
        End If

        formTracker.frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then 'To ensure only one instance of form is active
            formTracker.frmFaqs = New Faqs
        End If

        formTracker.frmFaqs.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then 'To ensure only one instance of form is active
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If

        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

    ''' <summary>
    ''' Asks for focus on TextBox1 so keypad presses go to the first set's box; the digit handlers
    ''' act only on a focused box.
    ''' </summary>
    Private Sub Squats_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub

    'IMPORTANT: Make sure to choose SQLServerCE as target database in "Server Explorer" under "Data uptions". 

    'Add this code to create the database and check for existing versions
    Private Sub CreateDatabase()
        ' The database and its table are created only when the file is absent; if the file exists
        ' the method does nothing and the table is taken to be there. If the CREATE TABLE below
        ' throws, the file already exists, so later calls skip creation.
        If Not System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then
            Dim myconnection As SqlCeConnection

            Dim mycreateSQLstring As String

            ' SqlCeEngine.CreateDatabase writes an empty database file at the path in its
            ' connection string; the engine is disposed before a separate connection opens that
            ' file to add the table.
            Dim myengine As SqlCeEngine = New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            myengine.CreateDatabase()
            myengine.Dispose()

            ' IDENTITY(0,1) numbers rows from 0 upward in steps of 1, so the first saved set gets
            ' exercise_id 0. The inserts in the Save handler use these column names; they never
            ' fill comment, which stays null.
            mycreateSQLstring = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) " _
                                 + "Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"


            myconnection = New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")

            ' Finally closes the connection whether or not the command succeeds; an exception from
            ' Open or ExecuteNonQuery still leaves this method, after the close.
            Try
                myconnection.Open()
                Dim mycreatecommand As SqlCeCommand
                mycreatecommand = New SqlCeCommand(mycreateSQLstring, myconnection)
                mycreatecommand.CommandType = CommandType.Text
                mycreatecommand.ExecuteNonQuery()

            Finally
                myconnection.Close()
            End Try

        End If

    End Sub


    'Variables used in data entry section
    Dim textbox1Value As Integer
    ''' <summary>
    ''' Like textbox1Value above, these hold the last number the keypad put into each box. Only the
    ''' digit handlers, the Clear handler and the Yes branch of Save write them, and Save reads them
    ''' instead of the box text. Typing directly into a box changes its Text without updating its
    ''' field.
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
    ''' clrcounter is 1 only right after Clear has emptied a focused box; a digit press or any box
    ''' gaining focus puts it back to 0, so the next Clear then empties one box again rather than
    ''' all.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' savecounter is 1 while a save is under way and 0 otherwise; the Save handler checks it
    ''' before doing anything.
    ''' </summary>
    Dim savecounter As Integer = 0

    'Event handler for the numberpad, ScrollingPanel group buttons. 0-9   
    'Values are appended to whatever text had previously been entered in the selected textbox.
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit press cancels any pending clear-all, so Clear after this empties only the
        ' focused box. Only one control holds focus at a time, so at most one of the nine blocks
        ' below runs; with focus elsewhere nothing else changes.
        clrcounter = 0


        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The Text is converted to a number for this test, so the limit is on value, not
            ' length: "999" becomes "9991" and stays, but "1000" becomes "10001", which is over
            ' 10000, so it is replaced by the single digit "1".
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The limit check runs first, so the text converted here is at most 10000 and fits an
            ' Integer; the field, not the box, is what Save stores.
            textbox1Value = CType(TextBox1.Text, Integer)

        End If


        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "1"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)

        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "1"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)

        End If

        ' TextBox4b opens the second set's group (4b, 5, 6), which Save copies into exSet2,
        ' exWeight2 and exReps2.
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)

        End If


        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "1"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)

        End If


        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "1"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)

        End If


        ' TextBox7b opens the third set's group (7b, 8, 9), saved through exSet3, exWeight3 and
        ' exReps3.
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)

        End If


        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "1"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)

        End If


        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "1"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)

        End If

    End Sub

    ''' <summary>
    ''' Same per-box append, limit and convert steps as the 1 key, with digit 2. An empty box
    ''' becomes "2" (value 2); "1250" becomes "12502", which exceeds 10000, so the box restarts at
    ''' "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "2"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)

        End If


        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "2"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)

        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "2"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)

        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)

        End If


        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "2"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)

        End If


        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "2"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)

        End If


        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)

        End If


        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "2"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)

        End If


        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "2"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)

        End If

    End Sub

    ''' <summary>
    ''' With digit 3, leading zeros do not count against the limit: "0999" plus 3 is "09993", value
    ''' 9993, so it is kept even though it has five characters.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "3"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)

        End If


        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "3"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)

        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "3"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)

        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)

        End If


        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "3"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)

        End If


        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "3"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)

        End If


        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)

        End If


        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "3"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)

        End If


        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "3"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)

        End If

    End Sub

    ''' <summary>
    ''' A box already at exactly 10000 cannot grow: "10000" plus 4 is "100004", so the box restarts
    ''' at "4" and its field becomes 4.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "4"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)

        End If


        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "4"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)

        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "4"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)

        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)

        End If


        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "4"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)

        End If


        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "4"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)

        End If


        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)

        End If


        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "4"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)

        End If


        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "4"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)

        End If

    End Sub

    ''' <summary>
    ''' Both Click and DoubleClick run this handler, so each of those events that is raised appends
    ''' one 5 to the focused box.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "5"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)

        End If


        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "5"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)

        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "5"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)

        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)

        End If


        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "5"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)

        End If


        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "5"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)

        End If


        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)

        End If


        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "5"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)

        End If


        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "5"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)

        End If

    End Sub

    ''' <summary>
    ''' Digit 6 follows the same steps: "66" becomes "666", within the limit, and the field holds
    ''' 666.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "6"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)

        End If


        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "6"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)

        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "6"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)

        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)

        End If


        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "6"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)

        End If


        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "6"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)

        End If


        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)

        End If


        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "6"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)

        End If


        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "6"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)

        End If

    End Sub

    ''' <summary>
    ''' Example with digit 7: "70" becomes "707", value 707. Once a box holds 1000 or more, any 7
    ''' pushes it past 10000 and the box restarts at "7".
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "7"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)

        End If


        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "7"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)

        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "7"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)

        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)

        End If


        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "7"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)

        End If


        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "7"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)

        End If


        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)

        End If


        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "7"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)

        End If


        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "7"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)

        End If

    End Sub

    ''' <summary>
    ''' Example with digit 8: "800" becomes "8008", value 8008, kept; a further 8 gives "80088",
    ''' over the limit, so the box restarts at "8".
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "8"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)

        End If


        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "8"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)

        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "8"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)

        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)

        End If


        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "8"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)

        End If


        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "8"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)

        End If


        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)

        End If


        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "8"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)

        End If


        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "8"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)

        End If

    End Sub

    ''' <summary>
    ''' Example with digit 9: "9999" becomes "99999", over 10000, so the box restarts at "9" and its
    ''' field becomes 9.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "9"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)

        End If


        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "9"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)

        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "9"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)

        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)

        End If


        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "9"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)

        End If


        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "9"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)

        End If


        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)

        End If


        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "9"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)

        End If


        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "9"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)

        End If

    End Sub

    ''' <summary>
    ''' The zero key is the only key that can bring a box to exactly 10000, from a value of 1000:
    ''' "10000" is not greater than the limit and is kept. On an empty box it gives "0", value 0,
    ''' the same value a cleared box has in its field.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "0"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)

        End If


        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "0"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)

        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "0"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)

        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)

        End If


        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "0"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)

        End If


        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "0"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)

        End If


        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)

        End If


        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "0"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)

        End If


        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "0"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)

        End If

    End Sub

    ''' <summary>
    ''' Clear works in two stages held in clrcounter. The first click empties only the focused box
    ''' and sets clrcounter to 1. A second click with no digit press or focus change in between
    ''' finds 1, then empties all nine boxes and zeros their fields.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        'Event handler for the "Clear" button. 
        If clrcounter = 1 Then 'Performs as favorite algorithm    Clr button function: click once to clear a text line, click twice to clr all
            ' The clear-all block sits before the per-box checks for a reason: if it came after
            ' them, the clrcounter = 1 set by the first click would trigger a clear-all on that
            ' same click.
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
            ' Moving focus to TextBox1 lets the per-box checks below run on it: when the focus
            ' takes, the TextBox1 block sets clrcounter back to 1, so a further Clear click
            ' straight away empties all boxes again.
            TextBox1.Focus()
        End If


        ' Setting clrcounter to 1 arms the clear-all for the next click. With no box focused and
        ' clrcounter at 0, the click changes nothing.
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


    'The following event handlers assist with the clr button functionality. 
    Private Sub TextBox1_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        ' Each box's GotFocus handler zeros clrcounter, so Next or a tap on another box cancels a
        ' pending clear-all; the Clear handler's own TextBox1.Focus() call can also land here.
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
        ' The digit test compares character codes, so only "0" through "9" pass; Char.IsControl
        ' lets control characters such as backspace (code 8) through. Setting Handled drops any
        ' other key, for example a letter or a minus sign.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next moves focus one box along the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9, and from 9 back to 1.
    ''' With no box focused it does nothing.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        'Event handler for the "Next" button. 
        'After clicking next, perform jump-focus to the next text line.
        'The variable "c" in the CONDITIONAL parameters below prevents another jump; 
        'variable c changes in value to 1 as soon as a jump is executed.

        Dim c As Integer = 0

        ' Example: with TextBox5 focused, the checks for 1, 2, 3 and 4b are false. The TextBox5
        ' check moves focus to TextBox6 and sets c, so the TextBox6 check is skipped even though
        ' TextBox6 now has focus.
        If TextBox1.Focused And c = 0 Then
            TextBox2.Focus()
            c = 1
        End If

        If TextBox2.Focused And c = 0 Then
            TextBox3.Focus()
            c = 1
        End If

        If TextBox3.Focused And c = 0 Then
            TextBox4b.Focus()
            c = 1
        End If

        If TextBox4b.Focused And c = 0 Then
            TextBox5.Focus()
            c = 1
        End If

        If TextBox5.Focused And c = 0 Then
            TextBox6.Focus()
            c = 1
        End If

        If TextBox6.Focused And c = 0 Then
            TextBox7b.Focus()
            c = 1
        End If

        If TextBox7b.Focused And c = 0 Then
            TextBox8.Focus()
            c = 1
        End If

        If TextBox8.Focused And c = 0 Then
            TextBox9.Focus()
            c = 1
        End If

        If TextBox9.Focused And c = 0 Then
            ' The last box sends focus back to the first set's box, so repeated Next presses cycle
            ' through all nine.
            TextBox1.Focus()
            c = 1
        End If

    End Sub

    'Code for the Save button
    'Declare variables to hold exercise data (user input)
    '  which will be saved in the database
    'Do NOT reuse the variable names used as form objects (textboxes etc.)
    Dim exSet1 As Integer
    ''' <summary>
    ''' Like exSet1 above, these fields get a copy of the box fields at the start of each save. The
    ''' first, second and third sets' number, weight and reps come from boxes 1/2/3, 4b/5/6 and
    ''' 7b/8/9.
    ''' </summary>
    Dim exWeight1 As Integer
    Dim exReps1 As Integer
    Dim exSet2 As Integer
    Dim exWeight2 As Integer
    Dim exReps2 As Integer
    Dim exSet3 As Integer
    Dim exWeight3 As Integer
    Dim exReps3 As Integer

    'Declare variables to hold non-exercise workout data for each exercise
    '  which will be saved in the database with each set
    'Do NOT reuse the variable names used as form objects (textboxes etc.)
    Dim user_name As String
    ''' <summary>
    ''' Set to today's date, with no time part, at each save, so all rows saved on one day share the
    ''' same date value.
    ''' </summary>
    Dim workout_date As System.DateTime
    ''' <summary>
    ''' Written into the exercise column of each row and used in both messages shown after a save.
    ''' </summary>
    Dim thisexercise As String

    ''' <summary>
    ''' Saves the three sets on screen as three new rows, then asks whether more sets follow.
    ''' Nothing here updates or removes rows from earlier saves.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        Dim clickResults As MsgBoxResult

        ' CreateDatabase is called outside the Try below, so an error while creating the file or
        ' table does not become the save-failed message. It leaves this handler before savecounter
        ' changes.
        CreateDatabase() 'Create a new empty database (if it does not exist) 

        'Currently this app only saves one exercise sheet per workout
        '  and does NOT allow the user to load a workout that is in progress
        'The following bit of code allows the user to click the save button three times 
        '  and only do the save once.

        If savecounter = 0 Then
            ' savecounter is set at once so that a click arriving while this handler is still
            ' running skips the whole save; it returns to 0 after the prompt or on a
            ' SqlCeException.
            savecounter = 1
            ' initialize each variable which will be included in the database before using them.

            exSet1 = textbox1Value
            ' Copying happens before any insert, so the rows use the field values as they were at
            ' this click, including 0 for any box left empty or cleared.
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' In the future this app could allow the user to enter a username.
            ' For now user_name data value is set in the code.
            workout_date = System.DateTime.Today()
            ' Every row gets this same user name; nothing on this form lets it vary.
            user_name = "xxx"


            thisexercise = "Squats"
            Dim myconnection As SqlCeConnection
            ' Starting as Nothing gives the variable a defined value on every path that reaches
            ' the Finally block.
            myconnection = Nothing

            Try
                'make a string containing the SQL insert command
                myconnection = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                'make a command object
                Dim mycommand As SqlCeCommand = myconnection.CreateCommand()
                ' Three command objects, one per set, are bound to the same connection, which is
                ' opened once and shared by the three inserts.
                Dim mycommand2 As SqlCeCommand = myconnection.CreateCommand()
                Dim mycommand3 As SqlCeCommand = myconnection.CreateCommand()

                ' use parameters with insert commands to help avoid "Injection Attacks"
                'in this one command specify the db column names in which values will be inserted 
                '  and give a parameter name for each one
                'Note that the parameter names need NOT be the same as the database field names
                mycommand.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps)" _
                                    + " Values (?,?,?,?,?,?)"

                'add parameters to the command. You MUST tell the parameter what type it
                'is (eg. text, integer, date), and also how many characters (text).
                mycommand.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                ' With ? placeholders the values are bound by position, so these Add calls must
                ' run in the column-list order user_name, date, exercise, set_number, weight,
                ' reps. The names only serve to look the parameters up when their values are set.
                mycommand.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                ' The sizes 30 and 35 match the nchar(30) and nchar(35) columns created in
                ' CreateDatabase.
                mycommand.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                mycommand.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                mycommand.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                mycommand.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                ' set the parameter values
                mycommand.Parameters("user_name").Value = user_name
                mycommand.Parameters("date").Value = workout_date 'exdate
                mycommand.Parameters("exercise").Value = thisexercise
                ' set_number takes whatever the user keyed into the group's first box, not a fixed
                ' 1, 2 or 3; a box that was never set saves 0.
                mycommand.Parameters("set_number").Value = exSet1
                mycommand.Parameters("weight").Value = exWeight1
                mycommand.Parameters("reps").Value = exReps1


                ' must open connection before doing non-query commands
                myconnection.Open()

                ' Each ExecuteNonQuery inserts one row straight away. The three inserts are
                ' separate, so if the second or third throws, the rows already inserted by this
                ' click stay in the table.
                mycommand.ExecuteNonQuery()

                'in this one command specify the db column names in which values will be inserted 
                '  and give a parameter name for each one
                'Note that the parameter names need NOT be the same as the database field names
                mycommand2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps)" _
                                    + " Values (?,?,?,?,?,?)"

                'add parameters to the command. You MUST tell the parameter what type it
                'is (eg. text, integer, date), and also how many characters (text).
                mycommand2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                mycommand2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                mycommand2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                mycommand2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                mycommand2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                mycommand2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                ' set the parameter values
                mycommand2.Parameters("user_name").Value = user_name
                mycommand2.Parameters("date").Value = workout_date 'exdate
                mycommand2.Parameters("exercise").Value = thisexercise
                ' The second row takes the 4b/5/6 group's values through exSet2, exWeight2 and
                ' exReps2.
                mycommand2.Parameters("set_number").Value = exSet2
                mycommand2.Parameters("weight").Value = exWeight2
                mycommand2.Parameters("reps").Value = exReps2

                ' No Open here: the connection opened before the first insert is still open.
                mycommand2.ExecuteNonQuery()

                'in this one command specify the db column names in which values will be inserted 
                '  and give a parameter name for each one
                'Note that the parameter names need NOT be the same as the database field names
                mycommand3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps)" _
                                    + " Values (?,?,?,?,?,?)"

                'add parameters to the command. You MUST tell the parameter what type it
                'is (eg. text, integer, date), and also how many characters (text).
                mycommand3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                mycommand3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                mycommand3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                mycommand3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                mycommand3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                mycommand3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                ' set the parameter values
                mycommand3.Parameters("user_name").Value = user_name
                mycommand3.Parameters("date").Value = workout_date 'exdate
                mycommand3.Parameters("exercise").Value = thisexercise
                mycommand3.Parameters("set_number").Value = exSet3
                mycommand3.Parameters("weight").Value = exWeight3
                mycommand3.Parameters("reps").Value = exReps3

                ' Third and last row for this click; once it succeeds, control passes through
                ' Finally and on to the prompt below.
                mycommand3.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' A SqlCeException from Open or from any of the three inserts ends up here; the
                ' message names the exercise and adds the engine's own text.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                ' Resetting savecounter lets the user press Save again after the failure; Exit Sub
                ' skips the prompt, but Finally still runs first.
                savecounter = 0
                Exit Sub
            Finally
                ' The connection is closed here on both the success and the failure path, and only
                ' when it reached the Open state.
                If myconnection.State = ConnectionState.Open Then
                    myconnection.Close()
                End If
            End Try

            ' YesNoCancel gives three outcomes: Yes clears the sheet for another three sets, No
            ' hides the form, and Cancel leaves the entries in place, so pressing Save again would
            ' insert the same values as new rows.
            clickResults = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If clickResults = MsgBoxResult.Yes Then
                ' Both the box text and each matching field are cleared, because Save reads the
                ' fields; clearing only the text would save the old numbers again.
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
                ' Focus returns to the first box so the keypad can start on the next set straight
                ' away.
                TextBox1.Focus()
            End If
            If clickResults = MsgBoxResult.No Then
                ' Hide keeps this instance and its field values alive; the boxes still hold the
                ' numbers just saved.
                Me.Hide()
            End If

            ' Every path that reaches this line resets savecounter, whichever button was chosen,
            ' so the next click can save again.
            savecounter = 0

        End If

    End Sub
End Class
