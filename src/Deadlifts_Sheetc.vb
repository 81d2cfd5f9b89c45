' Runs a workout form where three deadlift sets are entered with an on-screen keypad and saved as
' three rows in a local SQL Server Compact database. Nine text boxes hold the set number, weight
' and reps for each of the three sets. The digit picture boxes append to whichever box has focus
' and copy its number into a matching Integer field. The clear, next-box and save picture boxes
' act on those same boxes and fields, and the save handler stores only the fields, never the box
' text. Saving first makes sure the database file and table exist, then inserts the rows and asks
' whether more sets follow. Menu handlers open other forms through references kept on formTracker,
' and most of them reuse an instance that already exists.
Imports System.ComponentModel
Imports System.Data.Common
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.IO.IsolatedStorage
Imports System.IO

Partial Public Class Deadlifts_Sheet

    ''' <summary>
    ''' Every handler below reads the text boxes and picture boxes, which exist only after
    ''' InitializeComponent has run, so nothing may touch them before that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Integer copy of TextBox1, TextBox2 and TextBox3, the first set's set number, weight and
    ''' reps. The keypad and clear handlers write these fields, and the save handler copies them
    ''' into exSet1, exWeight1 and exReps1.
    ''' </summary>
    Dim textbox1Value As Integer
    Dim textbox2Value As Integer
    Dim textbox3Value As Integer
    ''' <summary>
    ''' Integer copies of the second set's boxes, TextBox4b, TextBox5 and TextBox6, in the same
    ''' order of set number, weight and reps; on save they become exSet2, exWeight2 and exReps2.
    ''' </summary>
    Dim textbox4bValue As Integer
    Dim textbox5Value As Integer
    Dim textbox6Value As Integer
    ''' <summary>
    ''' Integer copies of the third set's boxes, TextBox7b, TextBox8 and TextBox9; on save they
    ''' become exSet3, exWeight3 and exReps3.
    ''' </summary>
    Dim textbox7bValue As Integer
    Dim textbox8Value As Integer
    Dim textbox9Value As Integer
    ''' <summary>
    ''' Holds 1 after the clear key has emptied the focused box, if no digit has been pressed and no
    ''' box has gained focus since. While it is 1, a second clear press empties all nine boxes. Any
    ''' digit press or any GotFocus sets it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while the save handler runs its inserts, and back to 0 when it finishes or an
    ''' insert raises SqlCeException. A save click that arrives while it is 1 skips the whole save
    ''' block.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' Values repeated in every row of one save. The save handler always sets user_name to a fixed
    ''' text, workout_date to today's date with no time part, and thisexercise to the exercise
    ''' label.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As Date
    Dim thisexercise As String
    ''' <summary>
    ''' Per-set values copied from the textbox fields when a save starts. Each trio becomes one
    ''' inserted row: set 1 comes from boxes 1-3, set 2 from boxes 4b-6 and set 3 from boxes 7b-9.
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
    ''' Entry point that makes this form the application's main form; the message loop ends when the
    ''' form closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Deadlifts_Sheet())
    End Sub 'Main

    ''' <summary>
    ''' Unlike the other menu handlers, this one always ends with a new WorkoutWizard. If one is
    ''' already referenced, it is closed first and the reference replaced, so the old instance is
    ''' never shown again from here.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then ' there is no existing object for this ClassForm
            formTracker.frmWorkoutWizard = New WorkoutWizard ' instantiate it
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()

    End Sub

 
    ''' <summary>
    ''' Creates the shaping form on first use and shows that same instance on every later call. The
    ''' reference is kept on formTracker rather than on this form.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then ' there is no existing object for this ClassForm
            formTracker.frmshaping = New shaping ' instantiate it
        End If
        formTracker.frmshaping.Show()
    End Sub

    ''' <summary>
    ''' Same lazy pattern for the anatomy form: the instance is built only when the formTracker
    ''' reference is Nothing, then shown.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then ' there is no existing object for this ClassForm
            formTracker.frmanatomy = New anatomy ' instantiate it
        End If
        formTracker.frmanatomy.Show()
    End Sub

    ''' <summary>
    ''' Builds the wts form only once, when formTracker has no reference yet, and shows that
    ''' instance on later calls.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then ' there is no existing object for this ClassForm
            formTracker.frmwts = New wts ' instantiate it
        End If
        formTracker.frmwts.Show()
    End Sub

    ''' <summary>
    ''' Reuses the traininglogs instance held by formTracker, creating it only when the reference is
    ''' Nothing.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then ' there is no existing object for this ClassForm
            formTracker.frmtraininglogs = New traininglogs ' instantiate it
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    ''' <summary>
    ''' Lazily creates the exDemos form on formTracker and shows it, so repeated calls bring up one
    ''' instance.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then ' there is no existing object for this ClassForm
            formTracker.frmexDemos = New exDemos ' instantiate it
        End If
        formTracker.frmexDemos.Show()
    End Sub

    ''' <summary>
    ''' Creates the musclegain form through formTracker.frmMuscleGain on first use only, then shows
    ''' it.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then ' there is no existing object for this ClassForm
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' Getting_Started follows the same pattern: it is created once, then the held instance is
    ''' shown.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then ' there is no existing object for this ClassForm
            formTracker.frmGetting_Started = New Getting_Started ' instantiate it
        End If
        formTracker.frmGetting_Started.Show()
    End Sub

    ''' <summary>
    ''' Shows the Faqs form, constructing it only when formTracker does not yet hold one.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then ' there is no existing object for this ClassForm
            formTracker.frmFaqs = New Faqs ' instantiate it
        End If
        formTracker.frmFaqs.Show()
    End Sub

    ''' <summary>
    ''' Shows the Saving_and_Viewing_Workouts form, creating it only on first use.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then ' there is no existing object for this ClassForm
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts ' instantiate it
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

    ''' <summary>
    ''' Puts the cursor in the first set's set-number box so keypad presses have a target from the
    ''' start. The digit handlers change nothing when no box has focus.
    ''' </summary>
    Private Sub Deadlifts_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub

#Region " CreateDatabase Button Clicked "
    ''' <summary>
    ''' Called at the start of every save. It creates the database file and the Workout_ppc table
    ''' only when the file is absent. An existing file is used as it is, with no check that the
    ''' table exists inside it.
    ''' </summary>
    Private Sub CreateDatabase()
        ' The save handler writes the same file into its own connection string, so both paths must
        ' be changed together.
        Const newSourcePath = "\My Documents\pww_dbase.sdf"
        If File.Exists(newSourcePath) = False Then 'database doesn't exist, so create it.
            ' Creating the database through the engine produces an empty file. The table is added
            ' afterwards over a separate connection.
            Dim pwwdb As New SqlCeEngine("data source=" + newSourcePath)
            pwwdb.CreateDatabase()
            ' The engine is disposed before the connection to the new file is opened.
            pwwdb.Dispose()
            Dim sqlConn As New SqlCeConnection("Data Source=" + newSourcePath)
            Try
                sqlConn.Open()
                ' exercise_id numbers rows from 0 upward in steps of 1. The nchar columns are
                ' fixed width, so names come back padded to 30 and 35 characters. The comment
                ' column is never filled by the save handler.
                Dim SqlStmnt As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
                    "user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim sqlCmnd As New SqlCeCommand(SqlStmnt, sqlConn)
                sqlCmnd.CommandType = CommandType.Text
                sqlCmnd.ExecuteNonQuery() 'create the table
            Finally
                ' The connection is closed even when CREATE TABLE throws. The exception still
                ' passes up to the save handler, whose Try block starts only after this call.
                sqlConn.Close()
            End Try
        End If
    End Sub
#End Region

#Region " PictureBoxes 1-10 = Numbers 1-9,0 Clicked "
#Region " Picture Box 1 Clicked "
    ''' <summary>
    ''' Keypad digit 1 appends to whichever of the nine boxes has focus, and relies on a tap on the
    ''' picture box leaving that focus in place. Each box is tested separately, but only one can
    ''' hold focus, so at most one box changes per press. The handler also resets clrcounter.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "1"
            ' Comparing the text with a number converts it numerically, and any result above 10000
            ' restarts the box at the pressed digit. Example: '1000' plus 1 gives '10001', which
            ' is over the limit, so the box becomes '1'; '999' plus 1 gives '9991' and stays.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The text is converted to Integer here. The save handler stores this field, not the
            ' box.
            textbox1Value = TextBox1.Text
        End If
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

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "1"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub
#End Region

#Region " Picture Box 2 Clicked "
    ''' <summary>
    ''' Keypad digit 2 uses the same append, cap and copy steps as digit 1, on the focused box only.
    ''' Pressing it while no box has focus only resets clrcounter.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
            ' Example: '5000' plus 2 gives '50002', which is above 10000, so the box drops back to
            ' '2'; '500' plus 2 gives '5002' and is kept.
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
#End Region

#Region " Picture Box 3 Clicked "
    ''' <summary>
    ''' Keypad digit 3 appends '3' to the focused box, caps the result at 10000 and mirrors it into
    ''' that box's Integer field.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
            ' Example: an empty box becomes '3'; '333' becomes '3333'; '3333' would become
            ' '33333', so it restarts as '3'.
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
#End Region

#Region " Picture Box 4 Clicked "
    ''' <summary>
    ''' Keypad digit 4 appends '4' the same way. A box that has just been cleared starts again from
    ''' '4'.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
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
#End Region

