' Records three sets of one exercise, each as set number, weight and reps, keyed into nine text
' boxes through an on-screen keypad of picture boxes, and saves them as three rows in a local SQL
' Server Compact database. The digit handlers append to whichever box has focus and copy its
' number into a matching integer field, and the save handler reads those fields rather than the
' box text. A clear key empties the focused box on the first press and all nine boxes on a second
' press in a row; clrcounter tracks this, and any digit press or change of focus resets it. A next
' key steps focus through the boxes in a fixed ring, and the menu items open other forms through
' shared slots in formTracker. Saving calls CreateDatabase first, so the file and its table exist
' before the inserts run.
Imports System.io 'for open, close functions
Imports System.text ' for the append function
Imports System.Windows.Forms
Imports System.Data                 'declare that we will use Ado.net in our application
Imports System.Data.sqlClient       'declare that the specific database we will connect to will be Microsoft SQL Server
Imports System.Data.SqlServerCe  'must add this imports statement in order to work with database
Public Class Side_Leg_Raises_Sheet

    ''' <summary>
    ''' Integer copies of the nine boxes, set by the digit handlers, the clear key and the Yes
    ''' branch of the save dialog; Save reads only these. Boxes 1 to 3 map to set, weight and reps
    ''' of the first set, 4b to 6 to the second set, and 7b to 9 to the third set. Each field starts
    ''' at 0, so a box never filled through the keypad saves as 0.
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
    ''' A value of 1 means the last keypad action was a single-box clear, so the next clear press
    ''' empties all nine boxes. A digit press, or any box gaining focus, sets it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while a save is running, so a Save click that arrives in that time skips the whole
    ''' body. It goes back to 0 after a database error and after the closing dialog.
    ''' </summary>
    Dim savecounter As Integer = 0
    'data of this exercise: user_name, date, exercise, and set number, weight and reps of sets 1, 2 and 3
    Dim user_name As String
    ''' <summary>
    ''' Set from Today() at save time, so it holds a date with no time of day. All three rows of one
    ''' save share it.
    ''' </summary>
    Dim workout_date As Date
    Dim thisexercise As String
    ''' <summary>
    ''' Filled from the textbox fields at the start of each save. exSet1 to exReps1 come from boxes
    ''' 1 to 3, the second trio from 4b to 6, and the third from 7b to 9.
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
    ''' InitializeComponent creates the text boxes, picture boxes and menu items that the Handles
    ''' clauses below attach to, so it must run before the form is shown.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Menu Items"

    ''' <summary>
    ''' Unlike the other menu handlers, this one closes any wizard that is already open and builds a
    ''' new one, so the wizard always starts from a fresh instance.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        Else
            ' The old wizard is closed before its slot is overwritten, so the previous instance
            ' does not stay on screen once formTracker no longer refers to it.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        End If

        formTracker.frmWorkoutWizard.Show()

    End Sub

    ''' <summary>
    ''' Creates the form only when its formTracker slot is empty and otherwise shows the stored
    ''' instance again, so that form keeps its state between visits. The remaining handlers in this
    ''' region follow the same create-once pattern, each with its own slot.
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

#End Region
    'This method is called when the form is loaded.
    Private Sub Side_Leg_Raises_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set focus to first textbox when form initializes
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Makes the database file and its Workout_ppc table on first use. Existence is judged only by
    ''' the file path, so the table is created only together with a new file. Because it is called
    ''' at the start of every save, it does nothing after the first time.
    ''' </summary>
    Private Sub CreateDatabase()
        ' The same fixed path appears in the engine string here, the connection string below and
        ' the save handler's connection, so moving the database means changing every one of them.
        If Not File.Exists("\My Documents\pww_dbase.sdf") Then
            ' The file has to be created by SqlCeEngine before any SqlCeConnection can open it.
            Dim database As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf") 'create database if it doesn't exist

            database.CreateDatabase()   ' create the database file
            Dim constr As String = "Data Source=\My Documents\pww_dbase.sdf" ' define a connection string variable
            Dim conn As New SqlCeConnection(constr) 'create a connection to the database
            conn.Open() ' open the connection
            ' exercise_id is an identity that starts at 0 and steps by 1, so rows get keys 0, 1, 2
            ' and so on, and identical sets are stored as separate rows. The nchar widths 30 and
            ' 35 match the parameter sizes used in the save handler. The comment column is never
            ' written there, so it stays NULL.
            Dim sql As String = _
             "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))" 'write my create table script
            Dim comm As New SqlCeCommand(sql, conn) ' create command passing the sql and conn object
            comm.CommandType = CommandType.Text ' the command is a text statement
            comm.ExecuteNonQuery() ' execute the command
            conn.Close() ' close the connection
        End If
    End Sub
    'Digit 1
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit press ends any pending two-press clear, so the next clear press only empties the
        ' focused box.
        clrcounter = 0
        ' Each of the nine blocks tests one box. Only the box with focus takes the digit, and its
        ' text and its integer field are updated together. If no box has focus, the press only
        ' resets clrcounter.
        If TextBox1.Focused = True Then
            ' With two string operands, + concatenates, so the digit is appended: "12" becomes
            ' "121". An empty box becomes just "1".
            TextBox1.Text = TextBox1.Text + "1"
            ' Comparing the text with the number 10000 converts the text to a number first. If the
            ' new value passes 10000, the box restarts with only the new digit: "1000" plus 1
            ' gives "10001", which is over the limit, so the box shows "1".
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' This converts the text to Integer implicitly, so the box must hold digits only. Text
            ' typed from the keyboard does not pass through here, so it reaches the field only
            ' when a keypad digit is next pressed in that box.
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
    'Digit 2
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "2"
            ' For example, "500" plus 2 gives "5002", which is under the cap and stays; "9999"
            ' plus 2 gives "99992", which resets the box to "2".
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
    'Digit 3
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "3"
            ' Leading zeros pass through: "0" followed by 3 gives "03", which compares and
            ' converts as 3. The box shows "03" while the field holds 3.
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
    'Digit 4
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        ' Focused is read when the click happens, so the digit goes to whichever box the user last
        ' selected.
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
    'Digit 5
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "5"
            ' For example, "1000" plus 5 gives "10005", which is over 10000, so the box restarts
            ' as "5".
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
    'Digit 6
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "6"
            ' The reset replaces the whole entry with the pressed digit, so the earlier number is
            ' dropped rather than shortened.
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
    'Digit 7
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "7"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            ' This assignment keeps the field in step with the text on every digit press,
            ' including the press that triggers the reset above.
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
    'Digit 8
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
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
            ' textbox8Value becomes the weight of the third row when saved.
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
    'Digit 9
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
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
            ' For example, "9999" plus 9 gives "99999", which is over the cap, so the box restarts
            ' as "9".
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    'Digit 0
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "0"
            ' "1000" plus 0 gives "10000", which is not greater than 10000, so it is kept; this is
            ' how a box reaches its largest value of 10000. A 0 pressed on an empty box gives "0",
            ' stored as 0.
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
    'code for clr button
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' Second clear press in a row: clrcounter is still 1 from the previous press, so all nine
        ' boxes and fields are emptied and focus goes to TextBox1. A digit press or a change of
        ' focus in between would have reset clrcounter to 0 and made this a single-box clear.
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
            ' The single-box checks below still run after this. If TextBox1 now has focus, it is
            ' cleared again and clrcounter goes back to 1, so a further clear press empties all
            ' nine boxes once more.
            TextBox1.Focus()
        End If
        ' First press: this empties only the focused box and arms the full clear by setting
        ' clrcounter to 1, even when the box was already empty.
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
    ' this event code added to all 9 textbox_focused event code in designer panel
    Private Sub TextBox1_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        'reset the clear counter to zero when this textbox gets focus
        clrcounter = 0
    End Sub
    ''' <summary>
    ''' Because every box resets clrcounter on focus, moving to another box between two clear
    ''' presses makes the second press clear only the new box.
    ''' </summary>
    Private Sub TextBox2_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        'reset the clear counter to zero when this textbox gets focus
        clrcounter = 0
    End Sub
    Private Sub TextBox3_focued(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
        'reset the clear counter to zero when this textbox gets focus
        clrcounter = 0
    End Sub
    Private Sub TextBox4b_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4b.GotFocus
        'reset the clear counter to zero when this textbox gets focus
        clrcounter = 0
    End Sub
    Private Sub TextBox5_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.GotFocus
        'reset the clear counter to zero when this textbox gets focus
        clrcounter = 0
    End Sub
    Private Sub TextBox6_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.GotFocus
        'reset the clear counter to zero when this textbox gets focus
        clrcounter = 0
    End Sub
    Private Sub TextBox7b_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7b.GotFocus
        'reset the clear counter to zero when this textbox gets focus
        clrcounter = 0
    End Sub
    Private Sub TextBox8_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.GotFocus
        'reset the clear counter to zero when this textbox gets focus
        clrcounter = 0
    End Sub
    Private Sub TextBox9_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus
        'reset the clear counter to zero when this textbox gets focus
        clrcounter = 0
    End Sub
    'code for down button

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' KeyChar comparisons are by character code, so only '0' to '9' pass as printable keys,
        ' while Char.IsControl lets backspace and other control characters through. Setting
        ' Handled stops the character reaching the box. Digits typed this way are not checked
        ' against the 10000 cap.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Moves focus one step around the ring TextBox1, 2, 3, 4b, 5, 6, 7b, 8, 9 and back to
    ''' TextBox1. If no box has focus, nothing moves.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' goback limits each click to one step. The checks run in sequence on the live focus, so
        ' without the flag a move from TextBox4b to TextBox5 would be seen by the next check and
        ' carried on through 6, 7b, 8 and 9, ending at TextBox1.
        Dim goback As Integer = 0
        If TextBox1.Focused = True And goback = 0 Then
            TextBox2.Focus()
            goback = 1
        End If
        If TextBox2.Focused = True And goback = 0 Then
            TextBox3.Focus()
            goback = 1
        End If
        If TextBox3.Focused = True And goback = 0 Then
            TextBox4b.Focus()
            goback = 1
        End If
        If TextBox4b.Focused = True And goback = 0 Then
            TextBox5.Focus()
            goback = 1
        End If
        If TextBox5.Focused = True And goback = 0 Then
            TextBox6.Focus()
            goback = 1
        End If
        If TextBox6.Focused = True And goback = 0 Then
            TextBox7b.Focus()
            goback = 1
        End If
        If TextBox7b.Focused = True And goback = 0 Then
            TextBox8.Focus()
            goback = 1
        End If
        If TextBox8.Focused = True And goback = 0 Then
            TextBox9.Focus()
            goback = 1
        End If
        ' Wraps from the last box back to the first, so repeated presses cycle through all nine
        ' boxes.
        If TextBox9.Focused = True And goback = 0 Then
            TextBox1.Focus()
            goback = 1
        End If
    End Sub
    'code for save button
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' This runs before the connection below is opened, so the file and table exist even on the
        ' very first save.
        CreateDatabase()
        Dim response As MsgBoxResult
        ' Both ways out of a started save, the error path and the normal end, put savecounter back
        ' to 0.
        If savecounter = 0 Then
            savecounter = 1
            ' These values come from the integer fields, not the text boxes.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Today() carries no time of day, so every save made on one day stores the same date
            ' value.
            workout_date = Today()
            Dim sqlConnection_var2 As SqlCeConnection
            ' The same fixed user name is written on every row.
            user_name = "xxx"
            ' The exercise name is stored in the exercise column and also appears in both message
            ' boxes.
            thisexercise = "Side Leg Raises"
            sqlConnection_var2 = Nothing

            ' Open connection and insert new records
            Try
                ' One connection serves all three commands. It is opened once, just before the
                ' first insert, and is closed in Finally.
                sqlConnection_var2 = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                ' Create and initialize SqlCommand
                Dim sqlCommand1 As SqlCeCommand = sqlConnection_var2.CreateCommand()
                Dim sqlCommand2 As SqlCeCommand = sqlConnection_var2.CreateCommand()
                Dim sqlCommand3 As SqlCeCommand = sqlConnection_var2.CreateCommand()

                ' The ? markers are filled in the order the parameters are added, so the Add calls
                ' must follow the column list. The names given to SqlCeParameter are used to look
                ' the parameters up when their values are set.
                sqlCommand1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
                                "Values (?,?,?,?,?,?)"
                ' Sizes 30 and 35 match the nchar widths of the user_name and exercise columns
                ' created in CreateDatabase.
                sqlCommand1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                sqlCommand1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                sqlCommand1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                sqlCommand1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                sqlCommand1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                sqlCommand1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                sqlCommand1.Parameters("user_name").Value = user_name
                sqlCommand1.Parameters("date").Value = workout_date
                sqlCommand1.Parameters("exercise").Value = thisexercise
                sqlCommand1.Parameters("set_number").Value = exSet1
                sqlCommand1.Parameters("weight").Value = exWeight1
                sqlCommand1.Parameters("reps").Value = exReps1

                ' The commands were built while the connection was closed; from here on, all three
                ' run on this one open connection.
                sqlConnection_var2.Open()
                ' Each insert stands alone, with no transaction around the three. If set 2 or set
                ' 3 fails, the rows already inserted stay in the table.
                sqlCommand1.ExecuteNonQuery()

                ' The second and third commands repeat the first with their own parameter objects;
                ' only the set, weight and reps values differ between the three rows.
                sqlCommand2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
                                             "Values (?,?,?,?,?,?)"
                sqlCommand2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                sqlCommand2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                sqlCommand2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                sqlCommand2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                sqlCommand2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                sqlCommand2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))


                sqlCommand2.Parameters("user_name").Value = user_name
                sqlCommand2.Parameters("date").Value = workout_date
                sqlCommand2.Parameters("exercise").Value = thisexercise
                sqlCommand2.Parameters("set_number").Value = exSet2
                sqlCommand2.Parameters("weight").Value = exWeight2
                sqlCommand2.Parameters("reps").Value = exReps2
                sqlCommand2.ExecuteNonQuery()

                sqlCommand3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
                                             "Values (?,?,?,?,?,?)"
                sqlCommand3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                sqlCommand3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                sqlCommand3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                sqlCommand3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                sqlCommand3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                sqlCommand3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))


                sqlCommand3.Parameters("user_name").Value = user_name
                sqlCommand3.Parameters("date").Value = workout_date
                sqlCommand3.Parameters("exercise").Value = thisexercise
                sqlCommand3.Parameters("set_number").Value = exSet3
                sqlCommand3.Parameters("weight").Value = exWeight3
                sqlCommand3.Parameters("reps").Value = exReps3
                sqlCommand3.ExecuteNonQuery()

            Catch ex As SqlCeException
                'report the failure and leave the boxes as entered so the user can try again
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                ' Resetting savecounter to 0 allows another attempt. Exit Sub skips the success
                ' dialog, but the Finally block still runs and closes the connection.
                savecounter = 0
                Exit Sub
            Finally
                ' The state is checked first, because the error may have happened before Open was
                ' reached.
                If sqlConnection_var2.State = ConnectionState.Open Then
                    sqlConnection_var2.Close()
                End If

            End Try
            ' Shown after the Try block ends, and only when no insert raised a database error.
            ' Yes, No and Cancel are the three outcomes handled below.
            response = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", _
                             MsgBoxStyle.YesNoCancel, "Workout Wizard")
            ' Yes: empties all nine boxes and fields so the next sets can be keyed in, and the
            ' form stays open.
            If response = MsgBoxResult.Yes Then
                'if yes - clear all textbox values and set focus to first textbox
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
                ' Focus goes back to TextBox1, where the form also starts on load, ready for the
                ' next set number.
                TextBox1.Focus()
            End If
            ' No: the form is hidden, not closed, so the instance and whatever its boxes still
            ' hold remain in memory. Cancel falls through both checks and leaves the entries as
            ' they are, so pressing Save again would insert the same three values as new rows.
            If response = MsgBoxResult.No Then
                ' if no - they are done saving their workout - hide this form
                Hide()
            End If

            ' This runs after every save that got past the inserts, whatever the dialog answer, so
            ' the next Save click is accepted.
            savecounter = 0

        End If
    End Sub
End Class
