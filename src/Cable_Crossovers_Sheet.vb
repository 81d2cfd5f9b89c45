' Drives a keypad entry sheet for one exercise. Nine number boxes hold the set number, weight and
' reps of three sets, and a save writes them as three rows into a local SQL Server Compact
' database. Picture boxes act as keys: the digit keys append to whichever box has focus and copy
' its value into a matching Integer field, the clear key empties the focused box or, pressed twice
' in a row, every box, and the next key moves focus round the boxes. The save key makes sure the
' database file exists, copies the Integer fields into per-set fields, inserts them and asks
' whether more sets follow. clrcounter and savecounter carry state between key presses, and the
' menu items open other forms kept in shared formTracker fields.
Imports System.Data.Common
Imports System.Data.SqlServerCe
Imports System.IO


''' <summary>
''' Boxes 1 to 3, 4b to 6 and 7b to 9 make up the three sets, each in the order set number, weight,
''' reps, as the save handler maps them.
''' </summary>
Public Class Cable_Crossovers_Sheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the designer controls before any handler can reach them through Me; first focus is
    ''' set later by the Load handler.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Integer copies of the nine boxes, in box order. The keypad and clear handlers set them, and
    ''' the save handler writes these fields rather than the box text. They start at 0, so a box
    ''' that was never filled saves as 0.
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
    ''' Holds 1 after the clear key has emptied a focused box with no digit or focus change since. A
    ''' clear press that finds 1 here empties all nine boxes. Digit keys and any box gaining focus
    ''' set it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Holds 1 while a save is under way, so the save handler's body runs only when it reads 0. It
    ''' returns to 0 when the save ends or fails with a SqlCeException.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' Row values for the current save, taken once at the start of the save so all three inserts
    ''' use the same snapshot.
    ''' </summary>
    Private user_name As String
    Private workout_date As DateTime
    Private thisexercise As String
    ''' <summary>
    ''' Set number, weight and reps for the three sets, filled from boxes 1 to 3, 4b to 6 and 7b to
    ''' 9 in turn.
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
    ''' Entry point when this form starts the application; Application.Run shows the form and runs
    ''' the message loop until it closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Cable_Crossovers_Sheet())
    End Sub
    ''' <summary>
    ''' Always shows a new wizard. An existing one is closed and replaced instead of reused, unlike
    ''' the other menu handlers, which show the instance already stored in formTracker.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' The old instance is closed before its reference is overwritten, so only the new
            ' wizard stays open and held in formTracker.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Creates the form on first use and keeps it in the shared formTracker field, so later calls
    ''' show that same instance with whatever state it kept. The menu handlers below follow this
    ''' pattern, each for its own form.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub

    ''' <summary>
    ''' Same create-once pattern: a form stored earlier by any code that sets formTracker.frmwts is
    ''' shown as it is, not rebuilt.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub

    
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' The help forms reached from here and the next two handlers are also kept in formTracker and
    ''' reused after their first creation.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started
        End If
        formTracker.frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs
        End If
        formTracker.frmFaqs.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

    ''' <summary>
    ''' Puts focus on TextBox1 at start so the first keypad press goes to set 1's set number. The
    ''' digit handlers change nothing when none of the nine boxes has focus.
    ''' </summary>
    Private Sub Cable_Crossovers_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TextBox1.Focus()

    End Sub

    ''' <summary>
    ''' Creates the database file and its one table before a save. It checks only that the file
    ''' exists, so an existing file is used as it is. The path matches the one the save handler
    ''' opens.
    ''' </summary>
    Private Sub CreateDatabase()
        If (Not System.IO.File.Exists("\My Documents\pww_dbase.sdf")) Then
            ' SqlCeEngine writes the empty database file and is disposed before a connection is
            ' opened on that same file.
            Dim engine As SqlCeEngine = New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            engine.Dispose()
            Dim cnn As SqlCeConnection = New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                cnn.Open()
                ' exercise_id numbers rows from 0 upward in steps of 1. The save handler's inserts
                ' fill every column except exercise_id and comment, so comment is left unset by
                ' them. The nchar widths, 30 for user_name and 35 for exercise, match the
                ' parameter sizes the save handler declares.
                Dim sql As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim cmd As SqlCeCommand = New SqlCeCommand(sql, cnn)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()
            Finally
                cnn.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Key 1 of the on-screen keypad, handling single and double taps. It appends the digit to the
    ''' focused box. Only one control holds focus at a time, so at most one of the nine blocks runs.
    ''' clrcounter is reset so a later clear press begins again with the focused box only.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        clrcounter = 0
        If Me.TextBox1.Focused = True Then
            ' With two strings, + joins them instead of adding, so "12" becomes "121" and an empty
            ' box becomes "1".
            Me.TextBox1.Text = Me.TextBox1.Text + "1"
            ' The text is turned into a number for this test. Once the value goes past 10000 the
            ' box restarts with just the new digit: "1000" becomes "10001", which is over the
            ' limit, so the box shows "1". This keeps keypad entries at 10000 or below, which fits
            ' an Integer.
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "1"
            End If
            ' Converts the text to an Integer and stores it; the save handler reads this field,
            ' not the text.
            textbox1Value = Me.TextBox1.Text
        End If
        If Me.TextBox2.Focused = True Then
            ' Same append and limit for set 1's weight box, for example "250" becomes "2501",
            ' still under 10000, so it is kept.
            Me.TextBox2.Text = Me.TextBox2.Text + "1"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "1"
            End If
            textbox2Value = Me.TextBox2.Text
        End If
        If Me.TextBox3.Focused = True Then
            Me.TextBox3.Text = Me.TextBox3.Text + "1"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "1"
            End If
            textbox3Value = Me.TextBox3.Text
        End If
        If Me.TextBox4b.Focused = True Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "1"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "1"
            End If
            textbox4bValue = Me.TextBox4b.Text
        End If
        If Me.TextBox5.Focused = True Then
            Me.TextBox5.Text = Me.TextBox5.Text + "1"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "1"
            End If
            textbox5Value = Me.TextBox5.Text
        End If
        If Me.TextBox6.Focused = True Then
            Me.TextBox6.Text = Me.TextBox6.Text + "1"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "1"
            End If
            textbox6Value = Me.TextBox6.Text
        End If
        If Me.TextBox7b.Focused = True Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "1"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "1"
            End If
            textbox7bValue = Me.TextBox7b.Text
        End If
        If Me.TextBox8.Focused = True Then
            Me.TextBox8.Text = Me.TextBox8.Text + "1"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "1"
            End If
            textbox8Value = Me.TextBox8.Text
        End If
        If Me.TextBox9.Focused = True Then
            Me.TextBox9.Text = Me.TextBox9.Text + "1"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "1"
            End If
            textbox9Value = Me.TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Key 2, with the same scheme as key 1: for example "5000" becomes "50002", which is over
    ''' 10000, so the box restarts as "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If Me.TextBox1.Focused = True Then
            Me.TextBox1.Text = Me.TextBox1.Text + "2"
            ' A box holding "999" becomes "9992", still under the limit, so it stays and its field
            ' is set to 9992.
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "2"
            End If
            textbox1Value = Me.TextBox1.Text
        End If
        If Me.TextBox2.Focused = True Then
            Me.TextBox2.Text = Me.TextBox2.Text + "2"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "2"
            End If
            textbox2Value = Me.TextBox2.Text
        End If
        If Me.TextBox3.Focused = True Then
            Me.TextBox3.Text = Me.TextBox3.Text + "2"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "2"
            End If
            textbox3Value = Me.TextBox3.Text
        End If
        If Me.TextBox4b.Focused = True Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "2"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "2"
            End If
            textbox4bValue = Me.TextBox4b.Text
        End If
        If Me.TextBox5.Focused = True Then
            Me.TextBox5.Text = Me.TextBox5.Text + "2"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "2"
            End If
            textbox5Value = Me.TextBox5.Text
        End If
        If Me.TextBox6.Focused = True Then
            Me.TextBox6.Text = Me.TextBox6.Text + "2"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "2"
            End If
            textbox6Value = Me.TextBox6.Text
        End If
        If Me.TextBox7b.Focused = True Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "2"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "2"
            End If
            textbox7bValue = Me.TextBox7b.Text
        End If
        If Me.TextBox8.Focused = True Then
            Me.TextBox8.Text = Me.TextBox8.Text + "2"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "2"
            End If
            textbox8Value = Me.TextBox8.Text
        End If
        If Me.TextBox9.Focused = True Then
            Me.TextBox9.Text = Me.TextBox9.Text + "2"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "2"
            End If
            textbox9Value = Me.TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Key 3. Appending to "333" gives "3333", which is under the limit, so it is kept and stored
    ''' as 3333.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If Me.TextBox1.Focused = True Then
            Me.TextBox1.Text = Me.TextBox1.Text + "3"
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "3"
            End If
            textbox1Value = Me.TextBox1.Text
        End If
        If Me.TextBox2.Focused = True Then
            Me.TextBox2.Text = Me.TextBox2.Text + "3"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "3"
            End If
            textbox2Value = Me.TextBox2.Text
        End If
        If Me.TextBox3.Focused = True Then
            Me.TextBox3.Text = Me.TextBox3.Text + "3"
            ' With "10000" in the box, adding 3 gives "100003", so the box restarts as "3".
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "3"
            End If
            textbox3Value = Me.TextBox3.Text
        End If
        If Me.TextBox4b.Focused = True Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "3"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "3"
            End If
            textbox4bValue = Me.TextBox4b.Text
        End If
        If Me.TextBox5.Focused = True Then
            Me.TextBox5.Text = Me.TextBox5.Text + "3"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "3"
            End If
            textbox5Value = Me.TextBox5.Text
        End If
        If Me.TextBox6.Focused = True Then
            Me.TextBox6.Text = Me.TextBox6.Text + "3"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "3"
            End If
            textbox6Value = Me.TextBox6.Text
        End If
        If Me.TextBox7b.Focused = True Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "3"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "3"
            End If
            textbox7bValue = Me.TextBox7b.Text
        End If
        If Me.TextBox8.Focused = True Then
            Me.TextBox8.Text = Me.TextBox8.Text + "3"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "3"
            End If
            textbox8Value = Me.TextBox8.Text
        End If
        If Me.TextBox9.Focused = True Then
            Me.TextBox9.Text = Me.TextBox9.Text + "3"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "3"
            End If
            textbox9Value = Me.TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Key 4. "100" becomes "1004" and is kept, while "2000" becomes "20004", which is over 10000
    ''' and restarts as "4".
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If Me.TextBox1.Focused = True Then
            Me.TextBox1.Text = Me.TextBox1.Text + "4"
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "4"
            End If
            textbox1Value = Me.TextBox1.Text
        End If
        If Me.TextBox2.Focused = True Then
            Me.TextBox2.Text = Me.TextBox2.Text + "4"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "4"
            End If
            textbox2Value = Me.TextBox2.Text
        End If
        If Me.TextBox3.Focused = True Then
            Me.TextBox3.Text = Me.TextBox3.Text + "4"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "4"
            End If
            textbox3Value = Me.TextBox3.Text
        End If
        If Me.TextBox4b.Focused = True Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "4"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "4"
            End If
            textbox4bValue = Me.TextBox4b.Text
        End If
        If Me.TextBox5.Focused = True Then
            Me.TextBox5.Text = Me.TextBox5.Text + "4"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "4"
            End If
            textbox5Value = Me.TextBox5.Text
        End If
        If Me.TextBox6.Focused = True Then
            Me.TextBox6.Text = Me.TextBox6.Text + "4"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "4"
            End If
            textbox6Value = Me.TextBox6.Text
        End If
        If Me.TextBox7b.Focused = True Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "4"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "4"
            End If
            textbox7bValue = Me.TextBox7b.Text
        End If
        If Me.TextBox8.Focused = True Then
            Me.TextBox8.Text = Me.TextBox8.Text + "4"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "4"
            End If
            textbox8Value = Me.TextBox8.Text
        End If
        If Me.TextBox9.Focused = True Then
            Me.TextBox9.Text = Me.TextBox9.Text + "4"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "4"
            End If
            textbox9Value = Me.TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Key 5. An empty box becomes "5", and "9999" becomes "99995", which restarts as "5".
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If Me.TextBox1.Focused = True Then
            Me.TextBox1.Text = Me.TextBox1.Text + "5"
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "5"
            End If
            textbox1Value = Me.TextBox1.Text
        End If
        If Me.TextBox2.Focused = True Then
            Me.TextBox2.Text = Me.TextBox2.Text + "5"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "5"
            End If
            textbox2Value = Me.TextBox2.Text
        End If
        If Me.TextBox3.Focused = True Then
            Me.TextBox3.Text = Me.TextBox3.Text + "5"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "5"
            End If
            textbox3Value = Me.TextBox3.Text
        End If
        If Me.TextBox4b.Focused = True Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "5"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "5"
            End If
            textbox4bValue = Me.TextBox4b.Text
        End If
        If Me.TextBox5.Focused = True Then
            Me.TextBox5.Text = Me.TextBox5.Text + "5"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "5"
            End If
            textbox5Value = Me.TextBox5.Text
        End If
        If Me.TextBox6.Focused = True Then
            Me.TextBox6.Text = Me.TextBox6.Text + "5"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "5"
            End If
            textbox6Value = Me.TextBox6.Text
        End If
        If Me.TextBox7b.Focused = True Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "5"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "5"
            End If
            textbox7bValue = Me.TextBox7b.Text
        End If
        If Me.TextBox8.Focused = True Then
            Me.TextBox8.Text = Me.TextBox8.Text + "5"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "5"
            End If
            textbox8Value = Me.TextBox8.Text
        End If
        If Me.TextBox9.Focused = True Then
            Me.TextBox9.Text = Me.TextBox9.Text + "5"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "5"
            End If
            textbox9Value = Me.TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Key 6, same append, limit and store steps for whichever box has focus.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If Me.TextBox1.Focused = True Then
            Me.TextBox1.Text = Me.TextBox1.Text + "6"
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "6"
            End If
            textbox1Value = Me.TextBox1.Text
        End If
        If Me.TextBox2.Focused = True Then
            Me.TextBox2.Text = Me.TextBox2.Text + "6"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "6"
            End If
            textbox2Value = Me.TextBox2.Text
        End If
        If Me.TextBox3.Focused = True Then
            Me.TextBox3.Text = Me.TextBox3.Text + "6"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "6"
            End If
            textbox3Value = Me.TextBox3.Text
        End If
        If Me.TextBox4b.Focused = True Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "6"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "6"
            End If
            textbox4bValue = Me.TextBox4b.Text
        End If
        If Me.TextBox5.Focused = True Then
            Me.TextBox5.Text = Me.TextBox5.Text + "6"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "6"
            End If
            textbox5Value = Me.TextBox5.Text
        End If
        If Me.TextBox6.Focused = True Then
            Me.TextBox6.Text = Me.TextBox6.Text + "6"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "6"
            End If
            textbox6Value = Me.TextBox6.Text
        End If
        If Me.TextBox7b.Focused = True Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "6"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "6"
            End If
            textbox7bValue = Me.TextBox7b.Text
        End If
        If Me.TextBox8.Focused = True Then
            Me.TextBox8.Text = Me.TextBox8.Text + "6"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "6"
            End If
            textbox8Value = Me.TextBox8.Text
        End If
        If Me.TextBox9.Focused = True Then
            Me.TextBox9.Text = Me.TextBox9.Text + "6"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "6"
            End If
            textbox9Value = Me.TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Key 7. "70" becomes "707" and is stored as 707.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If Me.TextBox1.Focused = True Then
            Me.TextBox1.Text = Me.TextBox1.Text + "7"
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "7"
            End If
            textbox1Value = Me.TextBox1.Text
        End If
        If Me.TextBox2.Focused = True Then
            Me.TextBox2.Text = Me.TextBox2.Text + "7"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "7"
            End If
            textbox2Value = Me.TextBox2.Text
        End If
        If Me.TextBox3.Focused = True Then
            Me.TextBox3.Text = Me.TextBox3.Text + "7"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "7"
            End If
            textbox3Value = Me.TextBox3.Text
        End If
        If Me.TextBox4b.Focused = True Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "7"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "7"
            End If
            textbox4bValue = Me.TextBox4b.Text
        End If
        If Me.TextBox5.Focused = True Then
            Me.TextBox5.Text = Me.TextBox5.Text + "7"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "7"
            End If
            textbox5Value = Me.TextBox5.Text
        End If
        If Me.TextBox6.Focused = True Then
            Me.TextBox6.Text = Me.TextBox6.Text + "7"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "7"
            End If
            textbox6Value = Me.TextBox6.Text
        End If
        If Me.TextBox7b.Focused = True Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "7"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "7"
            End If
            textbox7bValue = Me.TextBox7b.Text
        End If
        If Me.TextBox8.Focused = True Then
            Me.TextBox8.Text = Me.TextBox8.Text + "7"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "7"
            End If
            textbox8Value = Me.TextBox8.Text
        End If
        If Me.TextBox9.Focused = True Then
            Me.TextBox9.Text = Me.TextBox9.Text + "7"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "7"
            End If
            textbox9Value = Me.TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Key 8. "1000" becomes "10008", one of the smallest five-digit results, and that is already
    ''' over the limit, so it restarts as "8".
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If Me.TextBox1.Focused = True Then
            Me.TextBox1.Text = Me.TextBox1.Text + "8"
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "8"
            End If
            textbox1Value = Me.TextBox1.Text
        End If
        If Me.TextBox2.Focused = True Then
            Me.TextBox2.Text = Me.TextBox2.Text + "8"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "8"
            End If
            textbox2Value = Me.TextBox2.Text
        End If
        If Me.TextBox3.Focused = True Then
            Me.TextBox3.Text = Me.TextBox3.Text + "8"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "8"
            End If
            textbox3Value = Me.TextBox3.Text
        End If
        If Me.TextBox4b.Focused = True Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "8"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "8"
            End If
            textbox4bValue = Me.TextBox4b.Text
        End If
        If Me.TextBox5.Focused = True Then
            Me.TextBox5.Text = Me.TextBox5.Text + "8"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "8"
            End If
            textbox5Value = Me.TextBox5.Text
        End If
        If Me.TextBox6.Focused = True Then
            Me.TextBox6.Text = Me.TextBox6.Text + "8"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "8"
            End If
            textbox6Value = Me.TextBox6.Text
        End If
        If Me.TextBox7b.Focused = True Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "8"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "8"
            End If
            textbox7bValue = Me.TextBox7b.Text
        End If
        If Me.TextBox8.Focused = True Then
            Me.TextBox8.Text = Me.TextBox8.Text + "8"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "8"
            End If
            textbox8Value = Me.TextBox8.Text
        End If
        If Me.TextBox9.Focused = True Then
            Me.TextBox9.Text = Me.TextBox9.Text + "8"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "8"
            End If
            textbox9Value = Me.TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Key 9. "999" becomes "9999", the largest four-digit value, and is kept.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If Me.TextBox1.Focused = True Then
            Me.TextBox1.Text = Me.TextBox1.Text + "9"
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "9"
            End If
            textbox1Value = Me.TextBox1.Text
        End If
        If Me.TextBox2.Focused = True Then
            Me.TextBox2.Text = Me.TextBox2.Text + "9"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "9"
            End If
            textbox2Value = Me.TextBox2.Text
        End If
        If Me.TextBox3.Focused = True Then
            Me.TextBox3.Text = Me.TextBox3.Text + "9"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "9"
            End If
            textbox3Value = Me.TextBox3.Text
        End If
        If Me.TextBox4b.Focused = True Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "9"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "9"
            End If
            textbox4bValue = Me.TextBox4b.Text
        End If
        If Me.TextBox5.Focused = True Then
            Me.TextBox5.Text = Me.TextBox5.Text + "9"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "9"
            End If
            textbox5Value = Me.TextBox5.Text
        End If
        If Me.TextBox6.Focused = True Then
            Me.TextBox6.Text = Me.TextBox6.Text + "9"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "9"
            End If
            textbox6Value = Me.TextBox6.Text
        End If
        If Me.TextBox7b.Focused = True Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "9"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "9"
            End If
            textbox7bValue = Me.TextBox7b.Text
        End If
        If Me.TextBox8.Focused = True Then
            Me.TextBox8.Text = Me.TextBox8.Text + "9"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "9"
            End If
            textbox8Value = Me.TextBox8.Text
        End If
        If Me.TextBox9.Focused = True Then
            Me.TextBox9.Text = Me.TextBox9.Text + "9"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "9"
            End If
            textbox9Value = Me.TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Key 0. Leading zeros stay in the text but not in the value: an empty box, then 0, then 5,
    ''' shows "05" and stores 5. "1000" plus 0 is exactly 10000 and stays, because only values over
    ''' 10000 restart the box; one more 0 makes "100000", which restarts it as "0".
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If Me.TextBox1.Focused = True Then
            Me.TextBox1.Text = Me.TextBox1.Text + "0"
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "0"
            End If
            textbox1Value = Me.TextBox1.Text
        End If
        If Me.TextBox2.Focused = True Then
            Me.TextBox2.Text = Me.TextBox2.Text + "0"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "0"
            End If
            textbox2Value = Me.TextBox2.Text
        End If
        If Me.TextBox3.Focused = True Then
            Me.TextBox3.Text = Me.TextBox3.Text + "0"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "0"
            End If
            textbox3Value = Me.TextBox3.Text
        End If
        If Me.TextBox4b.Focused = True Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "0"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "0"
            End If
            textbox4bValue = Me.TextBox4b.Text
        End If
        If Me.TextBox5.Focused = True Then
            Me.TextBox5.Text = Me.TextBox5.Text + "0"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "0"
            End If
            textbox5Value = Me.TextBox5.Text
        End If
        If Me.TextBox6.Focused = True Then
            Me.TextBox6.Text = Me.TextBox6.Text + "0"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "0"
            End If
            textbox6Value = Me.TextBox6.Text
        End If
        If Me.TextBox7b.Focused = True Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "0"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "0"
            End If
            textbox7bValue = Me.TextBox7b.Text
        End If
        If Me.TextBox8.Focused = True Then
            Me.TextBox8.Text = Me.TextBox8.Text + "0"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "0"
            End If
            textbox8Value = Me.TextBox8.Text
        End If
        If Me.TextBox9.Focused = True Then
            Me.TextBox9.Text = Me.TextBox9.Text + "0"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "0"
            End If
            textbox9Value = Me.TextBox9.Text
        End If
    End Sub

    
    ''' <summary>
    ''' Clear key. A first press empties only the focused box and sets clrcounter to 1. A second
    ''' press with no digit or focus change in between empties all nine boxes and their fields. The
    ''' focused-box part runs after the clear-all part, so clrcounter is 1 again afterwards, and
    ''' further presses keep clearing everything.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' Clear-all is tested before the focused box sets clrcounter below. In the other order a
        ' single press would set the flag and then clear every box at once.
        If clrcounter = 1 Then
            Me.TextBox1.Text = ""
            textbox1Value = 0
            Me.TextBox2.Text = ""
            textbox2Value = 0
            Me.TextBox3.Text = ""
            textbox3Value = 0
            Me.TextBox4b.Text = ""
            textbox4bValue = 0
            Me.TextBox5.Text = ""
            textbox5Value = 0
            Me.TextBox6.Text = ""
            textbox6Value = 0
            Me.TextBox7b.Text = ""
            textbox7bValue = 0
            Me.TextBox8.Text = ""
            textbox8Value = 0
            Me.TextBox9.Text = ""
            textbox9Value = 0
            clrcounter = 0
        End If
        ' The focused box is emptied and its field set to 0, so the next save writes 0 for it
        ' unless digits are entered again.
        If Me.TextBox1.Focused = True Then
            Me.TextBox1.Text = ""
            textbox1Value = 0
            clrcounter = 1
        End If
        If Me.TextBox2.Focused = True Then
            Me.TextBox2.Text = ""
            textbox2Value = 0
            clrcounter = 1
        End If
        If Me.TextBox3.Focused = True Then
            Me.TextBox3.Text = ""
            textbox3Value = 0
            clrcounter = 1
        End If
        If Me.TextBox4b.Focused = True Then
            Me.TextBox4b.Text = ""
            textbox4bValue = 0
            clrcounter = 1
        End If
        If Me.TextBox5.Focused = True Then
            Me.TextBox5.Text = ""
            textbox5Value = 0
            clrcounter = 1
        End If
        If Me.TextBox6.Focused = True Then
            Me.TextBox6.Text = ""
            textbox6Value = 0
            clrcounter = 1
        End If
        If Me.TextBox7b.Focused = True Then
            Me.TextBox7b.Text = ""
            textbox7bValue = 0
            clrcounter = 1
        End If
        ' Focused is already a Boolean, so this test means the same as the "= True" form used in
        ' the other blocks.
        If Me.TextBox8.Focused Then
            Me.TextBox8.Text = ""
            textbox8Value = 0
            clrcounter = 1
        End If
        If Me.TextBox9.Focused = True Then
            Me.TextBox9.Text = ""
            textbox9Value = 0
            clrcounter = 1
        End If
    End Sub


    ''' <summary>
    ''' Moving to another box, by a tap or by the next key, cancels a pending clear-all, so the next
    ''' clear press affects only the newly focused box.
    ''' </summary>
    Private Sub TextBox1_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        clrcounter = 0
    End Sub

    Private Sub TextBox2_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' The same reset applies to each of the nine boxes, so any focus change between two clear
    ''' presses stops the second from emptying the whole sheet.
    ''' </summary>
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
        ' Chars compare by code, and the digits 0 to 9 have consecutive codes, so anything outside
        ' that range is rejected unless Char.IsControl accepts it; setting Handled keeps the key
        ' out of the box.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next key: moves focus to the following box in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9, then
    ''' from 9 back to 1. When no box has focus nothing moves.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' flag stops the chain after one move. Without it, TextBox2 gaining focus in the first
        ' block would pass the second test, and focus would run on through the later boxes.
        Dim flag As Integer = 0
        If Me.TextBox1.Focused = True And flag = 0 Then
            Me.TextBox2.Focus()
            flag = 1
        End If
        If Me.TextBox2.Focused = True And flag = 0 Then
            Me.TextBox3.Focus()
            flag = 1
        End If
        If Me.TextBox3.Focused = True And flag = 0 Then
            Me.TextBox4b.Focus()
            flag = 1
        End If
        If Me.TextBox4b.Focused = True And flag = 0 Then
            Me.TextBox5.Focus()
            flag = 1
        End If
        If Me.TextBox5.Focused = True And flag = 0 Then
            Me.TextBox6.Focus()
            flag = 1
        End If
        If Me.TextBox6.Focused = True And flag = 0 Then
            Me.TextBox7b.Focus()
            flag = 1
        End If
        If Me.TextBox7b.Focused = True And flag = 0 Then
            Me.TextBox8.Focus()
            flag = 1
        End If
        If Me.TextBox8.Focused = True And flag = 0 Then
            Me.TextBox9.Focus()
            flag = 1
        End If
        ' The last box returns to the first, so repeated presses cycle through all nine boxes.
        If Me.TextBox9.Focused = True And flag = 0 Then
            Me.TextBox1.Focus()
            flag = 1
        End If

    End Sub

    ''' <summary>
    ''' Save key, single taps only. It makes sure the database exists, copies the nine stored values
    ''' into per-set fields, writes one row per set, then offers to clear the sheet for more sets or
    ''' hide it.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Runs before every save; once the file exists it returns without doing anything.
        CreateDatabase()
        ' The body runs only when no save is under way; the flag stays 1 until the handler
        ' finishes or returns after a database error.
        If savecounter = 0 Then
            savecounter = 1
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' DateTime.Today has no time of day, so every set saved on the same day gets the same
            ' date value.
            workout_date = DateTime.Today

            ' This same fixed user name goes into every row this form writes.
            user_name = "xxx"

            ' Stored in each row's exercise column, which holds 35 characters, and shown in both
            ' messages below.
            thisexercise = "Cable Crossovers"

            Dim cnn As SqlCeConnection = Nothing
            ' A SqlCeException stops the inserts where it happened, and rows already inserted stay
            ' in the table. The user is then told the sets were not saved, and the prompt below
            ' does not appear.
            ' Other exception types are not caught here.
            Try
                ' One connection serves all three commands. It is opened once, just before the
                ' first insert, and the Finally below closes it.
                cnn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                Dim cmd1 As SqlCeCommand = cnn.CreateCommand
                Dim cmd2 As SqlCeCommand = cnn.CreateCommand
                Dim cmd3 As SqlCeCommand = cnn.CreateCommand
                ' The ? markers are positional: values bind in the order the parameters are added,
                ' which must follow the column list. The names are used only to find each
                ' parameter when its value is set.
                cmd1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' Sizes match the table's columns: 30 characters for user_name and 35 for
                ' exercise.
                cmd1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmd1.Parameters("user_name").Value = user_name
                cmd1.Parameters("date").Value = workout_date
                cmd1.Parameters("exercise").Value = thisexercise
                ' Set 1 values, taken from boxes 1 to 3.
                cmd1.Parameters("set_number").Value = exSet1
                cmd1.Parameters("weight").Value = exWeight1
                cmd1.Parameters("reps").Value = exReps1
                ' Open comes after the command is built but before the first execute; all three
                ' commands share this open connection.
                cnn.Open()
                cmd1.ExecuteNonQuery()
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
                ' Set 2 values, taken from boxes 4b to 6.
                cmd2.Parameters("set_number").Value = exSet2
                cmd2.Parameters("weight").Value = exWeight2
                cmd2.Parameters("reps").Value = exReps2
                cmd2.ExecuteNonQuery()
                ' The third command uses the same statement and parameter order as the first two;
                ' only the set values differ.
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
                ' Set 3 values, taken from boxes 7b to 9.
                cmd3.Parameters("set_number").Value = exSet3
                cmd3.Parameters("weight").Value = exWeight3
                cmd3.Parameters("reps").Value = exReps3
                cmd3.ExecuteNonQuery()


            Catch ex As SqlCeException
                ' Shows the exercise name and the engine's message. savecounter is cleared so the
                ' save key works again, and Return runs the Finally and then leaves the handler.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Return

            Finally
                ' The state check closes the connection only when Open succeeded.
                If cnn.State = ConnectionState.Open Then
                    cnn.Close()
                End If
            End Try
            ' Yes clears the sheet for the next sets, No hides the form, and Cancel leaves the
            ' entered values in place.
            Dim reply As MsgBoxResult = _
              MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If reply = MsgBoxResult.Yes Then
                ' Text and Integer fields are cleared together, so the next save does not write
                ' these values again.
                Me.TextBox1.Text = ""
                textbox1Value = 0
                Me.TextBox2.Text = ""
                textbox2Value = 0
                Me.TextBox3.Text = ""
                textbox3Value = 0
                Me.TextBox4b.Text = ""
                textbox4bValue = 0
                Me.TextBox5.Text = ""
                textbox5Value = 0
                Me.TextBox6.Text = ""
                textbox6Value = 0
                Me.TextBox7b.Text = ""
                textbox7bValue = 0
                Me.TextBox8.Text = ""
                textbox8Value = 0
                Me.TextBox9.Text = ""
                textbox9Value = 0
                ' Focus goes back to set 1's set number, ready for keypad input.
                Me.TextBox1.Focus()
            End If
            If reply = MsgBoxResult.No Then
                ' Hide keeps the form instance and its values; the form is not closed here.
                Me.Hide()
            End If

            ' Reached after any reply, so the save key is ready for the next save.
            savecounter = 0

        End If

    End Sub

    
End Class
