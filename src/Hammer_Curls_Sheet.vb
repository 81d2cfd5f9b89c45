' Records three sets of hammer curls, each with a set number, weight and reps, and saves them as
' rows in a local SQL Server Compact database file. Nine text boxes hold the numbers, and picture
' boxes work as an on-screen keypad. Ten of them append digits to whichever box has focus, one
' clears, one moves focus to the next box and one saves. Each digit or clear press also updates an
' integer field that shadows its box, and the save handler reads those fields, not the box text.
' Saving first makes sure the database file and its table exist, then inserts one row per set over
' a single connection. Menu items open other forms of the program; all but the workout wizard
' reuse an instance once it exists.
Imports System.Data.SqlServerCe

Partial Public Class Hammer_Curls_Sheet
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Begin integer declarations for calculatot bottons and textbox control
    Private textbox1Value As Integer
    ''' <summary>
    ''' Only the keypad handlers, the clear handler and the save prompt write these fields. Text
    ''' typed straight into a box does not change them, and a box that was never touched leaves its
    ''' field at the default 0.
    ''' </summary>
    Private textbox2Value As Integer
    Private textbox3Value As Integer
    Private textbox4bValue As Integer
    Private textbox5Value As Integer
    Private textbox6Value As Integer
    Private textbox7bValue As Integer
    Private textbox8Value As Integer
    Private textbox9Value As Integer
    'End integer declaations for textbox control
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' Holds 1 while a save is in progress and 0 otherwise; the save handler does nothing while it
    ''' is 1. clrcounter, just above, is 1 right after a single clear press and 0 after any digit
    ''' press or focus change; the clear handler uses it to tell a second press from a first.
    ''' </summary>
    Private savecounter As Integer = 0

    'database values
    Private user_name As String
    ''' <summary>
    ''' These are staging copies for one save. The save handler fills them from the text box fields
    ''' and today's date just before inserting, so between saves they still hold the last saved
    ''' workout.
    ''' </summary>
    Private workout_date As Date
    Private thisexercise As String
    ''' <summary>
    ''' Each numbered triple (set, weight, reps) becomes one row, with its values going to the
    ''' set_number, weight and reps columns.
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

    ' The main entry point for the application.
    Public Shared Sub Main()
        ' Runs this form as the main window; the message loop ends when the form closes. Hiding
        ' it, as the save prompt can, does not end the loop.
        System.Windows.Forms.Application.Run(New Hammer_Curls_Sheet())
    End Sub
    ''' <summary>
    ''' Unlike the other menu handlers, this one closes any wizard already held in frmWorkoutWizard
    ''' before making a new one, so each click shows a freshly constructed wizard.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Creates the form on first use and shows the same instance afterwards. The menu handlers
    ''' below follow the same pattern, each with its own form variable.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()
    End Sub

    ''' <summary>
    ''' Same create-once, show-again pattern as the handlers above, for the form held in frmwts.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then
            frmwts = New wts
        End If
        frmwts.Show()
    End Sub
    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' Same pattern again; this one and the two handlers below each keep one instance in their own
    ''' variable.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmGetting_Started Is Nothing Then
            frmGetting_Started = New Getting_Started
        End If
        frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmFaqs Is Nothing Then
            frmFaqs = New Faqs
        End If
        frmFaqs.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmSaving_and_Viewing_Workouts Is Nothing Then
            frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        frmSaving_and_Viewing_Workouts.Show()
    End Sub

    ''' <summary>
    ''' Gives the first box focus so the keypad's first digits go into the set number of set 1. The
    ''' keypad writes only to a focused box, so without this the first presses would change nothing.
    ''' </summary>
    Private Sub Hammer_Curls_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub
    ' Set up database
    Private Sub CreateDatabase()

        ' The file and its table are created together, and only when the file is missing. An
        ' existing file is left as it is, whether or not it holds Workout_ppc.
        If Not System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then
            ' SqlCeEngine only creates the empty database file. It is disposed before a separate
            ' connection opens that file to add the table.
            Dim en As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            ' SqlCeEngine.CreateDatabase throws if the file already exists, which the File.Exists
            ' check above rules out.
            en.CreateDatabase()
            en.Dispose()

            Dim conn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                conn.Open()

                ' The database generates exercise_id itself, starting at 0 and rising by 1, so the
                ' inserts leave it out. This form never fills comment, so it stays NULL. The nchar
                ' sizes 30 and 35 match the parameter sizes used when saving.
                Dim sql As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim cmd As New SqlCeCommand(sql, conn)
                cmd.CommandType = System.Data.CommandType.Text
                cmd.ExecuteNonQuery()
            Finally
                ' Runs whether or not CREATE TABLE succeeds, so the connection is closed either
                ' way. The save handler calls this method outside its Try, so an error raised here
                ' is not caught by that handler's SqlCeException block.
                conn.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 1 appends its digit to whichever of the nine boxes has focus and refreshes that
    ''' box's integer field. The checks rely on the text box keeping focus while the picture is
    ''' tapped; if no box has focus, nothing changes. Setting clrcounter to 0 means a clear press
    ''' after a digit empties only one box.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The box text is converted to a number for this comparison. A value above 10000
            ' restarts the entry with just the new digit. For example, "1000" followed by 1 gives
            ' "10001", which is over the limit, so the box becomes "1". So after any keypad press
            ' a box holds at most 10000.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' CInt cannot overflow here because the check above caps the value at 10000.
            Me.textbox1Value = CInt(TextBox1.Text)
        End If
        ' Each box is tested with its own If rather than ElseIf. Only one control can have focus
        ' at a time, so at most one box changes per press.
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "1"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            Me.textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "1"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            Me.textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            Me.textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "1"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            Me.textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "1"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            Me.textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            Me.textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "1"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            Me.textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "1"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            Me.textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 2 follows the same steps as key 1, appending 2 and applying the same restart
    ''' above 10000.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
            ' For example, "5000" followed by 2 gives "50002", which is over the limit, so the box
            ' restarts at "2" and its field becomes 2.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            Me.textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "2"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            Me.textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "2"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            Me.textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            Me.textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "2"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            Me.textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "2"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            Me.textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            Me.textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "2"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            Me.textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "2"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            Me.textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 3 follows the same steps as key 1, with the digit 3.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            Me.textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "3"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            Me.textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "3"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            Me.textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            Me.textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "3"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            Me.textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "3"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            Me.textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            Me.textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "3"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            Me.textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "3"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            Me.textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 4 follows the same steps as key 1, with the digit 4.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "4"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            Me.textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "4"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            Me.textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "4"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            Me.textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            Me.textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "4"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            Me.textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "4"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            Me.textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            Me.textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "4"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            Me.textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "4"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            Me.textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 5 follows the same steps as key 1, with the digit 5.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "5"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            Me.textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "5"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            Me.textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "5"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            Me.textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            Me.textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "5"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            Me.textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "5"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            Me.textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            Me.textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "5"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            Me.textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "5"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            Me.textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 6 follows the same steps as key 1, with the digit 6.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "6"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            Me.textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "6"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            Me.textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "6"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            Me.textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            Me.textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "6"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            Me.textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "6"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            Me.textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            Me.textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "6"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            Me.textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "6"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            Me.textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 7 follows the same steps as key 1, with the digit 7.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "7"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            Me.textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "7"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            Me.textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "7"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            Me.textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            Me.textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "7"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            Me.textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "7"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            Me.textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            Me.textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "7"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            Me.textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "7"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            Me.textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 8 follows the same steps as key 1, with the digit 8.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "8"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            Me.textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "8"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            Me.textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "8"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            Me.textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            Me.textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "8"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            Me.textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "8"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            Me.textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            Me.textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "8"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            Me.textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "8"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            Me.textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 9 follows the same steps as key 1. For example, "2000" followed by 9 gives
    ''' "20009", so the box restarts at "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "9"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            Me.textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "9"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            Me.textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "9"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            Me.textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            Me.textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "9"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            Me.textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "9"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            Me.textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            Me.textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "9"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            Me.textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "9"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            Me.textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad key 0 follows the same steps with the digit 0. Appending 0 multiplies the value by
    ''' ten, so "1000" followed by 0 gives "10000", which is kept, while "1001" followed by 0 gives
    ''' "10010", which restarts the box at "0" with a field value of 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            ' Leading zeros are kept in the text: pressing 0 twice in an empty box shows "00",
            ' while the field reads 0.
            TextBox1.Text = TextBox1.Text & "0"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "0"
            End If
            Me.textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "0"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            Me.textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "0"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            Me.textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            Me.textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "0"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            Me.textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "0"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            Me.textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            Me.textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "0"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            Me.textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "0"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            Me.textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' The clear key works in two steps. The first press empties only the focused box, zeroes its
    ''' field and sets clrcounter to 1. A second press, with no digit press or focus change in
    ''' between, empties all nine boxes and sends focus back to the first box.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick

        ' This is the second-press path: it wipes every box and field. TextBox1 then has focus, so
        ' the checks below also run for it and set clrcounter back to 1, which means a further
        ' press clears everything again.
        If clrcounter = 1 Then
            TextBox1.Text = ""
            Me.textbox1Value = 0
            TextBox2.Text = ""
            Me.textbox2Value = 0
            TextBox3.Text = ""
            Me.textbox3Value = 0
            TextBox4b.Text = ""
            Me.textbox4bValue = 0
            TextBox5.Text = ""
            Me.textbox5Value = 0
            TextBox6.Text = ""
            Me.textbox6Value = 0
            TextBox7b.Text = ""
            Me.textbox7bValue = 0
            TextBox8.Text = ""
            Me.textbox8Value = 0
            TextBox9.Text = ""
            Me.textbox9Value = 0
            clrcounter = 0
            TextBox1.Focus()
        End If

        ' This is the first-press path: only the box with focus is cleared. If no box has focus,
        ' clrcounter is not changed here.
        If TextBox1.Focused = True Then
            TextBox1.Text = ""
            Me.textbox1Value = 0
            clrcounter = 1
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = ""
            Me.textbox2Value = 0
            clrcounter = 1
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = ""
            Me.textbox3Value = 0
            clrcounter = 1
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = ""
            Me.textbox4bValue = 0
            clrcounter = 1
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = ""
            Me.textbox5Value = 0
            clrcounter = 1
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = ""
            Me.textbox6Value = 0
            clrcounter = 1
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = ""
            Me.textbox7bValue = 0
            clrcounter = 1
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = ""
            Me.textbox8Value = 0
            clrcounter = 1
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = ""
            Me.textbox9Value = 0
            clrcounter = 1
        End If
    End Sub
    ''' <summary>
    ''' Entering any box resets clrcounter, so a clear press in a newly entered box counts as a
    ''' first press and empties only that box. The eight handlers below do the same for the other
    ''' boxes.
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
        ' The test compares character codes, so only '0' through '9' pass as digits. Setting
        ' Handled drops any other printable character, such as a minus sign or decimal point.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The next key moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9, then
    ''' wraps from 9 back to 1. Focusing a box raises its GotFocus handler, which resets clrcounter.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        Dim flag As Integer = 0
        ' flag stops the method after the first move. Without it, once TextBox2 gains focus the
        ' next check would see it focused and move on again. A press from box 1 would then step
        ' through every box and land back on box 1 through the last check.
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
        If TextBox9.Focused = True And flag = 0 Then
            TextBox1.Focus()
            flag = 1
        End If
    End Sub
    ''' <summary>
    ''' The save key makes sure the database exists, copies the nine field values into the set
    ''' fields and inserts three rows, one per set. It then asks whether more sets follow, and the
    ''' answer decides whether the boxes are cleared, the form is hidden, or nothing changes.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Create  database
        CreateDatabase()
        ' Holds the answer to the prompt after a successful save. The failure path leaves through
        ' Exit Sub before this is set.
        Dim result As MsgBoxResult

        ' savecounter is raised for the whole save, including the prompt, and lowered on both
        ' exits, so a click that arrives while it is 1 does nothing.
        If Me.savecounter = 0 Then
            savecounter = 1

            'Define input parameters and their value
            Me.exSet1 = Me.textbox1Value
            ' Boxes 1, 2 and 3 feed set 1, boxes 4b, 5 and 6 feed set 2, and boxes 7b, 8 and 9
            ' feed set 3, each as set number, weight and reps. The integer fields are read, not
            ' the text, so an empty box saves 0.
            Me.exWeight1 = Me.textbox2Value
            Me.exReps1 = Me.textbox3Value
            Me.exSet2 = Me.textbox4bValue
            Me.exWeight2 = Me.textbox5Value
            Me.exReps2 = Me.textbox6Value
            Me.exSet3 = Me.textbox7bValue
            Me.exWeight3 = Me.textbox8Value
            Me.exReps3 = Me.textbox9Value
            ' Date.Today carries a midnight time, so all three rows of one save store the same
            ' date value with no time of day.
            Me.workout_date = Date.Today
            ' Every row saved from this form gets this user_name value and the exercise name on
            ' the next line.
            Me.user_name = "xxx"
            Me.thisexercise = "Hammer Curls"
            ' Declared outside the Try so that the Finally block can reach it to close the
            ' connection.
            Dim cn As SqlCeConnection = Nothing
            Try
                ' Create a connection and three command objects.
                cn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                Dim cmd1 As SqlCeCommand = cn.CreateCommand()
                Dim cmd2 As SqlCeCommand = cn.CreateCommand()
                Dim cmd3 As SqlCeCommand = cn.CreateCommand()

                ' The ? markers are positional, so the six parameters must be added in the same
                ' order as the column list. The names are used only for the value lookups below.
                cmd1.CommandText = _
                    "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                ' The NChar sizes 30 and 35 match the user_name and exercise columns; nchar
                ' columns pad shorter values to their full width.
                cmd1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                cmd1.Parameters("user_name").Value = Me.user_name
                cmd1.Parameters("date").Value = Me.workout_date
                cmd1.Parameters("exercise").Value = Me.thisexercise
                cmd1.Parameters("set_number").Value = Me.exSet1
                cmd1.Parameters("weight").Value = Me.exWeight1
                cmd1.Parameters("reps").Value = Me.exReps1
                ' The connection opens only here, after all three commands exist, and it stays
                ' open so that cmd2 and cmd3 run on it too.
                cn.Open()
                ' Each insert commits on its own, with no transaction around the three. If cmd2 or
                ' cmd3 fails, the rows already inserted stay in the table, which is why the
                ' failure message says not all sets were saved.
                cmd1.ExecuteNonQuery()

                ' Same statement and parameter layout as cmd1, filled from the fields for set 2.
                cmd2.CommandText = _
                    "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                cmd2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                cmd2.Parameters("user_name").Value = Me.user_name
                cmd2.Parameters("date").Value = Me.workout_date
                cmd2.Parameters("exercise").Value = Me.thisexercise
                cmd2.Parameters("set_number").Value = Me.exSet2
                cmd2.Parameters("weight").Value = Me.exWeight2
                cmd2.Parameters("reps").Value = Me.exReps2
                cmd2.ExecuteNonQuery()

                ' Same statement and parameter layout again, filled from the fields for set 3.
                cmd3.CommandText = _
                    "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                cmd3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                cmd3.Parameters("user_name").Value = Me.user_name
                cmd3.Parameters("date").Value = Me.workout_date
                cmd3.Parameters("exercise").Value = Me.thisexercise
                cmd3.Parameters("set_number").Value = Me.exSet3
                cmd3.Parameters("weight").Value = Me.exWeight3
                cmd3.Parameters("reps").Value = Me.exReps3
                cmd3.ExecuteNonQuery()
            Catch ex As SqlCeException
                ' Only SQL Server Compact errors are caught here. savecounter is lowered so the
                ' user can press save again, and Exit Sub skips the prompt and leaves the boxes as
                ' entered for the retry. The Finally block still runs.
                MsgBox("Not all of your " & Me.thisexercise & " sets could be saved. " & ex.Message, MsgBoxStyle.Critical, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally

                ' The connection is closed only if it reached the Open state; a failure before
                ' cn.Open() leaves it closed already.
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
            End Try
            ' YesNoCancel gives three outcomes, and the two checks below handle Yes and No. Cancel
            ' matches neither, so the boxes keep their values, and pressing save again inserts the
            ' same three rows a second time.
            result = MsgBox("Your " & Me.thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")

            ' 6 is the Yes result. All nine boxes and their fields are emptied and focus returns
            ' to box 1, ready for the next three sets.
            If result = 6 Then
                TextBox1.Text = ""
                Me.textbox1Value = 0
                TextBox2.Text = ""
                Me.textbox2Value = 0
                TextBox3.Text = ""
                Me.textbox3Value = 0
                TextBox4b.Text = ""
                Me.textbox4bValue = 0
                TextBox5.Text = ""
                Me.textbox5Value = 0
                TextBox6.Text = ""
                Me.textbox6Value = 0
                TextBox7b.Text = ""
                Me.textbox7bValue = 0
                TextBox8.Text = ""
                Me.textbox8Value = 0
                TextBox9.Text = ""
                Me.textbox9Value = 0
                TextBox1.Focus()
            End If
            ' 7 is the No result. The form is hidden rather than closed, so this instance and its
            ' field values remain if it is shown again.
            If result = 7 Then
                Me.Hide()
            End If
            ' Lowered only after the prompt has been answered, so the save key stays inactive for
            ' the whole save.
            savecounter = 0
        End If
    End Sub
End Class
