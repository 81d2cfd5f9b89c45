' Records three sets of one exercise, each a set number, weight and rep count, in nine text boxes
' filled mainly from an on-screen keypad of images, and writes them as three rows to a local SQL
' Server Compact file. Each digit image appends to whichever box has the focus and copies the
' result into a matching integer field. A next image moves the focus round the nine boxes, and a
' clear image empties the focused box on a first tap and all nine on a second tap in a row,
' tracked by clrcounter. The save image creates the file and table on first use, copies the
' integer fields into per-set variables, inserts one row per set over one connection and then asks
' whether more sets follow. Menu handlers open other forms held in the frm-prefixed variables.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
'LOAD INTERNAL DATABASE FILES
Imports System.Data.SqlServerCe
Imports System.Data.SqlServerCe.SqlCeConnection
Imports System.Data.SqlServerCe.SqlCeCommand
Imports System.Data.SqlServerCe.SqlCeParameter
Imports System.Data.SqlServerCe.SqlCeEngine
Imports System.Data.SqlServerCe.SqlCeDataReader

''' <summary>
''' Boxes 1 to 3, 4b to 6 and 7b to 9 are the set number, weight and reps of the first, second and
''' third set, as the save handler maps them into exSetN, exWeightN and exRepsN.
''' </summary>
Public Class Dumbbell_Pullovers_Sheet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Application.Run makes this form the main window and runs the message loop until it is
    ''' closed, which lets the sheet run as the startup form on its own.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Dumbbell_Pullovers_Sheet)
    End Sub

#Region "Initialize Variables"
    ''' Global Variables
    Private textbox1Value As Integer
    ''' <summary>
    ''' Like textbox1Value above, each of these holds the integer last written to its box by a
    ''' keypad or clear handler, and the save handler reads these fields rather than the box text;
    ''' an emptied box is held as 0.
    ''' </summary>
    Private textbox2Value As Integer
    Private textbox3Value As Integer
    Private textbox4bValue As Integer
    Private textbox5Value As Integer
    Private textbox6Value As Integer
    Private textbox7bValue As Integer
    Private textbox8Value As Integer
    Private textbox9Value As Integer
    ''' <summary>
    ''' Set to 1 when a clear tap has just emptied the focused box; any digit tap or a box gaining
    ''' focus puts it back to 0, so only two clear taps in a row reach the clear-all branch.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while a save is running and back to 0 when it fails or once the follow-up question
    ''' is answered; a save starts only while it is 0.
    ''' </summary>
    Private savecounter As Integer = 0
    ''' <summary>
    ''' Filled just before saving and bound to the user_name parameter of each of the three inserts.
    ''' </summary>
    Dim user_name As String
    ''' <summary>
    ''' Set to Date.Today at save time, so the stored datetime carries the day with a midnight time.
    ''' </summary>
    Dim workout_date As Date
    Dim thisexercise As String
    ''' <summary>
    ''' Snapshot of the nine box values taken when Save is tapped; the N-th insert reads exSetN,
    ''' exWeightN and exRepsN.
    ''' </summary>
    Dim exSet1, exWeight1, exReps1, exSet2, exWeight2, exReps2, exSet3, exWeight3, exReps3 As Integer
#End Region
#Region "Menu Items"

    ''' <summary>
    ''' Unlike the other menu handlers, this one closes any existing wizard form and builds a new
    ''' one, so each tap shows a fresh instance rather than the one already held in
    ''' frmWorkoutWizard.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Home Screen
        If (frmWorkoutWizard Is Nothing) Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub
    ''' <summary>
    ''' Creates the form only while frmshaping is Nothing; later taps show the same instance again,
    ''' keeping whatever state it had.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Shaping Page
        If (frmshaping Is Nothing) Then
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub
    ''' <summary>
    ''' Same create-once, show-again pattern as the other menu handlers, using frmanatomy.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Anatomy Chart
        If (frmanatomy Is Nothing) Then
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()
    End Sub
    ''' <summary>
    ''' Reuses the instance in frmwts after the first tap, creating it only while the variable is
    ''' Nothing.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If (frmwts Is Nothing) Then
            frmwts = New wts
        End If
        frmwts.Show()
    End Sub
    ''' <summary>
    ''' The training logs form is built on first use and the same instance is shown on each later
    ''' tap.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Training Logs
        If (frmtraininglogs Is Nothing) Then
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()
    End Sub
    ''' <summary>
    ''' Shows frmexDemos, building it only the first time the variable is found to be Nothing.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Exercise Demonstrations
        If (frmexDemos Is Nothing) Then
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub
    ''' <summary>
    ''' Create-on-first-use handler for frmMuscleGain; later taps call Show on the existing
    ''' instance.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Muscle Gain
        If (frmMuscleGain Is Nothing) Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()
    End Sub
    ''' <summary>
    ''' The three help handlers follow the same pattern, each keeping its own form variable.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Help Screen 1 - Getting Started
        If (frmGetting_Started Is Nothing) Then
            frmGetting_Started = New Getting_Started
        End If
        frmGetting_Started.Show()
    End Sub
    ''' <summary>
    ''' Builds the FAQ form once and shows that instance on every later tap.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Help Screen 2 - FAQs
        If (frmFaqs Is Nothing) Then
            frmFaqs = New Faqs
        End If
        frmFaqs.Show()
    End Sub
    ''' <summary>
    ''' Shows the help form on saving and viewing workouts, created on first use.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Help Screen 3 - Saving and Viewing Workouts
        If (frmSaving_and_Viewing_Workouts Is Nothing) Then
            frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        frmSaving_and_Viewing_Workouts.Show()
    End Sub