#Region " Picture Box 5 Clicked "
    ''' <summary>
    ''' Keypad digit 5 appends '5' to the focused box. Leading zeros survive in the text but not in
    ''' the field: a box holding '0' shows '05' after this press, while its field becomes 5.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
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
#End Region

#Region " Picture Box 6 Clicked "
    ''' <summary>
    ''' Keypad digit 6 appends '6' to the focused box with the same 10000 cap, for example '10' to
    ''' '106', and '1000' to '10006', which resets to '6'.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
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
#End Region

#Region " Picture Box 7 Clicked "
    ''' <summary>
    ''' Keypad digit 7 appends '7' to the focused box and copies the converted value into the
    ''' matching field.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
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
#End Region

#Region " Picture Box 8 Clicked "
    ''' <summary>
    ''' Keypad digit 8 appends '8' to the focused box. As with every digit key, the box order tested
    ''' here matches the order the next key walks through.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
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
#End Region

#Region " Picture Box 9 Clicked "
    ''' <summary>
    ''' Keypad digit 9 appends '9'. The largest text it can leave is '9999', because '9999' plus 9
    ''' gives '99999', which resets to '9'.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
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
#End Region

#Region " Picture Box 10 Clicked "
    ''' <summary>
    ''' Keypad digit 0 is the only key that can reach exactly 10000, the largest value any box can
    ''' hold. '1000' plus 0 gives '10000', which is not above the limit and is kept; a further 0
    ''' gives '100000', which resets the box to '0'.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "0"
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
#End Region

#End Region

#Region " Picture Box 12 Clicked "
    ''' <summary>
    ''' Clear key with two steps. The first press empties only the focused box and arms clrcounter.
    ''' A second press, with no digit or focus change in between, empties every box.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' Second press in a row: all nine boxes and their fields are emptied and focus moves to
        ' TextBox1.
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
            ' When TextBox1 takes focus here, the TextBox1 check below also runs in this same
            ' call. It empties the box again and sets clrcounter back to 1, so a further press
            ' clears all boxes once more.
            TextBox1.Focus()
        End If
        ' First press: only the focused box and its field are emptied, and clrcounter is armed.
        ' Example: with the cursor in TextBox5 holding 225, one press empties it, and a second
        ' press without a digit or focus move empties every box.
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
#End Region

#Region " Textbox Focus Events "
    ''' <summary>
    ''' Moving into a box disarms the clear-all step, so a clear press in a newly focused box
    ''' empties only that box. Each of the nine GotFocus handlers here does the same.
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
#End Region

#Region " PictureBox11_Clicked Changes Focus to next textbox so user doesn't have to manually hit target "

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Typed digits change only the box text. The textboxNValue fields keep whatever the keypad
        ' or clear key last put in them.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Next key: moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9, and from 9
    ''' back to 1. If no box has focus, nothing happens.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Each Focus call changes which box reports Focused, so without this flag the checks would
        ' cascade. Starting in TextBox1, focus would run through every later box and land on
        ' TextBox1 again. The flag stops the chain after the first move.
        Dim ctrlIsFocused = 0
        If TextBox1.Focused = True And ctrlIsFocused = 0 Then
            TextBox2.Focus()
            ctrlIsFocused = 1
        End If
        If TextBox2.Focused = True And ctrlIsFocused = 0 Then
            TextBox3.Focus()
            ctrlIsFocused = 1
        End If
        If TextBox3.Focused = True And ctrlIsFocused = 0 Then
            TextBox4b.Focus()
            ctrlIsFocused = 1
        End If
        If TextBox4b.Focused = True And ctrlIsFocused = 0 Then
            TextBox5.Focus()
            ctrlIsFocused = 1
        End If

        If TextBox5.Focused = True And ctrlIsFocused = 0 Then
            TextBox6.Focus()
            ctrlIsFocused = 1
        End If

        If TextBox6.Focused = True And ctrlIsFocused = 0 Then
            TextBox7b.Focus()
            ctrlIsFocused = 1
        End If

        If TextBox7b.Focused = True And ctrlIsFocused = 0 Then
            TextBox8.Focus()
            ctrlIsFocused = 1
        End If
        If TextBox8.Focused = True And ctrlIsFocused = 0 Then
            TextBox9.Focus()
            ctrlIsFocused = 1
        End If
        If TextBox9.Focused = True And ctrlIsFocused = 0 Then
            ' Wraps from the last set's reps box back to the first set's set number so entry can
            ' continue without tapping a box.
            TextBox1.Focus()
            ctrlIsFocused = 1
        End If

    End Sub
#End Region

