' A Windows Forms screen for recording three sets of leg curls, each as a set number, a weight and
' a rep count held in nine text boxes. The boxes are filled from an on-screen keypad made of
' picture boxes. Digit pictures append to whichever box has focus and mirror the result into a
' matching integer field. Another picture steps focus around the boxes in a ring, and a clear
' picture empties the focused box on one press and all nine on a second press in a row, with
' clrcounter carrying that state between presses. The save picture makes sure a SQL Server CE
' database file and its table exist, copies the nine integer fields into per-set fields and
' inserts one row per set. After saving, the user chooses whether to clear the boxes for more
' sets, hide the form or leave it as it is.
Option Explicit On 

Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlDbType
Imports System.Data.SqlServerCe

''' <summary>
''' The keypad handlers find their target by asking each box whether it is focused, so they act only
''' while one of the nine boxes holds focus. When focus is elsewhere, a digit press only resets
''' clrcounter, and the next-box and clear keys change nothing.
''' </summary>
Public Class Leg_Curls_Sheet

    ''' <summary>
    ''' Integer copies of the nine boxes: set number, weight and reps for the first set (1, 2, 3),
    ''' the second set (4b, 5, 6) and the third set (7b, 8, 9). Only the keypad, clear and post-save
    ''' handlers assign them, and the save handler reads them rather than the box text. Keys typed
    ''' straight into a box change its text but not these fields. Each starts at 0, so a box never
    ''' filled through the keypad is saved as 0.
    ''' </summary>
    Dim textbox1Value, textbox2Value, textbox3Value, textbox4bValue, textbox5Value, textbox6Value, textbox7bValue, textbox8Value, textbox9Value As Integer
    ''' <summary>
    ''' 1 means the last clear press emptied a single box, so the next clear press empties all nine.
    ''' Every digit press and every box GotFocus sets it back to 0.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' 1 only while the save handler is storing rows. A save click that finds 1 does nothing. The
    ''' handler sets it back to 0 when it finishes or when an insert fails.
    ''' </summary>
    Private savecounter As Integer = 0

    ''' <summary>
    ''' Per-save snapshot written to the table. The user name, the day and the exercise label are
    ''' shared by all three rows; each set has its own set number, weight and reps.
    ''' </summary>
    Private user_name As String
    Private workout_date As Date
    Private thisexercise As String
    ''' <summary>
    ''' The fields numbered 1, 2 and 3 become the first, second and third inserted rows, in that
    ''' order.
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
    ''' Builds the form's controls. The handlers below refer to the text boxes and pictures that
    ''' InitializeComponent creates.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Lets this form act as a program entry point by running the message loop with a new instance
    ''' as the main form.
    ''' </summary>
    Public Shared Sub Main()
        ' The loop returns when this form is closed. Hiding it, as the save prompt can do, does
        ' not close it.
        Application.Run(New Leg_Curls_Sheet)
    End Sub
    ''' <summary>
    ''' Unlike the other menu handlers, this one never reuses a stored wizard form. It closes any
    ''' existing instance and shows a new one, so each click gets a freshly constructed wizard.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' formTracker holds one shared reference per form. A reference of Nothing means no
        ' instance has been made yet.
        If formTracker.frmWorkoutWizard Is Nothing Then
            'No form available so create a new one
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        Else
            'Form already created, so close it and create a new one
            formTracker.frmWorkoutWizard.Close()
            ' A closed form cannot be shown again, so the reference is replaced right after Close
            ' instead of reusing the old instance.
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        End If
        'no need to check if it's open or closed, formTracker tells us
        formTracker.frmWorkoutWizard.Show()
    End Sub
    ''' <summary>
    ''' Shows the shaping form held in formTracker and creates it only when the reference is
    ''' Nothing. While formTracker holds an instance, that same instance is shown again with
    ''' whatever state it had.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Show on an instance that is already visible just brings it forward; no second copy is
        ' created here.
        If formTracker.frmshaping Is Nothing Then
            'No form available so create a new one
            formTracker.frmshaping = New shaping()
        End If
        'no need to check if it's open or closed, formTracker tells us
        formTracker.frmshaping.Show()
    End Sub
    ''' <summary>
    ''' Same create-once-then-reuse pattern, for the anatomy form.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            'No form available so create a new one
            formTracker.frmanatomy = New anatomy()
        End If
        'no need to check if it's open or closed, formTracker tells us
        formTracker.frmanatomy.Show()
    End Sub
    ''' <summary>
    ''' Same create-once-then-reuse pattern, for the wts form.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            'No form available so create a new one
            formTracker.frmwts = New wts()
        End If
        'no need to check if it's open or closed, formTracker tells us
        formTracker.frmwts.Show()
    End Sub
    ''' <summary>
    ''' Same create-once-then-reuse pattern, for the training logs form.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            'No form available so create a new one
            formTracker.frmtraininglogs = New traininglogs()
        End If
        'no need to check if it's open or closed, formTracker tells us
        formTracker.frmtraininglogs.Show()

    End Sub
    ''' <summary>
    ''' Same create-once-then-reuse pattern, for the exDemos form.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            'No form available so create a new one
            formTracker.frmexDemos = New exDemos()
        End If
        'no need to check if it's open or closed, formTracker tells us
        formTracker.frmexDemos.Show()

    End Sub
    ''' <summary>
    ''' Same create-once-then-reuse pattern, for the musclegain form.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            'No form available so create a new one
            formTracker.frmMuscleGain = New musclegain()
        End If
        'no need to check if it's open or closed, formTracker tells us
        formTracker.frmMuscleGain.Show()
    End Sub
    ''' <summary>
    ''' Same create-once-then-reuse pattern, for the getting-started help form.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then
            'No form available so create a new one
            formTracker.frmGetting_Started = New Getting_Started()
        End If
        'no need to check if it's open or closed, formTracker tells us
        formTracker.frmGetting_Started.Show()
    End Sub
    ''' <summary>
    ''' Same create-once-then-reuse pattern, for the FAQ form.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then
            'No form available so create a new one
            formTracker.frmFaqs = New Faqs()
        End If
        'no need to check if it's open or closed, formTracker tells us
        formTracker.frmFaqs.Show()
    End Sub
    ''' <summary>
    ''' Same create-once-then-reuse pattern, for the saving-and-viewing help form.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            'No form available so create a new one
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts()
        End If
        'no need to check if it's open or closed, formTracker tells us
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

    ''' <summary>
    ''' Gives the first box focus at load, so the first keypad press fills the first set's number
    ''' without the user tapping a box first.
    ''' </summary>
    Private Sub Leg_Curls_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Runs at the start of every save. It creates the database file and the Workout_ppc table only
    ''' when the file is missing. When the file already exists it returns at once and does not check
    ''' that the table is there. exercise_id is an identity starting at 0 and stepping by 1, so the
    ''' first stored set gets id 0, the next 1, and so on. The comment column is never written by
    ''' this form, so it stays NULL in rows saved here.
    ''' </summary>
    Private Sub CreateDatabase()
        ' The same file path appears in the connection strings below and in the save handler. All
        ' of them must change together.
        If Not System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then
            ' Create the database
            Dim ce As New SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            ' The engine only creates an empty database file. It is disposed before a separate
            ' connection opens that file to add the table.
            ce.CreateDatabase()
            ce.Dispose()

            ' Verify that the file actually exists
            Dim cn As New SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            ' Finally closes the connection whether or not CREATE TABLE succeeds. An exception
            ' still leaves this method after the close.
            Try
                cn.Open()

                ' A command to execute against the database
                Dim sqlCreate As String = "CREATE TABLE Workout_ppc (" + _
                    "exercise_id int IDENTITY(0,1) Primary Key NOT NULL," + _
                    "user_name nchar(30)," + _
                    "date datetime," + _
                    "exercise nchar(35)," + _
                    "set_number int," + _
                    "weight int," + _
                    "reps int," + _
                    "comment nchar(255))"

                ' nchar columns are fixed length, so the stored user name and exercise label are
                ' padded with spaces to 30 and 35 characters.
                Dim command As SqlCeCommand = New SqlCeCommand(sqlCreate, cn)
                command.CommandType = CommandType.Text
                ' The new table has no rows. Each save adds three.
                command.ExecuteNonQuery()

            Finally
                cn.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 1. For the focused box it appends the digit to the text, starts the entry over at
    ''' the digit if the result is above 10000, then stores the number in that box's integer field.
    ''' Example: text 12 becomes 121, value 121. Text 2000 becomes 20001, which is over 10000, so
    ''' the box shows 1 and holds 1. Handling DoubleClick as well as Click lets a quick second tap
    ''' still enter a digit.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit press cancels a pending clear-all, so the next clear press again empties only
        ' one box.
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 1
            ' Compared as Double rather than Integer so that a long digit string typed into the
            ' box, beyond the Integer range, still gives a comparison instead of an overflow.
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = 1
            End If
            ' After the cap, the digit-only text is at most 10000, so this Integer conversion
            ' stays in range.
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        ' Each box has its own independent If. Only one control can hold focus at a time, so at
        ' most one box changes per press.
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 1
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = 1
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 1
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = 1
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 1
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = 1
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 1
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = 1
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 1
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = 1
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 1
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = 1
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 1
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = 1
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 1
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = 1
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Keypad key 2, with the same steps as key 1. Example: 999 becomes 9992. 5000 would become
    ''' 50002, which is over 10000, so the box starts over at 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 2
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = 2
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 2
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = 2
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 2
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = 2
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 2
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = 2
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 2
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = 2
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 2
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = 2
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 2
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = 2
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 2
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = 2
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 2
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = 2
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 3, with the same steps as key 1. Example: an empty box becomes 3. 1000 becomes
    ''' 10003, which is over the cap, so it starts over at 3.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 3
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = 3
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 3
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = 3
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 3
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = 3
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 3
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = 3
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 3
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = 3
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 3
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = 3
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 3
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = 3
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 3
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = 3
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 3
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = 3
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 4, with the same steps as key 1. Example: 25 becomes 254 and the field holds 254.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 4
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = 4
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 4
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = 4
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 4
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = 4
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 4
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = 4
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 4
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = 4
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 4
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = 4
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 4
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = 4
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 4
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = 4
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 4
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = 4
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 5, with the same steps as key 1. Example: 100 becomes 1005. 1005 becomes 10055,
    ''' which is over 10000, so the box shows 5.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 5
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = 5
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 5
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = 5
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 5
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = 5
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 5
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = 5
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 5
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = 5
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 5
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = 5
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 5
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = 5
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 5
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = 5
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 5
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = 5
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 6, with the same steps as key 1. Example: 0 becomes 06 and the field holds 6,
    ''' while the box still shows the leading zero.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 6
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = 6
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 6
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = 6
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 6
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = 6
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 6
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = 6
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 6
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = 6
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 6
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = 6
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 6
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = 6
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 6
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = 6
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 6
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = 6
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 7, with the same steps as key 1. Example: 7 becomes 77, then 777, then 7777. A
    ''' fifth 7 gives 77777, so the box starts over at 7.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 7
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = 7
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 7
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = 7
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 7
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = 7
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 7
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = 7
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 7
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = 7
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 7
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = 7
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 7
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = 7
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 7
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = 7
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 7
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = 7
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 8, with the same steps as key 1. Example: 1 becomes 18, a typical rep count.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 8
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = 8
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 8
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = 8
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 8
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = 8
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 8
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = 8
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 8
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = 8
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 8
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = 8
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 8
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = 8
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 8
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = 8
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 8
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = 8
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 9, with the same steps as key 1. Example: 999 becomes 9999, still under the cap.
    ''' Another 9 gives 99999, so the box shows 9.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 9
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = 9
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 9
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = 9
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 9
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = 9
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 9
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = 9
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 9
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = 9
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 9
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = 9
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 9
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = 9
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 9
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = 9
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 9
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = 9
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 0. Appending 0 can reach exactly 10000, which is kept because the test is
    ''' strictly greater than 10000: 1000 becomes 10000. From 10000, another 0 gives 100000, so the
    ''' box starts over at 0 and its value becomes 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 0
            ' On an empty box the text becomes 0, then 00, 000 and so on, all with value 0, until
            ' a non-zero digit follows.
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = 0
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 0
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = 0
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 0
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = 0
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 0
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = 0
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 0
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = 0
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 0
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = 0
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 0
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = 0
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 0
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = 0
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 0
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = 0
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Clear key. The first press empties only the focused box and sets clrcounter to 1. A second
    ''' press, with no digit press or focus change in between, finds 1 and empties all nine boxes
    ''' and values. Example: with focus in TextBox5 holding 80, the first press clears TextBox5, and
    ''' the second clears everything and moves focus to TextBox1.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' Unlike the digit keys, this handler does not reset clrcounter at its start. The value
        ' left by the previous press therefore decides between a single clear and a full clear.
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

            ' Text and integer field are cleared together for every box, so a later save cannot
            ' pick up an old number behind an empty box.
            clrcounter = 0
            ' The per-box checks below still run after this block. If TextBox1 now reports focus,
            ' it is cleared again while already empty, and clrcounter is set back to 1.
            TextBox1.Focus()
        End If
        ' Each branch arms clrcounter, so the full clear happens only on a press that follows a
        ' single-box clear.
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
    ''' Moving to another box, by tapping it or with the next-box key, cancels a pending clear-all.
    ''' The first clear in the new box then empties only that box. The eight handlers below do the
    ''' same for their boxes.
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
        ' Setting Handled drops the keystroke before it reaches the box. Digits and control
        ' characters fall through and are inserted as usual.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Next-box key. It moves focus one step along TextBox1, 2, 3, 4b, 5, 6, 7b, 8, 9 and back to
    ''' TextBox1. Example: from TextBox6, focus goes to TextBox7b, the third set's number.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' c is set after the first move so that every later check fails. Without it, the box that
        ' just received focus could match its own check and pass focus on again within the same
        ' press.
        Dim c As Integer = 0
        If TextBox1.Focused = True And c = 0 Then
            TextBox2.Focus()
            c = 1
        End If
        If TextBox2.Focused = True And c = 0 Then
            TextBox3.Focus()
            c = 1
        End If
        If TextBox3.Focused = True And c = 0 Then
            TextBox4b.Focus()
            c = 1
        End If
        If TextBox4b.Focused = True And c = 0 Then
            TextBox5.Focus()
            c = 1
        End If
        If TextBox5.Focused = True And c = 0 Then
            TextBox6.Focus()
            c = 1
        End If
        If TextBox6.Focused = True And c = 0 Then
            TextBox7b.Focus()
            c = 1
        End If
        If TextBox7b.Focused = True And c = 0 Then
            TextBox8.Focus()
            c = 1
        End If
        If TextBox8.Focused = True And c = 0 Then
            TextBox9.Focus()
            c = 1
        End If
        ' The last box wraps to the first. If no box is focused, no check matches and focus stays
        ' where it is.
        If TextBox9.Focused = True And c = 0 Then
            TextBox1.Focus()
            c = 1
        End If
    End Sub
    ''' <summary>
    ''' Save key. It handles Click only, so a double tap saves once. Example: boxes 1, 40, 12 / 2,
    ''' 45, 10 / 3, 50, 8 give rows (set 1, weight 40, reps 12), (2, 45, 10) and (3, 50, 8), all
    ''' with today's date and the exercise Leg Curls.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        ' Called outside the Try below, so an error while creating the file or table is not
        ' handled by this method's SqlCeException handler.
        CreateDatabase()

        'get general setup data
        '1. workout date
        If savecounter = 0 Then
            ' Set before any database work, so a save click that arrives before this handler
            ' finishes finds 1 and is ignored.
            savecounter = 1
            ' The snapshot is taken from the integer fields, not the box text. Example: a box
            ' showing 06 is stored as 6.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today carries no time of day, so every row saved on one day gets the same date
            ' value at midnight.
            workout_date = Date.Today
            ' Every row saved by this form gets this same fixed user name.
            user_name = "xxx"
            ' This label is the value of the exercise column and also appears in both message
            ' boxes below.
            thisexercise = "Leg Curls"

            ' Declared outside the Try so that the Finally block can reach it.
            Dim conn As SqlCeConnection = Nothing
            Try
                ' Get the connection to the database
                conn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' Create a command
                Dim cmd As SqlCeCommand = conn.CreateCommand()
                ' Three commands on one connection, one per set. Each command gets its own
                ' parameter collection, so the parameter names can repeat across commands.
                Dim cmd2 As SqlCeCommand = conn.CreateCommand()
                Dim cmd3 As SqlCeCommand = conn.CreateCommand()
                ' Set the command SQL
                cmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The ? markers are positional, so the parameters must be added in the same order
                ' as the column list. The names are only used to set values below. The NChar
                ' lengths 30 and 35 match the table's nchar columns.
                cmd.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                cmd.Parameters("user_name").Value = user_name
                cmd.Parameters("date").Value = workout_date
                cmd.Parameters("exercise").Value = thisexercise
                ' The set number is whatever was entered in the row's first box, not the row's
                ' position. A set entered as 5 in the first row is stored as set 5.
                cmd.Parameters("set_number").Value = exSet1
                cmd.Parameters("weight").Value = exWeight1
                cmd.Parameters("reps").Value = exReps1

                ' Opening connection
                conn.Open()

                ' Executing the command
                cmd.ExecuteNonQuery()

                ' Runs on the connection the first insert opened. It shares that row's user, date
                ' and exercise, and only the set fields differ.
                cmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                ' The values are bound after the parameters are added. Reordering the Add calls
                ' would send them to the wrong columns even though the names still match.
                cmd2.Parameters("user_name").Value = user_name
                cmd2.Parameters("date").Value = workout_date
                cmd2.Parameters("exercise").Value = thisexercise
                cmd2.Parameters("set_number").Value = exSet2
                cmd2.Parameters("weight").Value = exWeight2
                cmd2.Parameters("reps").Value = exReps2

                ' Executing the command
                cmd2.ExecuteNonQuery()

                ' The third row follows the same pattern and takes its values from the third set's
                ' fields.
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
                ' Example: boxes 7b, 8 and 9 holding 3, 50 and 8 give set 3, weight 50, reps 8 in
                ' this row.
                cmd3.Parameters("set_number").Value = exSet3
                cmd3.Parameters("weight").Value = exWeight3
                cmd3.Parameters("reps").Value = exReps3

                ' Executing the command
                cmd3.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' No transaction wraps the three inserts, so any rows inserted before the failing
                ' command stay in the table. The message therefore says not all sets were saved.
                MsgBox("Your " & thisexercise & " sets could not all be saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                ' Reset so that save can be pressed again after the error. A retry inserts all
                ' three rows again, including any that had already gone in.
                savecounter = 0
                ' Exit Sub still runs Finally, which closes the connection, and it skips the
                ' follow-up prompt and the clearing of the boxes.
                Exit Sub
            Finally
                ' Closes only when Open succeeded. A failure before or during Open leaves the
                ' connection closed.
                If conn.State = ConnectionState.Open Then
                    ' Close the connection
                    conn.Close()
                End If
            End Try
            ' Yes clears the boxes for another three sets, No hides the form, and Cancel leaves
            ' the form and its values as they are.
            Dim retMessage As MsgBoxResult
            retMessage = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            ' Both the text and the integer field of each box are cleared. Clearing only the text
            ' would let the next save store the old numbers again.
            If retMessage = vbYes Then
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
                ' Focus returns to the first box so keypad entry starts again at the first set's
                ' number.
                TextBox1.Focus()
            End If
            ' Any other answer than Yes or No, that is Cancel, reaches neither branch.
            If retMessage = vbNo Then
                ' Hide keeps the instance and its field values. The boxes keep the numbers just
                ' saved, and a later save stores them again unless they are changed.
                Me.Hide()
            End If

            ' Reached after every successful save, whatever the answer, so the next save click
            ' stores rows again.
            savecounter = 0
        End If
    End Sub
End Class