#End Region
    ''' <summary>
    ''' Giving TextBox1 the focus at load means the first keypad digit lands in the set number of
    ''' the first set.
    ''' </summary>
    Private Sub Dumbbell_Pullovers_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
        'autofocus textbox1 when screen loads
    End Sub
#Region "Data Workout_ppc/PocketPC"

    ''' <summary>
    ''' Called at the start of every save; it does work only when the database file is missing,
    ''' building the file and then the Workout_ppc table.
    ''' </summary>
    Private Sub CreateDatabase()
        ' An existing file is used as it is, so the table step runs only together with a new file;
        ' a file without the table is not repaired here.
        If Not System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            ' Dispose sits in Finally so the engine is freed even when CreateDatabase throws; the
            ' exception still leaves this method, so the table step is skipped and the save
            ' handler does not catch it.
            Try
                engine.CreateDatabase()
            Finally
                engine.Dispose()
            End Try

            'Create Table - workout_ppc dbase
            Dim connection As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            connection.Open()
            Try
                Dim createtable_ppc As String
                ' IDENTITY(0,1) numbers rows from 0 upward in steps of 1, so the first saved set
                ' gets exercise_id 0. The nchar columns are fixed width, so stored names come back
                ' space-padded to 30 or 35 characters. The save handler never fills comment.
                createtable_ppc = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim ceCommand As New SqlCeCommand(createtable_ppc, connection)
                ceCommand.CommandType = System.Data.CommandType.Text
                ' Runs the CREATE TABLE on the connection opened just above; Close in Finally
                ' releases the file whether or not this succeeds.
                ceCommand.ExecuteNonQuery()

            Finally
                connection.Close()
            End Try
        End If
    End Sub

