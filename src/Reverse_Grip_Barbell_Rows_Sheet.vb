' Collects three sets of one exercise (set number, weight and reps for each) through an on-screen
' keypad made of picture boxes, then saves them as rows in a SQL Server Compact file in the
' device's \My Documents folder. The digit images append to whichever of the nine text boxes has
' focus and keep a matching integer field in step. A next-field image cycles focus, and a clear
' image empties one box or, on a second press in a row, all nine, with clrcounter tracking the
' state between presses. The save image first makes sure the database file and its table exist
' through CreateDatabase, then copies the integer fields into per-set fields and inserts one row
' per set, guarded by savecounter. The menu handlers open other screens through form references
' held in formTracker.
Imports System.Data.SqlServerCe
Imports System.IO
Partial Public Class Reverse_Grip_Barbell_Rows_Sheet
    ''' <summary>
    ''' textbox1Value to textbox3Value feed set number, weight and reps of the first row saved, 4b
    ''' to 6 the second row and 7b to 9 the third. Each holds the integer form of its box's text, is
    ''' set by the keypad digit handlers and is zeroed whenever its box is cleared.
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
    ''' A value of 1 means the last clear press emptied the focused box, so the next clear press
    ''' empties all nine. Any digit press, or any box gaining focus, sets it back to 0.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' Is 1 while a save is running and 0 otherwise. The save handler does nothing when it finds 1,
    ''' and sets it back to 0 after a failed insert or after the follow-up prompt.
    ''' </summary>
    Private savecounter As Integer = 0
    '*********************Database stuff*****************************
    Dim user_name As String         'user name saved with each set
    Dim workout_date As Date        'date of this workout
    Dim thisexercise As String      'name of this exercise
    '
    'set data for this exercise
    Dim exSet1 As Integer           'Exercise's set number 1
    Dim exWeight1 As Integer        'Exercise's weight number 1
    Dim exReps1 As Integer          'Exercise's reps number 1
    '
    Dim exSet2 As Integer           'Exercise's set number 2
    Dim exWeight2 As Integer        'Exercise's weight number 2
    Dim exReps2 As Integer          'Exercise's reps number 2
    '
    Dim exSet3 As Integer           'Exercise's set number 3
    Dim exWeight3 As Integer        'Exercise's weight number 3
    Dim exReps3 As Integer          'Exercise's reps number 3

	''' <summary>
	''' The text boxes and picture boxes used by every handler below exist only after
	''' InitializeComponent has run.
	''' </summary>
	Public Sub New()
		MyBase.New()
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		
	End Sub

    ''' <summary>
    ''' PPC Nav Menu Code - When a menu item is clicked, the program will run this code
    ''' Creates/displays next form
    ''' </summary>
    ''' <param name="sender">Naming variable only</param>
    ''' <param name="e">Naming variable only</param>
    ''' <remarks>Must be replicated in every form for **MenuItem123**_Click </remarks>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' The wizard is never reused. Any existing instance is closed and replaced, so each click
        ' shows a newly built wizard. A form shown with Show is disposed when it closes, which is
        ' why a new one is constructed rather than shown again.
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Unlike the wizard item, this and the menu handlers below keep one instance in
        ' formTracker. They build it only while the reference is Nothing and otherwise show the
        ' same form again, with its earlier state.
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub

    ''' <summary>
    ''' The same create-once-then-show pattern, here for the muscle gain screen.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
            If formTracker.frmMuscleGain Is Nothing Then
                formTracker.frmMuscleGain = New musclegain
            End If
            formTracker.frmMuscleGain.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started
        End If
        formTracker.frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs
        End If
        formTracker.frmFaqs.Show()
    End Sub

    ''' <summary>
    ''' The last of the reuse-one-instance handlers; it shows the help screen about saving and
    ''' viewing workouts.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub
    Private Sub Reverse_Grip_Barbell_Rows_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Focus starts on the first set-number box so that digits pressed right after opening land
        ' there. The digit handlers write only into a box that has focus, so without this the
        ' first presses would do nothing.
        Me.TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Makes sure \My Documents\pww_dbase.sdf exists and contains the Workout_ppc table. The save
    ''' handler calls this before every save, so after the first run the file check returns at once.
    ''' </summary>
    Private Sub CreateDatabase()
        Dim strSqlCreateTable As String

        ' The check looks only at the file. When the file is present, nothing inside it is
        ' examined or created.
        If System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then Exit Sub  'if database already exist then bail

        'If you reach this point then the database does not exist and must be recreated.
        Dim engine As SqlCeEngine = New SqlCeEngine("data source=" & "\My Documents\" & "pww_dbase.sdf")
        ' Creates a new, empty .sdf file. The engine is disposed straight away because only the
        ' file is needed, and the table is added over a separate connection.
        engine.CreateDatabase()
        engine.Dispose()
        ' This opens the file just created. The save handler reaches the file through a
        ' differently spaced data source string with the same path.
        Dim conn As SqlCeConnection = New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
        Try
            conn.Open()
            '
            'Setup Optional "Flags" in case you want to expand this database later
            strSqlCreateTable = "CREATE TABLE Workout_ppc " _
             & "(exercise_id int IDENTITY(0,1) Primary Key NOT NULL" _
             & ",user_name nchar(30)" _
             & ",date datetime" _
             & ",exercise nchar(35)" _
             & ",set_number int" _
             & ",weight int" _
             & ",reps int" _
             & ",comment nchar(255))"

            ' exercise_id is IDENTITY(0,1), so the first row gets 0 and each later insert adds 1.
            ' The save inserts leave out both exercise_id and comment, so comment stays null for
            ' rows saved from this form. SQL Server Compact table names are not case-sensitive, so
            ' the lowercase workout_ppc in those inserts finds this table.
            Dim cmd As SqlCeCommand = New SqlCeCommand(strSqlCreateTable, conn)
            cmd.CommandType = CommandType.Text 'Used for any general SQL command
            cmd.ExecuteNonQuery()
        Finally
            ' Finally closes the connection even when CREATE TABLE throws. With no Catch here, the
            ' exception still propagates to the save handler, which calls this method outside its
            ' own Try.
            conn.Close()
        End Try
    End Sub
#Region "None by Number Code"
    ''' <summary>
    ''' Keypad digit 1. Both Click and DoubleClick run this handler, so a fast second tap that the
    ''' control reports as a double click still adds a digit.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit press disarms clear-all, so the next clear press empties only the focused box.
        clrcounter = 0
        'If first textbox is focused, then insert 1 into textbox and set value
        If TextBox1.Focused Then
            ' The + operator on two strings concatenates them: "12" followed by a 1 press gives
            ' "121", and an empty box gives "1".
            TextBox1.Text = TextBox1.Text + "1"
            ' The text is compared numerically with 10000. For example, "1000" followed by a 1
            ' press gives "10001", which is over 10000, so the box restarts at "1". The largest
            ' value a box keeps is 10000.
            If TextBox1.Text > 10000 Then TextBox1.Text = "1"
            ' The text is converted to an Integer here, so after the cap the stored value is at
            ' most 10000. A leading zero disappears in the value: a box showing "07" stores 7.
            textbox1Value = TextBox1.Text
        End If
        ' Nothing in this handler moves focus, and only one box can hold focus at a time, so at
        ' most one of these nine blocks runs per press.
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "1"
            If TextBox2.Text > 10000 Then TextBox2.Text = "1"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "1"
            If TextBox3.Text > 10000 Then TextBox3.Text = "1"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "1"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "1"
            If TextBox5.Text > 10000 Then TextBox5.Text = "1"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "1"
            If TextBox6.Text > 10000 Then TextBox6.Text = "1"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "1"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "1"
            If TextBox8.Text > 10000 Then TextBox8.Text = "1"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "1"
            If TextBox9.Text > 10000 Then TextBox9.Text = "1"
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 2. It uses the same append, cap and convert steps as digit 1, and an entry that
    ''' grows past the cap restarts at "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        'If first textbox is focused, then insert 2 into textbox and set value
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "2"
            ' Example: "999" followed by a 2 press gives "9992", which is kept. "5000" followed by
            ' a 2 press gives "50002", which exceeds 10000 and becomes "2".
            If TextBox1.Text > 10000 Then TextBox1.Text = "2"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "2"
            If TextBox2.Text > 10000 Then TextBox2.Text = "2"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "2"
            If TextBox3.Text > 10000 Then TextBox3.Text = "2"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "2"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "2"
            If TextBox5.Text > 10000 Then TextBox5.Text = "2"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "2"
            If TextBox6.Text > 10000 Then TextBox6.Text = "2"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "2"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "2"
            If TextBox8.Text > 10000 Then TextBox8.Text = "2"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "2"
            If TextBox9.Text > 10000 Then TextBox9.Text = "2"
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 3, which follows the same append, cap and store pattern on the focused box.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        'If first textbox is focused, then insert 3 into textbox and set value
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "3"
            ' Example: "3333" followed by a 3 press gives "33333", which is over the cap, so the
            ' box shows "3" and its value becomes 3.
            If TextBox1.Text > 10000 Then TextBox1.Text = "3"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "3"
            If TextBox2.Text > 10000 Then TextBox2.Text = "3"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "3"
            If TextBox3.Text > 10000 Then TextBox3.Text = "3"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "3"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "3"
            If TextBox5.Text > 10000 Then TextBox5.Text = "3"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "3"
            If TextBox6.Text > 10000 Then TextBox6.Text = "3"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "3"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "3"
            If TextBox8.Text > 10000 Then TextBox8.Text = "3"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "3"
            If TextBox9.Text > 10000 Then TextBox9.Text = "3"
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 4. Like every digit key, it also clears the armed clear-all state.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        'If first textbox is focused, then insert 4 into textbox and set value
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "4"
            If TextBox1.Text > 10000 Then TextBox1.Text = "4"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "4"
            If TextBox2.Text > 10000 Then TextBox2.Text = "4"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "4"
            If TextBox3.Text > 10000 Then TextBox3.Text = "4"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "4"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "4"
            If TextBox5.Text > 10000 Then TextBox5.Text = "4"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "4"
            If TextBox6.Text > 10000 Then TextBox6.Text = "4"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "4"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "4"
            If TextBox8.Text > 10000 Then TextBox8.Text = "4"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "4"
            If TextBox9.Text > 10000 Then TextBox9.Text = "4"
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 5. Typing 1, 5, 0 on the keypad builds "150", and the matching value field
    ''' holds 150.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        'If first textbox is focused, then insert 5 into textbox and set value
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "5"
            If TextBox1.Text > 10000 Then TextBox1.Text = "5"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "5"
            If TextBox2.Text > 10000 Then TextBox2.Text = "5"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "5"
            If TextBox3.Text > 10000 Then TextBox3.Text = "5"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "5"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "5"
            If TextBox5.Text > 10000 Then TextBox5.Text = "5"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "5"
            If TextBox6.Text > 10000 Then TextBox6.Text = "5"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "5"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "5"
            If TextBox8.Text > 10000 Then TextBox8.Text = "5"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "5"
            If TextBox9.Text > 10000 Then TextBox9.Text = "5"
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 6, which appends to the focused box and keeps its integer field in step.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        'If first textbox is focused, then insert 6 into textbox and set value
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "6"
            If TextBox1.Text > 10000 Then TextBox1.Text = "6"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "6"
            If TextBox2.Text > 10000 Then TextBox2.Text = "6"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "6"
            If TextBox3.Text > 10000 Then TextBox3.Text = "6"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "6"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "6"
            If TextBox5.Text > 10000 Then TextBox5.Text = "6"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "6"
            If TextBox6.Text > 10000 Then TextBox6.Text = "6"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "6"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "6"
            If TextBox8.Text > 10000 Then TextBox8.Text = "6"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "6"
            If TextBox9.Text > 10000 Then TextBox9.Text = "6"
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 7, with the same 10000 cap that restarts an overflowing entry at this digit.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        'If first textbox is focused, then insert 7 into textbox and set value
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "7"
            If TextBox1.Text > 10000 Then TextBox1.Text = "7"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "7"
            If TextBox2.Text > 10000 Then TextBox2.Text = "7"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "7"
            If TextBox3.Text > 10000 Then TextBox3.Text = "7"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "7"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "7"
            If TextBox5.Text > 10000 Then TextBox5.Text = "7"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "7"
            If TextBox6.Text > 10000 Then TextBox6.Text = "7"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "7"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "7"
            If TextBox8.Text > 10000 Then TextBox8.Text = "7"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "7"
            If TextBox9.Text > 10000 Then TextBox9.Text = "7"
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 8, which acts only on the focused box.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        'If first textbox is focused, then insert 8 into textbox and set value
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "8"
            If TextBox1.Text > 10000 Then TextBox1.Text = "8"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "8"
            If TextBox2.Text > 10000 Then TextBox2.Text = "8"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "8"
            If TextBox3.Text > 10000 Then TextBox3.Text = "8"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "8"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "8"
            If TextBox5.Text > 10000 Then TextBox5.Text = "8"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "8"
            If TextBox6.Text > 10000 Then TextBox6.Text = "8"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "8"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "8"
            If TextBox8.Text > 10000 Then TextBox8.Text = "8"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "8"
            If TextBox9.Text > 10000 Then TextBox9.Text = "8"
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 9. The largest four-digit entry, "9999", stays under the cap.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        'If first textbox is focused, then insert 9 into textbox and set value
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "9"
            If TextBox1.Text > 10000 Then TextBox1.Text = "9"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "9"
            If TextBox2.Text > 10000 Then TextBox2.Text = "9"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "9"
            If TextBox3.Text > 10000 Then TextBox3.Text = "9"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "9"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "9"
            If TextBox5.Text > 10000 Then TextBox5.Text = "9"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "9"
            If TextBox6.Text > 10000 Then TextBox6.Text = "9"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "9"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "9"
            If TextBox8.Text > 10000 Then TextBox8.Text = "9"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "9"
            If TextBox9.Text > 10000 Then TextBox9.Text = "9"
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 0. Pressing it in an empty box shows "0" and stores 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        'If first textbox is focused, then insert 0 into textbox and set value
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "0"
            ' Example: "1000" followed by a 0 press gives "10000", which is not over the cap and
            ' is kept. "10000" followed by a 0 press gives "100000", which resets the box to "0"
            ' with value 0.
            If TextBox1.Text > 10000 Then TextBox1.Text = "0"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "0"
            If TextBox2.Text > 10000 Then TextBox2.Text = "0"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "0"
            If TextBox3.Text > 10000 Then TextBox3.Text = "0"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "0"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "0"
            If TextBox5.Text > 10000 Then TextBox5.Text = "0"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "0"
            If TextBox6.Text > 10000 Then TextBox6.Text = "0"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "0"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "0"
            If TextBox8.Text > 10000 Then TextBox8.Text = "0"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "0"
            If TextBox9.Text > 10000 Then TextBox9.Text = "0"
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' The first press empties only the focused box and arms clrcounter. A second press, with no
    ''' digit press or focus change in between, empties all nine boxes and sends focus back to
    ''' TextBox1.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' The clear-all branch runs before the single-box checks so that it sees the armed state
        ' left by the previous press, not the one this press is about to set.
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
            ' After clear-all, the single-box checks below still run. They act on whichever box
            ' holds focus at that point and can set clrcounter again.
            TextBox1.Focus()
        End If

        ' Emptying a single box also arms clear-all by setting clrcounter to 1.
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
    ''' Moving to another box disarms clear-all, so a clear press in the newly focused box empties
    ''' only that box first.
    ''' </summary>
    Private Sub TextBox1_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        clrcounter = 0
    End Sub

    Private Sub TextBox2_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Every box's GotFocus handler makes the same reset, so the two-press clear-all only applies
    ''' while focus stays in one box.
    ''' </summary>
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

    ''' <summary>
    ''' This is the last box of the third set, and it disarms clear-all the same way as the others.
    ''' </summary>
    Private Sub TextBox9_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Char comparison is ordinal, so only '0' through '9' pass the range test. Backspace and
        ' other control characters pass through Char.IsControl.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            ' Marking the key as handled keeps the character out of the box.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Moves focus to the next box in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9, and wraps from 9 back
    ''' to 1. Focus moves in set order: set number, weight, reps, then the next set.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' focusflag stops the chain after a single move. Once TextBox1 hands focus to TextBox2,
        ' the next check would find TextBox2 focused and move again, so without the flag one press
        ' could run through the whole list.
        Dim focusflag As Integer = 0
        If TextBox1.Focused And focusflag = 0 Then
            TextBox2.Focus()
            focusflag = 1
        End If
        If TextBox2.Focused And focusflag = 0 Then
            TextBox3.Focus()
            focusflag = 1
        End If
        If TextBox3.Focused And focusflag = 0 Then
            TextBox4b.Focus()
            focusflag = 1
        End If
        If TextBox4b.Focused And focusflag = 0 Then
            TextBox5.Focus()
            focusflag = 1
        End If
        If TextBox5.Focused And focusflag = 0 Then
            TextBox6.Focus()
            focusflag = 1
        End If
        If TextBox6.Focused And focusflag = 0 Then
            TextBox7b.Focus()
            focusflag = 1
        End If
        If TextBox7b.Focused And focusflag = 0 Then
            TextBox8.Focus()
            focusflag = 1
        End If
        If TextBox8.Focused And focusflag = 0 Then
            TextBox9.Focus()
            focusflag = 1
        End If
        ' TextBox9 wraps to TextBox1. This block runs only when no earlier block moved focus in
        ' this press.
        If TextBox9.Focused And focusflag = 0 Then
            TextBox1.Focus()
            focusflag = 1
        End If

    End Sub

    ''' <summary>
    ''' Saves the three sets as three rows. Unlike the keypad images, only Click is handled here.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        CreateDatabase() 'Make sure database exists before user tries to save a name
        'Set up db data structure
        If savecounter = 0 Then
            savecounter = 1
            ' A blank box has value 0, so a set left empty is still written as a row whose set
            ' number, weight and reps are all 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            '
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            '
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today has no time of day, so every row saved on the same day has the same date
            ' value.
            workout_date = Date.Today
            ' Every row is stored with the fixed user name "xxx", which fits within the 30
            ' characters the parameter and column allow.
            user_name = "xxx"
            ' This text is both the value of the exercise column, which holds up to 35 characters,
            ' and the name shown in the message boxes.
            thisexercise = "Reverse-Grip Barbell Rows"
            ' It is declared outside the Try so that the Finally block can reach it.
            Dim SqlConnection As SqlCeConnection = Nothing
            Try

                SqlConnection = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf") 'connects to db
                '
                ' Create Exercise Data record
                '
                ' Create Command objects with the Insert statements.
                Dim cmdexdata1 As SqlCeCommand = SqlConnection.CreateCommand()
                ' All three commands are created on the same connection, and creating them does
                ' not need the connection to be open.
                Dim cmdexdata2 As SqlCeCommand = SqlConnection.CreateCommand()
                Dim cmdexdata3 As SqlCeCommand = SqlConnection.CreateCommand()

                ' Configure the command and parameter.
                cmdexdata1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number" _
                    & ",weight,reps) Values (?,?,?,?,?,?)"
                ' SQL Server Compact binds parameters to the ? markers by position. They must
                ' therefore be added in the same order as the column list: user_name, date,
                ' exercise, set_number, weight and reps.
                cmdexdata1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NVarChar, 30))
                cmdexdata1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmdexdata1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NVarChar, 35))
                cmdexdata1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdexdata1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdexdata1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                ' Values are assigned by the names given when the parameters were added, and these
                ' names do not affect binding order.
                cmdexdata1.Parameters("user_name").Value = user_name
                cmdexdata1.Parameters("date").Value = workout_date
                cmdexdata1.Parameters("exercise").Value = thisexercise
                cmdexdata1.Parameters("set_number").Value = exSet1
                cmdexdata1.Parameters("weight").Value = exWeight1
                cmdexdata1.Parameters("reps").Value = exReps1
                ' The connection opens only here, just before the first insert, and stays open for
                ' the other two.
                SqlConnection.Open() 'open connection to database
                cmdexdata1.ExecuteNonQuery() 'execute database command
                ' The second command repeats the same statement with its own parameter objects,
                ' carrying the values of the second set.
                cmdexdata2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number" _
               & ",weight,reps) Values (?,?,?,?,?,?)"
                cmdexdata2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NVarChar, 30))
                cmdexdata2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmdexdata2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NVarChar, 35))
                cmdexdata2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdexdata2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdexdata2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                cmdexdata2.Parameters("user_name").Value = user_name
                cmdexdata2.Parameters("date").Value = workout_date
                cmdexdata2.Parameters("exercise").Value = thisexercise
                cmdexdata2.Parameters("set_number").Value = exSet2
                cmdexdata2.Parameters("weight").Value = exWeight2
                cmdexdata2.Parameters("reps").Value = exReps2
                ' This writes the second set's row over the connection already opened for the
                ' first.
                cmdexdata2.ExecuteNonQuery() 'execute database command
                ' The third command follows the same pattern with the third set's values.
                cmdexdata3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number" _
                & ",weight,reps) Values (?,?,?,?,?,?)"
                cmdexdata3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NVarChar, 30))
                cmdexdata3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmdexdata3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NVarChar, 35))
                cmdexdata3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdexdata3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdexdata3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                cmdexdata3.Parameters("user_name").Value = user_name
                cmdexdata3.Parameters("date").Value = workout_date
                cmdexdata3.Parameters("exercise").Value = thisexercise
                cmdexdata3.Parameters("set_number").Value = exSet3
                cmdexdata3.Parameters("weight").Value = exWeight3
                cmdexdata3.Parameters("reps").Value = exReps3
                cmdexdata3.ExecuteNonQuery() 'execute database command
                '
            Catch ex As System.Data.SqlServerCe.SqlCeException
                ' On a SQL Server Compact error, the user sees the engine's message. Rows inserted
                ' before the failing command stay in the table, because the three inserts are not
                ' wrapped in a transaction.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message _
                       , MsgBoxStyle.Critical, "Workout Wizard")
                ' Resetting savecounter lets the user retry. Exit Sub skips the prompt, and the
                ' Finally block still runs first to close the connection.
                savecounter = 0
                Exit Sub
            Finally
                ' This runs on success and on the Exit Sub path alike, closing the connection only
                ' if it reached the open state.
                If SqlConnection.State = ConnectionState.Open Then SqlConnection.Close()
            End Try
            ' The first button is the default. Yes clears the boxes for more sets, No hides the
            ' form, and Cancel leaves the entered values on screen.
            Dim question As MsgBoxResult = MsgBox("Your " & thisexercise _
                                            & " sets have been saved. " _
                                            & "Will you be adding more sets for this exercise?" _
                                            , MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton1, "Workout Wizard")
            ' Yes empties every box and value field and returns focus to the first set-number box,
            ' so the next three sets can be entered from the start.
            If question = MsgBoxResult.Yes Then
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
            If question = MsgBoxResult.No Then
                ' Hide keeps the form instance alive, so its box contents and fields are still
                ' there if it is shown again.
                Me.Hide()
            End If
            ' savecounter is reset for every answer, so the save image works again on the next
            ' click.
            savecounter = 0
        End If

    End Sub
#End Region
End Class