#Region " PictureBox13_Clicked = SAVE "
    ''' <summary>
    ''' Save key: copies the nine fields into per-set values, inserts one row per set into
    ''' Workout_ppc, then asks whether more sets will be entered. The answer decides whether the
    ''' boxes are emptied, the form is hidden, or nothing changes.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Runs before the savecounter guard, so every click checks for the database file, even one
        ' that then skips the save.
        CreateDatabase()
        ' Guard against a second save starting before the first one has reset the counter.
        If savecounter = 0 Then
            savecounter = 1
            ' Snapshot of the fields at click time. Boxes that were never filled or were cleared
            ' store 0, so three rows are written even when fewer sets were entered.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Today carries no time part, so rows saved on the same day share one date value,
            ' midnight of that day.
            workout_date = DateTime.Today
            Dim work_date As DateTime = workout_date
            ' Every row is stored under this fixed user name.
            user_name = "xxx"
            thisexercise = "Deadlifts"
            Dim conn As SqlCeConnection = Nothing
            Try
                ' Must name the same file as the constant in CreateDatabase, or the inserts go to
                ' a database that was never created.
                conn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' All three commands share this one connection. It is opened once, just before the
                ' first insert, and closed in Finally.
                Dim Scmd As SqlCeCommand = conn.CreateCommand
                Dim Scmd2 As SqlCeCommand = conn.CreateCommand
                Dim Scmd3 As SqlCeCommand = conn.CreateCommand

                'Workout 1 sql here
                Scmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The ? markers are bound by position, so these Add calls must stay in the same
                ' order as the column list. The names are only used below to look up each
                ' parameter when setting its value.
                Scmd.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                Scmd.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                Scmd.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                Scmd.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                Scmd.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                Scmd.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                Scmd.Parameters("user_name").Value = user_name
                Scmd.Parameters("date").Value = workout_date
                Scmd.Parameters("exercise").Value = thisexercise
                ' Set one's row takes its set number, weight and reps from TextBox1, TextBox2 and
                ' TextBox3 through the copied fields.
                Scmd.Parameters("set_number").Value = exSet1
                Scmd.Parameters("weight").Value = exWeight1
                Scmd.Parameters("reps").Value = exReps1
                ' Opened only after the first command is fully built; the second and third
                ' commands reuse the open connection without reopening it.
                conn.Open()
                ' No transaction surrounds the three inserts. If a later insert fails, the rows
                ' already inserted stay in the table.
                Scmd.ExecuteNonQuery()

                'Workout 2 sql here
                Scmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                Scmd2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                Scmd2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                Scmd2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                Scmd2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                Scmd2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                Scmd2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                Scmd2.Parameters("user_name").Value = user_name
                Scmd2.Parameters("date").Value = workout_date
                Scmd2.Parameters("exercise").Value = thisexercise
                ' The second row takes its values from TextBox4b, TextBox5 and TextBox6 through
                ' exSet2, exWeight2 and exReps2.
                Scmd2.Parameters("set_number").Value = exSet2
                Scmd2.Parameters("weight").Value = exWeight2
                Scmd2.Parameters("reps").Value = exReps2
                Scmd2.ExecuteNonQuery()

                'Workout 3 sql here
                Scmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                Scmd3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                Scmd3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                Scmd3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                Scmd3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                Scmd3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                Scmd3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                Scmd3.Parameters("user_name").Value = user_name
                Scmd3.Parameters("date").Value = workout_date
                Scmd3.Parameters("exercise").Value = thisexercise
                ' The third row takes its values from TextBox7b, TextBox8 and TextBox9 through
                ' exSet3, exWeight3 and exReps3.
                Scmd3.Parameters("set_number").Value = exSet3
                Scmd3.Parameters("weight").Value = exWeight3
                Scmd3.Parameters("reps").Value = exReps3
                Scmd3.ExecuteNonQuery()
            Catch ex As SqlCeException
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                ' Resetting savecounter before leaving lets the user press save again to retry
                ' with the same box contents, which are left untouched.
                savecounter = 0
                Exit Sub
            Finally
                ' A SqlCeException from any insert is reported and the handler exits, so the
                ' confirmation below is not shown.
                If conn.State = ConnectionState.Open Then
                    ' Closed only if it was opened, because Open is called inside the Try after
                    ' the commands are built.
                    conn.Close()
                End If
            End Try
            ' There are three answers. Yes empties the boxes for another round, No hides this
            ' form, and Cancel leaves the saved values showing, so another save press would insert
            ' them again.
            Dim msgoutput As MsgBoxResult = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If msgoutput = MsgBoxResult.Yes Then
                ' Boxes and fields are emptied together, as the clear-all step does, so the next
                ' save cannot pick up the rows just stored.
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
            If msgoutput = MsgBoxResult.No Then
                ' Hiding keeps the form instance alive, so its boxes still hold the saved values
                ' if it is shown again.
                Me.Hide()
            End If
            ' Reached whatever the answer, which reopens the guard for the next save.
            savecounter = 0
        End If

    End Sub

#End Region

End Class