#End Region
#Region "Picture Boxes - Keyboard"
    ''' <summary>
    ''' Each digit handler appends its digit to the focused box and mirrors the result into that
    ''' box's integer field. Tapping an image leaves the focus in the text box, so Focused() finds
    ''' the target, and since only one control holds the focus at most one branch acts. The digit
    ''' also resets clrcounter so a pending second clear tap is cancelled. Double clicks are handled
    ''' too, so two fast taps still enter two digits.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "1"
            ' Values above 10000 restart the box at the digit just pressed. With "1000", a tap
            ' gives "10001", which is over the cap, so the box becomes "1"; "1000" followed by "0"
            ' gives "10000", which is kept.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The box now holds only digits and at most 10000, so CInt converts it without
            ' overflow; an empty box plus "1" becomes "1" and stores 1.
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "1"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "1"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "1"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "1"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "1"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "1"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Same append-and-cap scheme with the digit 2: "45" becomes "452" and the field 452, while
    ''' "5000" becomes "50002", exceeds 10000, and restarts as "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "2"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "2"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "2"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "2"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "2"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "2"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "2"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 3 handler, following the same branch for each of the nine boxes; "999" becomes "9993",
    ''' which is kept since it is under 10000.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "3"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "3"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "3"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "3"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "3"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "3"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "3"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 4 handler; a box holding "2500" becomes "25004", which passes the cap and so restarts
    ''' as "4" with field value 4.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "4"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "4"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "4"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "4"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "4"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "4"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "4"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 5 handler; the cap check uses CDbl so that long strings such as "99995" compare as
    ''' numbers before CInt is called.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "5"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "5"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "5"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "5"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "5"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "5"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "5"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 6 handler; with an empty box the text becomes "6" and the field 6, since appending to
    ''' an empty string yields the digit alone.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "6"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "6"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "6"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "6"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "6"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "6"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "6"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 7 handler with the same per-box branches, cap and mirror into the integer field.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "7"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "7"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "7"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "7"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "7"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "7"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "7"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 8 handler; "1250" becomes "12508", over the cap, so the box restarts at "8".
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "8"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "8"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "8"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "8"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "8"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "8"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "8"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 9 handler; the same nine branches, each guarded by Focused() so only the box with the
    ''' focus changes.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "9"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "9"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "9"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "9"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "9"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "9"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "9"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' The zero key: "100" becomes "1000" and then "10000", which equals the cap and is kept, but
    ''' one more zero gives "100000", so the box restarts as "0" with field value 0. Leading zeros
    ''' are kept in the text, so "0" then "5" reads "05" while the field holds 5.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused() Then
            TextBox1.Text = TextBox1.Text + "0"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = TextBox2.Text + "0"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = TextBox3.Text + "0"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = TextBox5.Text + "0"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = TextBox6.Text + "0"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = TextBox8.Text + "0"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = TextBox9.Text + "0"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Two-stage clear: the first tap empties only the focused box and sets clrcounter to 1; a
    ''' second tap with no digit or focus change in between empties all nine boxes and zeroes their
    ''' fields.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' The clear-all case runs before the per-box checks, so on a second tap every box is
        ' emptied first and then the focused-box branch below runs as well.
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
            ' When the focus moves to TextBox1 here, the TextBox1 check below then empties it
            ' again and sets clrcounter back to 1, so a further immediate tap repeats the
            ' clear-all.
            TextBox1.Focus()
        End If
        ' First-stage clear: the focused box is emptied, its field set to 0, and clrcounter armed
        ' for a possible clear-all on the next tap.
        If TextBox1.Focused() Then
            TextBox1.Text = ""
            textbox1Value = 0
            clrcounter = 1
        End If
        If TextBox2.Focused() Then
            TextBox2.Text = ""
            textbox2Value = 0
            clrcounter = 1
        End If
        If TextBox3.Focused() Then
            TextBox3.Text = ""
            textbox3Value = 0
            clrcounter = 1
        End If
        If TextBox4b.Focused() Then
            TextBox4b.Text = ""
            textbox4bValue = 0
            clrcounter = 1
        End If
        If TextBox5.Focused() Then
            TextBox5.Text = ""
            textbox5Value = 0
            clrcounter = 1
        End If
        If TextBox6.Focused() Then
            TextBox6.Text = ""
            textbox6Value = 0
            clrcounter = 1
        End If
        If TextBox7b.Focused() Then
            TextBox7b.Text = ""
            textbox7bValue = 0
            clrcounter = 1
        End If
        If TextBox8.Focused() Then
            TextBox8.Text = ""
            textbox8Value = 0
            clrcounter = 1
        End If
        If TextBox9.Focused() Then
            TextBox9.Text = ""
            textbox9Value = 0
            clrcounter = 1
        End If
    End Sub
