' Collects up to three sets of one exercise (set number, weight and reps for each) through an
' on-screen keypad of picture boxes, then saves them as three rows in a SQL Server Compact
' database file. Each digit key appends to whichever of the nine text boxes holds focus and
' mirrors the result into an Integer field. The save handler copies those fields into the ex
' fields and binds them into three parameterized inserts, creating the file and its table first if
' the file is absent. The clear key, the digit keys and each box's GotFocus event share clrcounter
' to tell a single clear from a repeated one. Menu handlers open other forms through references
' kept on formTracker.
Imports System.Windows.Forms
Imports System.IO
Imports System.Data
Imports System.Data.Common
Imports Microsoft.VisualBasic
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

''' <summary>
''' The nine boxes form three rows, matching how the save handler reads them: TextBox1, TextBox2 and
''' TextBox3 hold set number, weight and reps of the first row, TextBox4b, TextBox5 and TextBox6 the
''' second, and TextBox7b, TextBox8 and TextBox9 the third.
''' </summary>
Public Class Preacher_Curls_Sheet

    ''' <summary>
    ''' InitializeComponent must run before Load or any handler touches TextBox1 through TextBox9,
    ''' since it is what creates those controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    '       Declaration to open the textbox
    '       into numeric values
    Private textbox1Value As Integer
    ''' <summary>
    ''' Integer mirrors of the nine boxes, one field per box. The keypad and clear handlers write
    ''' them and the save handler reads them. A value of 0 stands for an empty or untouched box.
    ''' </summary>
    Private textbox2Value As Integer
    Private textbox3Value As Integer
    Private textbox4bValue As Integer
    Private textbox5Value As Integer
    Private textbox6Value As Integer
    Private textbox7bValue As Integer
    Private textbox8Value As Integer
    Private textbox9Value As Integer

    '       Declaration of varibles to clear
    '       keypad
    '       when focus changes
    Private clrcounter As Integer = 0

    ''' <summary>
    ''' savecounter is 1 only while the save handler's body is running and is set back to 0 both on
    ''' a database error and after the closing prompt.
    ''' </summary>
    Private savecounter As Integer = 0

    '       Declaration of variables to save
    '       workout information 
    Private user_name As String
    ''' <summary>
    ''' These fields hold one save's row data and are refilled on every save. Their values are never
    ''' read before the save handler assigns them.
    ''' </summary>
    Private workout_date As Date
    Private thisexercise As String
    Private exSet1 As Integer
    Private exWeight1 As Integer
    Private exReps1 As Integer
    Private exSet2 As Integer
    Private exWeight2 As Integer
    Private exReps2 As Integer
    Private exSet3 As Integer
    Private exWeight3 As Integer
    Private exReps3 As Integer

    '
    '       MENU CONTROLLER
    '
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Unlike the other menu handlers, an existing wizard is not reused: it is closed and a new
        ' WorkoutWizard takes its place, so each click shows a freshly built wizard.
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        Else
            ' The old instance is closed before its reference is overwritten, so the replaced
            ' window does not stay on screen alongside the new one.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' This handler and the similar ones below create their form on first use and then show the
    ''' same stored instance on later clicks. A form therefore keeps its state between visits for as
    ''' long as formTracker holds it.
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

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts()
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub
    ''' <summary>
    ''' Starting in TextBox1 sends the first keypad press to the first row's set number. A keypad
    ''' press while no box has focus changes nothing.
    ''' </summary>
    Private Sub Preacher_Curls_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()


    End Sub
    '
    '   Create Database
    '
    Private Sub CreateDatabase()


        ' The same rooted file path is written out again in the connection below and in the save
        ' handler. A change of location has to be made in every copy.
        Dim dbName As String = "\My Documents\pww_dbase.sdf"
        Dim cstring As String = "data source=\My Documents\pww_dbase.sdf"


        ' Only the file's presence is checked. An existing file is left untouched, and the table
        ' is created only during the run that creates the file itself.
        If File.Exists(dbName) Then
        Else
            ' SqlCeEngine.CreateDatabase produces an empty database file. The engine is disposed
            ' before a separate connection opens that file to add the table.
            Dim wu_engine As New SqlServerCe.SqlCeEngine(cstring)
            wu_engine.CreateDatabase()
            wu_engine.Dispose()
            Dim wu_conn As New SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                wu_conn.Open()
                ' exercise_id is an identity column that starts at 0 and steps by 1, so the first
                ' set ever saved gets id 0. The comment column is not written by this form's
                ' insert and has no default, so it stays null. The 30- and 35-character widths
                ' match the parameter sizes used when inserting.
                Dim createTableSql As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim createTableCmd As New SqlCeCommand(createTableSql, wu_conn)
                createTableCmd.CommandType = CommandType.Text
                createTableCmd.ExecuteNonQuery()
            Finally
                ' Finally closes the connection even if CREATE TABLE throws. The exception still
                ' leaves this method, and the save handler calls it outside its own Try, so a
                ' failure here ends the click handler before any insert.
                wu_conn.Close()
            End Try
        End If

    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''
    '   Number Pad and backsapce for this sheet
    '''''''''''''''''''''''''''''''''''''''''''''''''''

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit press resets clrcounter, so the next clear-key press empties only the focused
        ' box again. Handling DoubleClick as well as Click lets a quick second tap still enter a
        ' digit.
        clrcounter = 0
        ' Comparing the text with 10000 converts the string to a number. With TextBox1 at 999, a
        ' press gives 9991, which is kept. At 1000 it gives 10001, which is above 10000, so the
        ' box restarts at just 1.
        If TextBox1.Focused = True Then
            TextBox1.Text += "1"
            If TextBox1.Text > 10000 Then

                TextBox1.Text = "1"
            End If
            ' The cap check runs before this conversion, so the field always ends between 0 and
            ' 10000 and cannot overflow an Integer. The text may keep leading zeros, such as 007,
            ' which converts to 7.
            textbox1Value = TextBox1.Text
        End If


        ' The same append, cap and mirror steps repeat for the other eight boxes. Only one control
        ' can hold focus, so at most one of these blocks runs per press.
        If TextBox2.Focused = True Then
            TextBox2.Text += "1"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text += "1"
            If TextBox3.Text > 10000 Then

                TextBox3.Text = "1"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text += "1"
            If TextBox4b.Text > 10000 Then

                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text += "1"
            If TextBox5.Text > 10000 Then

                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If


        If TextBox6.Focused = True Then
            TextBox6.Text += "1"
            If TextBox6.Text > 10000 Then

                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text += "1"
            If TextBox7b.Text > 10000 Then

                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If


        If TextBox8.Focused = True Then
            TextBox8.Text += "1"
            If TextBox8.Text > 10000 Then

                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text += "1"
            If TextBox9.Text > 10000 Then

                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Digit 2 follows the same steps. A box at 5000 becomes 50002, which is above the cap, so it
    ''' restarts at 2. A box at 500 becomes 5002 and is kept.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "2"
            If TextBox1.Text > 10000 Then

                TextBox1.Text = "2"
            End If
            textbox1Value = TextBox1.Text
        End If


        If TextBox2.Focused = True Then
            TextBox2.Text += "2"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text += "2"
            If TextBox3.Text > 10000 Then

                TextBox3.Text = "2"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text += "2"
            If TextBox4b.Text > 10000 Then

                TextBox4b.Text = "2"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text += "2"
            If TextBox5.Text > 10000 Then

                TextBox5.Text = "2"
            End If
            textbox5Value = TextBox5.Text
        End If


        If TextBox6.Focused = True Then
            TextBox6.Text += "2"
            If TextBox6.Text > 10000 Then

                TextBox6.Text = "2"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text += "2"
            If TextBox7b.Text > 10000 Then

                TextBox7b.Text = "2"
            End If
            textbox7bValue = TextBox7b.Text
        End If


        If TextBox8.Focused = True Then
            TextBox8.Text += "2"
            If TextBox8.Text > 10000 Then

                TextBox8.Text = "2"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text += "2"
            If TextBox9.Text > 10000 Then

                TextBox9.Text = "2"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Digit 3 follows the same steps. A box at 3333 becomes 33333 and restarts at 3. A box left
    ''' empty by the clear key simply shows 3, and its field becomes 3.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "3"
            If TextBox1.Text > 10000 Then

                TextBox1.Text = "3"
            End If
            textbox1Value = TextBox1.Text
        End If


        If TextBox2.Focused = True Then
            TextBox2.Text += "3"
            If TextBox2.Text > 10000 Then

                TextBox2.Text = "3"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text += "3"
            If TextBox3.Text > 10000 Then

                TextBox3.Text = "3"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text += "3"
            If TextBox4b.Text > 10000 Then

                TextBox4b.Text = "3"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text += "3"
            If TextBox5.Text > 10000 Then

                TextBox5.Text = "3"
            End If
            textbox5Value = TextBox5.Text
        End If


        If TextBox6.Focused = True Then
            TextBox6.Text += "3"
            If TextBox6.Text > 10000 Then

                TextBox6.Text = "3"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text += "3"
            If TextBox7b.Text > 10000 Then

                TextBox7b.Text = "3"
            End If
            textbox7bValue = TextBox7b.Text
        End If


        If TextBox8.Focused = True Then
            TextBox8.Text += "3"
            If TextBox8.Text > 10000 Then

                TextBox8.Text = "3"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text += "3"
            If TextBox9.Text > 10000 Then

                TextBox9.Text = "3"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Digit 4 follows the same steps. A box at 1000 becomes 10004 and restarts at 4, while a box
    ''' at 100 becomes 1004 and stays.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "4"
            If TextBox1.Text > 10000 Then

                TextBox1.Text = "4"
            End If
            textbox1Value = TextBox1.Text
        End If


        If TextBox2.Focused = True Then
            TextBox2.Text += "4"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text += "4"
            If TextBox3.Text > 10000 Then

                TextBox3.Text = "4"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text += "4"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text += "4"
            If TextBox5.Text > 10000 Then

                TextBox5.Text = "4"
            End If
            textbox5Value = TextBox5.Text
        End If


        If TextBox6.Focused = True Then
            TextBox6.Text += "4"
            If TextBox6.Text > 10000 Then

                TextBox6.Text = "4"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text += "4"
            If TextBox7b.Text > 10000 Then

                TextBox7b.Text = "4"
            End If
            textbox7bValue = TextBox7b.Text
        End If


        If TextBox8.Focused = True Then
            TextBox8.Text += "4"
            If TextBox8.Text > 10000 Then

                TextBox8.Text = "4"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text += "4"
            If TextBox9.Text > 10000 Then

                TextBox9.Text = "4"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 5 follows the same steps. A box showing 0 becomes 05, which the field stores as 5
    ''' while the box still displays the leading zero.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "5"
            If TextBox1.Text > 10000 Then

                TextBox1.Text = "5"
            End If
            textbox1Value = TextBox1.Text
        End If


        If TextBox2.Focused = True Then
            TextBox2.Text += "5"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text += "5"
            If TextBox3.Text > 10000 Then

                TextBox3.Text = "5"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text += "5"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text += "5"
            If TextBox5.Text > 10000 Then

                TextBox5.Text = "5"
            End If
            textbox5Value = TextBox5.Text
        End If


        If TextBox6.Focused = True Then
            TextBox6.Text += "5"
            If TextBox6.Text > 10000 Then

                TextBox6.Text = "5"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text += "5"
            If TextBox7b.Text > 10000 Then

                TextBox7b.Text = "5"
            End If
            textbox7bValue = TextBox7b.Text
        End If


        If TextBox8.Focused = True Then
            TextBox8.Text += "5"
            If TextBox8.Text > 10000 Then

                TextBox8.Text = "5"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text += "5"
            If TextBox9.Text > 10000 Then

                TextBox9.Text = "5"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Digit 6 follows the same steps. A box at 999 becomes 9996 and is kept, while 9999 becomes
    ''' 99996 and restarts at 6.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "6"
            If TextBox1.Text > 10000 Then

                TextBox1.Text = "6"
            End If
            textbox1Value = TextBox1.Text
        End If


        If TextBox2.Focused = True Then
            TextBox2.Text += "6"
            If TextBox2.Text > 10000 Then

                TextBox2.Text = "6"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text += "6"
            If TextBox3.Text > 10000 Then

                TextBox3.Text = "6"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text += "6"
            If TextBox4b.Text > 10000 Then

                TextBox4b.Text = "6"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text += "6"
            If TextBox5.Text > 10000 Then

                TextBox5.Text = "6"
            End If
            textbox5Value = TextBox5.Text
        End If


        If TextBox6.Focused = True Then
            TextBox6.Text += "6"
            If TextBox6.Text > 10000 Then

                TextBox6.Text = "6"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text += "6"
            If TextBox7b.Text > 10000 Then

                TextBox7b.Text = "6"
            End If
            textbox7bValue = TextBox7b.Text
        End If


        If TextBox8.Focused = True Then
            TextBox8.Text += "6"
            If TextBox8.Text > 10000 Then

                TextBox8.Text = "6"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text += "6"
            If TextBox9.Text > 10000 Then

                TextBox9.Text = "6"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 7 follows the same steps. A box already at the maximum of 10000 becomes 100007 and
    ''' restarts at 7, so the largest value never grows further.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "7"
            If TextBox1.Text > 10000 Then

                TextBox1.Text = "7"
            End If
            textbox1Value = TextBox1.Text
        End If


        If TextBox2.Focused = True Then
            TextBox2.Text += "7"
            If TextBox2.Text > 10000 Then

                TextBox2.Text = "7"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text += "7"
            If TextBox3.Text > 10000 Then

                TextBox3.Text = "7"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text += "7"
            If TextBox4b.Text > 10000 Then

                TextBox4b.Text = "7"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text += "7"
            If TextBox5.Text > 10000 Then

                TextBox5.Text = "7"
            End If
            textbox5Value = TextBox5.Text
        End If


        If TextBox6.Focused = True Then
            TextBox6.Text += "7"
            If TextBox6.Text > 10000 Then

                TextBox6.Text = "7"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text += "7"
            If TextBox7b.Text > 10000 Then

                TextBox7b.Text = "7"
            End If
            textbox7bValue = TextBox7b.Text
        End If


        If TextBox8.Focused = True Then
            TextBox8.Text += "7"
            If TextBox8.Text > 10000 Then

                TextBox8.Text = "7"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text += "7"
            If TextBox9.Text > 10000 Then

                TextBox9.Text = "7"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 8 follows the same steps. The cap counts the newly added digit, so 1000 becomes 10008
    ''' and restarts at 8, while 100 becomes 1008 and stays.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "8"
            If TextBox1.Text > 10000 Then

                TextBox1.Text = "8"
            End If
            textbox1Value = TextBox1.Text
        End If


        If TextBox2.Focused = True Then
            TextBox2.Text += "8"
            If TextBox2.Text > 10000 Then

                TextBox2.Text = "8"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text += "8"
            If TextBox3.Text > 10000 Then

                TextBox3.Text = "8"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text += "8"
            If TextBox4b.Text > 10000 Then

                TextBox4b.Text = "8"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text += "8"
            If TextBox5.Text > 10000 Then

                TextBox5.Text = "8"
            End If
            textbox5Value = TextBox5.Text
        End If


        If TextBox6.Focused = True Then
            TextBox6.Text += "8"
            If TextBox6.Text > 10000 Then

                TextBox6.Text = "8"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text += "8"
            If TextBox7b.Text > 10000 Then

                TextBox7b.Text = "8"
            End If
            textbox7bValue = TextBox7b.Text
        End If


        If TextBox8.Focused = True Then
            TextBox8.Text += "8"
            If TextBox8.Text > 10000 Then

                TextBox8.Text = "8"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text += "8"
            If TextBox9.Text > 10000 Then

                TextBox9.Text = "8"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Digit 9 follows the same steps. A box at 9999 becomes 99999 and restarts at 9, and its field
    ''' drops from 9999 to 9.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "9"
            If TextBox1.Text > 10000 Then

                TextBox1.Text = "9"
            End If
            textbox1Value = TextBox1.Text
        End If


        If TextBox2.Focused = True Then
            TextBox2.Text += "9"
            If TextBox2.Text > 10000 Then

                TextBox2.Text = "9"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text += "9"
            If TextBox3.Text > 10000 Then

                TextBox3.Text = "9"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text += "9"
            If TextBox4b.Text > 10000 Then

                TextBox4b.Text = "9"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text += "9"
            If TextBox5.Text > 10000 Then

                TextBox5.Text = "9"
            End If
            textbox5Value = TextBox5.Text
        End If


        If TextBox6.Focused = True Then
            TextBox6.Text += "9"
            If TextBox6.Text > 10000 Then

                TextBox6.Text = "9"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text += "9"
            If TextBox7b.Text > 10000 Then

                TextBox7b.Text = "9"
            End If
            textbox7bValue = TextBox7b.Text
        End If


        If TextBox8.Focused = True Then
            TextBox8.Text += "9"
            If TextBox8.Text > 10000 Then

                TextBox8.Text = "9"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text += "9"
            If TextBox9.Text > 10000 Then

                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 0 is the one key that can lift a four-digit entry to exactly 10000: 1000 becomes
    ''' 10000, which is not above the cap and is kept. At 1001 the result is 10010, so the box
    ''' restarts at 0 and its field becomes 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text += "0"
            If TextBox1.Text > 10000 Then

                TextBox1.Text = "0"
            End If
            textbox1Value = TextBox1.Text
        End If


        If TextBox2.Focused = True Then
            TextBox2.Text += "0"
            If TextBox2.Text > 10000 Then

                TextBox2.Text = "0"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text += "0"
            If TextBox3.Text > 10000 Then

                TextBox3.Text = "0"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text += "0"
            If TextBox4b.Text > 10000 Then

                TextBox4b.Text = "0"
            End If
            textbox4bValue = TextBox4b.Text
        End If


        If TextBox5.Focused = True Then
            TextBox5.Text += "0"
            If TextBox5.Text > 10000 Then

                TextBox5.Text = "0"
            End If
            textbox5Value = TextBox5.Text
        End If


        If TextBox6.Focused = True Then
            TextBox6.Text += "0"
            If TextBox6.Text > 10000 Then

                TextBox6.Text = "0"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text += "0"
            If TextBox7b.Text > 10000 Then

                TextBox7b.Text = "0"
            End If
            textbox7bValue = TextBox7b.Text
        End If


        If TextBox8.Focused = True Then
            TextBox8.Text += "0"
            If TextBox8.Text > 10000 Then

                TextBox8.Text = "0"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text += "0"
            If TextBox9.Text > 10000 Then

                TextBox9.Text = "0"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' The clear key works on two levels. The first press empties only the focused box and sets
    ''' clrcounter to 1. A second press, with no digit press or focus change in between, empties all
    ''' nine boxes and their fields and returns to TextBox1.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick

        '   code to reset keypad numbers 
        '   when empty 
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

            ' Once TextBox1 holds focus, the TextBox1 check below also runs. clrcounter therefore
            ' ends at 1 rather than 0, and a further press clears all nine boxes again.
            TextBox1.Focus()
        End If

        ' For example, with 45 in TextBox5, one press empties it and sets clrcounter to 1.
        ' Pressing 3 then resets the counter, so another clear press empties TextBox5 only.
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
    ''' Each GotFocus handler resets clrcounter. The first clear press after moving to another box
    ''' therefore empties only that box, not all nine.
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

    '   Code to change focus to next TextBox

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Char comparison uses the character code, so the range admits exactly 0 through 9.
        ' Setting Handled drops any other key before the box shows it. Digits typed this way
        ' change only the box's text; the matching Integer field is updated by the keypad
        ' handlers, not here.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The next key moves focus one box along the order TextBox1, 2, 3, 4b, 5, 6, 7b, 8, 9, then
    ''' wraps from TextBox9 back to TextBox1.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' chgfocus allows only one move per press. Without it, after TextBox1 hands focus to
        ' TextBox2, each later check would find its box newly focused and pass focus on, so every
        ' press would end back in TextBox1.
        Dim chgfocus As Integer = 0
        If TextBox1.Focused = True And chgfocus = 0 Then

            TextBox2.Focus()
            chgfocus = 1
        End If

        If TextBox2.Focused = True And chgfocus = 0 Then

            TextBox3.Focus()
            chgfocus = 1
        End If

        If TextBox3.Focused = True And chgfocus = 0 Then
            TextBox4b.Focus()
            chgfocus = 1
        End If

        If TextBox4b.Focused = True And chgfocus = 0 Then
            TextBox5.Focus()
            chgfocus = 1
        End If


        If TextBox5.Focused = True And chgfocus = 0 Then
            TextBox6.Focus()
            chgfocus = 1
        End If

        If TextBox6.Focused = True And chgfocus = 0 Then

            TextBox7b.Focus()
            chgfocus = 1
        End If

        If TextBox7b.Focused = True And chgfocus = 0 Then
            TextBox8.Focus()
            chgfocus = 1
        End If

        If TextBox8.Focused = True And chgfocus = 0 Then
            TextBox9.Focus()
            chgfocus = 1
        End If

        ' This last check is reached with chgfocus still 0 only when TextBox9 was focused at the
        ' start of the press, which closes the cycle at TextBox1.
        If TextBox9.Focused = True And chgfocus = 0 Then
            TextBox1.Focus()
            chgfocus = 1
        End If

    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''
    '       SAVE BUTTON
    '''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        '   Create database if database does not exist
        CreateDatabase()

        '   accept the values in the text box and store them
        '   in the proper variable
        '   Then save the workout information in the database
        If savecounter = 0 Then
            ' From here until the handler finishes, savecounter stays 1, so a click handled in
            ' that span skips the whole body.
            savecounter = 1

            ' Values come from the Integer fields, not from the boxes' Text. A row whose boxes
            ' were never filled is still inserted with zeros, because all three inserts run
            ' whenever no error occurs.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today has midnight as its time, so every set saved on the same day carries the
            ' same date value.
            workout_date = Date.Today
            Dim wuMsgBoxResult As MsgBoxResult
            ' Every row gets this fixed user name and the fixed exercise name below. Both fit
            ' within their 30- and 35-character parameters.
            user_name = "xxx"
            thisexercise = "Preacher Curls"

            ' Declared before Try and set to Nothing so the Finally block can refer to it.
            Dim wuConn As SqlCeConnection = Nothing
            Try

                ' This opens the file CreateDatabase just ensured exists. The connection is opened
                ' only after the first command is fully prepared.
                wuConn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                Dim insertCmd1 As SqlCeCommand = wuConn.CreateCommand
                Dim insertCmd2 As SqlCeCommand = wuConn.CreateCommand
                Dim insertCmd3 As SqlCeCommand = wuConn.CreateCommand

                ' The ? placeholders are filled by position, so the parameters must be added in
                ' the same order as the column list. The names serve only to look each parameter
                ' up when setting its value.
                insertCmd1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' Sizes 30 and 35 match the user_name and exercise column widths defined in
                ' CreateDatabase.
                insertCmd1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NVarChar, 30))
                insertCmd1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insertCmd1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NVarChar, 35))
                insertCmd1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insertCmd1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insertCmd1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                insertCmd1.Parameters("user_name").Value = user_name
                insertCmd1.Parameters("date").Value = workout_date
                insertCmd1.Parameters("exercise").Value = thisexercise
                insertCmd1.Parameters("set_number").Value = exSet1
                insertCmd1.Parameters("weight").Value = exWeight1
                insertCmd1.Parameters("reps").Value = exReps1


                ' One open connection serves all three inserts, with no transaction around them.
                ' Each insert commits on its own, so if the second or third fails, rows already
                ' inserted stay in the table.
                wuConn.Open()
                insertCmd1.ExecuteNonQuery()


                ' The second and third commands repeat the same statement and parameter setup,
                ' bound to the second and third rows' values.
                insertCmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                insertCmd2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NVarChar, 30))
                insertCmd2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insertCmd2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NVarChar, 35))
                insertCmd2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insertCmd2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insertCmd2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                insertCmd2.Parameters("user_name").Value = user_name
                insertCmd2.Parameters("date").Value = workout_date
                insertCmd2.Parameters("exercise").Value = thisexercise
                insertCmd2.Parameters("set_number").Value = exSet2
                insertCmd2.Parameters("weight").Value = exWeight2
                insertCmd2.Parameters("reps").Value = exReps2
                insertCmd2.ExecuteNonQuery()

                insertCmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                insertCmd3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NVarChar, 30))
                insertCmd3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insertCmd3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NVarChar, 35))
                insertCmd3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insertCmd3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insertCmd3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                insertCmd3.Parameters("user_name").Value = user_name
                insertCmd3.Parameters("date").Value = workout_date
                insertCmd3.Parameters("exercise").Value = thisexercise
                insertCmd3.Parameters("set_number").Value = exSet3
                insertCmd3.Parameters("weight").Value = exWeight3
                insertCmd3.Parameters("reps").Value = exReps3
                insertCmd3.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' Only SqlCeException is caught here. The user is told, savecounter returns to 0
                ' so Save can be pressed again, and Exit Sub skips the prompt below, with the
                ' Finally block still running first. Any other exception leaves the handler after
                ' Finally closes the connection.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                'Makes sure the Connexion to the SQL Server CE Database is closed


                If wuConn.State = ConnectionState.Open Then

                    ' Closing only when the state is Open lets this block run after failures that
                    ' happen before Open is reached.
                    wuConn.Close()
                End If
            End Try

            ' Yes clears every box and field and returns to TextBox1 for another three sets. No
            ' hides the form. Cancel leaves the saved entries on screen as they are.
            wuMsgBoxResult = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")


            If wuMsgBoxResult = MsgBoxResult.Yes Then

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


            If wuMsgBoxResult = MsgBoxResult.No Then

                ' Hide keeps this form instance and its fields, so showing the same instance again
                ' brings back the last entries.
                Me.Hide()
            End If

            ' This is reached after any of the three answers, so the next Save click runs the body
            ' again.
            savecounter = 0

        End If

    End Sub

End Class