#Region "Clear data entry fields when screen is first clicked"

    ''' <summary>
    ''' Each box's GotFocus resets clrcounter, so moving to another box means the next clear tap
    ''' empties only that box instead of all nine.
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

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Compares character codes: '5' lies between '0' and '9' and passes, while '.' and 'a' are
        ' outside and not control characters, so Handled stops them reaching the box; backspace is
        ' a control character and passes.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Moves the focus to the next box in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and back to 1.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' focusorder records that the focus has already moved in this tap. Without it, once
        ' TextBox1 passes focus to TextBox2 the next check would see TextBox2 focused and pass it
        ' on again, running through every box in one tap.
        Dim focusorder As Integer = 0
        If TextBox1.Focused() And focusorder = 0 Then
            TextBox2.Focus()
            focusorder = 1
        End If
        If TextBox2.Focused() And focusorder = 0 Then
            TextBox3.Focus()
            focusorder = 1
        End If
        If TextBox3.Focused() And focusorder = 0 Then
            TextBox4b.Focus()
            focusorder = 1
        End If
        If TextBox4b.Focused() And focusorder = 0 Then
            TextBox5.Focus()
            focusorder = 1
        End If
        If TextBox5.Focused() And focusorder = 0 Then
            TextBox6.Focus()
            focusorder = 1
        End If
        If TextBox6.Focused() And focusorder = 0 Then
            TextBox7b.Focus()
            focusorder = 1
        End If
        If TextBox7b.Focused() And focusorder = 0 Then
            TextBox8.Focus()
            focusorder = 1
        End If
        If TextBox8.Focused() And focusorder = 0 Then
            TextBox9.Focus()
            focusorder = 1
        End If
        ' The last box wraps round to the first, so repeated taps cycle through all nine boxes.
        If TextBox9.Focused() And focusorder = 0 Then
            TextBox1.Focus()
            focusorder = 1
        End If
    End Sub
#End Region
#Region "Save Button"

    ''' <summary>
    ''' Saves the three sets as three rows, then asks whether more sets for this exercise will be
    ''' entered.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' CreateDatabase runs before the Try, so an error while building the file or table is not
        ' caught by the SqlCeException handler below.
        CreateDatabase()                            ' Create Database If Doesn't Exist
        Dim savemore As MsgBoxResult
        ' The whole save is skipped while savecounter is 1.
        If savecounter = 0 Then
            savecounter = 1
            ' Copies the integer fields rather than parsing the boxes, so an empty box saves as 0;
            ' boxes holding 1, 50 and 12 give a first row with set_number 1, weight 50 and reps
            ' 12.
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
            user_name = "xxx"
            thisexercise = "Dumbbell Pullovers"


            Dim connection As SqlCeConnection = Nothing
            Try

                ' The connection is created here but opened only after the first command is filled
                ' in; the three commands all come from this one connection.
                connection = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                ' Insert Command into dbase
                Dim insertCommandSet1 As SqlCeCommand = connection.CreateCommand()
                Dim insertCommandSet2 As SqlCeCommand = connection.CreateCommand()
                Dim insertCommandSet3 As SqlCeCommand = connection.CreateCommand()

                ' The ? placeholders are filled by position, so the parameters must be added in
                ' the same order as the column list: user_name, date, exercise, set_number,
                ' weight, reps. The sizes 30 and 35 match the nchar widths in the table.
                insertCommandSet1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                insertCommandSet1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NVarChar, 30))
                insertCommandSet1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insertCommandSet1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NVarChar, 35))
                insertCommandSet1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insertCommandSet1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insertCommandSet1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                insertCommandSet1.Parameters("user_name").Value = user_name
                insertCommandSet1.Parameters("date").Value = workout_date
                insertCommandSet1.Parameters("exercise").Value = thisexercise
                insertCommandSet1.Parameters("set_number").Value = exSet1
                insertCommandSet1.Parameters("weight").Value = exWeight1
                insertCommandSet1.Parameters("reps").Value = exReps1

                ' Opened once and kept open for all three inserts; the Finally block closes it.
                connection.Open()
                ' No transaction wraps the three inserts, so if the second or third fails the rows
                ' already inserted stay in the table.
                insertCommandSet1.ExecuteNonQuery()

                ''Set#2
                insertCommandSet2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                insertCommandSet2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NVarChar, 30))
                insertCommandSet2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insertCommandSet2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NVarChar, 35))
                insertCommandSet2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insertCommandSet2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insertCommandSet2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                insertCommandSet2.Parameters("user_name").Value = user_name
                insertCommandSet2.Parameters("date").Value = workout_date
                insertCommandSet2.Parameters("exercise").Value = thisexercise
                insertCommandSet2.Parameters("set_number").Value = exSet2
                insertCommandSet2.Parameters("weight").Value = exWeight2
                insertCommandSet2.Parameters("reps").Value = exReps2

                ' Second row, built the same way from exSet2, exWeight2 and exReps2.
                insertCommandSet2.ExecuteNonQuery()

                ''Set#3
                insertCommandSet3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                insertCommandSet3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NVarChar, 30))
                insertCommandSet3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insertCommandSet3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NVarChar, 35))
                insertCommandSet3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insertCommandSet3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insertCommandSet3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                insertCommandSet3.Parameters("user_name").Value = user_name
                insertCommandSet3.Parameters("date").Value = workout_date
                insertCommandSet3.Parameters("exercise").Value = thisexercise
                insertCommandSet3.Parameters("set_number").Value = exSet3
                insertCommandSet3.Parameters("weight").Value = exWeight3
                insertCommandSet3.Parameters("reps").Value = exReps3

                ' Third row, from exSet3, exWeight3 and exReps3.
                insertCommandSet3.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' Only SqlCeException is caught. The message names the exercise, savecounter goes
                ' back to 0 so Save can be tried again, and Exit Sub skips the follow-up question;
                ' the Finally block still runs first.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.OkOnly, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' Closes only an open connection, which covers a failure inside Open where the
                ' state stays closed.
                If connection.State = System.Data.ConnectionState.Open Then
                    connection.Close()
                End If
            End Try

            ' Yes, No and Cancel lead to different paths below; the rows are already stored
            ' whichever is chosen.
            savemore = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            ' Yes clears every box and field and returns the focus to the first box for the next
            ' three sets.
            If savemore = vbYes Then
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
            ' No hides the form rather than closing it, so the instance and any text left in its
            ' boxes remain.
            If savemore = vbNo Then
                Me.Hide()
            End If
            ' On Cancel the entries stay in place; since savecounter is reset here, tapping Save
            ' again without changes inserts the same three rows a second time.
            savecounter = 0
        End If
    End Sub
#End Region

End Class
