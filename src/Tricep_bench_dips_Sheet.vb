' Records three sets of one exercise on a form with nine number boxes, filled through an on-screen
' keypad of picture boxes, and writes the sets as three rows to a local SQL Server Compact
' database file. Each digit image appends its digit to whichever box has focus and copies the
' parsed value into a matching integer field. A next image moves focus through the boxes in a
' fixed order, and a clear image blanks one box or, when pressed twice in a row, all nine. The
' save image first makes sure the database file and table exist, then inserts one row per set from
' the integer fields rather than the box text, and asks whether more sets follow. A shared
' formTracker object holds the other forms that the menu handlers open.
Option Strict Off
Option Explicit On
Public Class Tricep_bench_dips_Sheet
    ''' <summary>
    ''' Integer copies of the nine boxes, in the order set, weight, reps for each of three sets. The
    ''' keypad and clear handlers keep them in step with the box text, and the save handler reads
    ''' these fields rather than the text.
    ''' </summary>
    Private textbox1Value, textbox2Value, textbox3Value, textbox4bValue, textbox5Value, textbox6Value, textbox7bValue, textbox8Value, textbox9Value As Integer
    ''' <summary>
    ''' Two-step flag for the clear image. 1 means the last action cleared a single box, so the next
    ''' clear press empties all nine. A digit press, or any box gaining focus, sets it back to 0.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while a save is under way. It goes back to 0 after a database error and at the end
    ''' of a completed save.
    ''' </summary>
    Private savecounter As Integer = 0
    ''' <summary>
    ''' Filled just before saving and written into every inserted row. user_name and thisexercise
    ''' get fixed strings and workout_date gets today's date.
    ''' </summary>
    Private user_name As String
    Private workout_date As Date
    Private thisexercise As String

    ''' <summary>
    ''' Per-set copies of the box values, taken at save time: set number, weight and reps for each
    ''' of the three rows.
    ''' </summary>
    Private exSet1, exWeight1, exReps1 As Integer
    Private exset2, exweight2, exreps2 As Integer
    Private exSet3, exWeight3, exReps3 As Integer

    ''' <summary>
    ''' Builds the designer controls. InitializeComponent must run before any handler touches
    ''' TextBox1 to TextBox9 or the picture boxes.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Entry point that runs this sheet as the application's main form. Closing it ends the message
    ''' loop started by Application.Run, but hiding it does not.
    ''' </summary>
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Tricep_bench_dips_Sheet())
    End Sub

    ''' <summary>
    ''' Opens a fresh workout wizard each time. An existing instance held in formTracker is closed
    ''' and replaced, so the wizard does not keep its state between openings from this menu.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' Closing the old wizard first keeps this menu from stacking several wizard instances
            ' on screen.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If

        formTracker.frmWorkoutWizard.Show()

    End Sub

    ''' <summary>
    ''' Shows the shared shaping form and creates it only on first use, so later calls bring back
    ''' the same instance with its state. The handlers that follow repeat this create-once-then-show
    ''' step, each for its own formTracker slot.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If

        formTracker.frmshaping.Show()

    End Sub

    ''' <summary>
    ''' Create-once-then-show for the anatomy form held in formTracker.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If

        formTracker.frmanatomy.Show()
    End Sub

    ''' <summary>
    ''' Create-once-then-show for the wts form held in formTracker.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If

        formTracker.frmwts.Show()

    End Sub

    ''' <summary>
    ''' Create-once-then-show for the training log form held in formTracker.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If

        formTracker.frmtraininglogs.Show()

    End Sub

    ''' <summary>
    ''' Create-once-then-show for the exDemos form held in formTracker.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If

        formTracker.frmexDemos.Show()

    End Sub

    ''' <summary>
    ''' Create-once-then-show for the muscle gain form. Its slot is frmMuscleGain, and the class it
    ''' creates is musclegain.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        End If

        formTracker.frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' Create-once-then-show for the getting started form held in formTracker.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started
        End If

        formTracker.frmGetting_Started.Show()

    End Sub

    ''' <summary>
    ''' Create-once-then-show for the Faqs form held in formTracker.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs
        End If

        formTracker.frmFaqs.Show()

    End Sub

    ''' <summary>
    ''' Create-once-then-show for the saving and viewing workouts form held in formTracker.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If

        formTracker.frmSaving_and_Viewing_Workouts.Show()

    End Sub

    ''' <summary>
    ''' Puts focus in the first box on load. Every keypad handler writes only to a box that has
    ''' focus, so with no box focused a digit press changes nothing.
    ''' </summary>
    Private Sub Tricep_bench_dips_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Creates the database file and its one table before a save. The test looks at the file alone:
    ''' once the file exists the method returns at once without checking for the table, so the table
    ''' is created only in the same call that creates the file.
    ''' </summary>
    Private Sub CreateDatabase()

        If System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then Exit Sub

        ' SqlCeEngine creates the empty database file at the path in its connection string. It is
        ' disposed before a separate connection is opened to add the table.
        Dim DbEngine As New System.Data.SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
        DbEngine.CreateDatabase()
        DbEngine.Dispose()
        Dim cn As New System.Data.SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
        ' The Finally closes the connection even when CREATE TABLE fails. The exception itself is
        ' not caught here and goes back to the caller, which calls this method before its own Try.
        Try
            cn.Open()

            ' exercise_id counts up from 0 in steps of 1, so the first row ever saved gets id 0
            ' and the next gets id 1. The nchar columns are fixed width: user_name holds 30
            ' characters and exercise 35, which match the parameter sizes the inserts use.
            Dim comm As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
                    "user_name nchar(30)," & _
                    "date datetime," & _
                    "exercise nchar(35)," & _
                    "set_number int," & _
                    "weight int," & _
                    "reps int," & _
                    "comment nchar(255))"

            Dim cmd As New System.Data.SqlServerCe.SqlCeCommand(comm, cn)
            cmd.CommandType = CommandType.Text
            ' The table definition runs as plain text on the open connection and returns no rows.
            cmd.ExecuteNonQuery()

        Finally
            cn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Keypad digit 1. Like every digit image, it appends its digit to the focused box and then
    ''' checks the total. Above 10000 the box restarts with just that digit, so the largest value
    ''' kept is 10000. Example: "1000" becomes "10001", which is over the limit, so the box resets
    ''' to "1".
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit press cancels any pending clear-all, so the next clear press empties only one
        ' box.
        clrcounter = 0
        ' A digit press does not move focus, and only one box can hold it, so at most one of the
        ' nine blocks below runs.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The appended text is parsed before the limit test. An empty box plus "1" parses to
            ' 1, and "999" plus "1" gives 9991, so both are kept.
            If CDbl(TextBox1.Text) > 10000.0 Then
                TextBox1.Text = "1"
            End If
            ' The parsed value is stored in the field, and the save handler reads this field
            ' rather than TextBox1.Text.
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "1"
            If CDbl(TextBox2.Text) > 10000.0 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "1"
            If CDbl(TextBox3.Text) > 10000.0 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        ' TextBox4b holds the second set's set number, which is the set_number of the second
        ' inserted row.
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If CDbl(TextBox4b.Text) > 10000.0 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        ' TextBox5 holds the second set's weight.
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "1"
            If CDbl(TextBox5.Text) > 10000.0 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "1"
            If CDbl(TextBox6.Text) > 10000.0 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        ' TextBox7b holds the third set's set number, which is the set_number of the third
        ' inserted row.
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If CDbl(TextBox7b.Text) > 10000.0 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        ' TextBox8 holds the third set's weight.
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "1"
            If CDbl(TextBox8.Text) > 10000.0 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "1"
            If CDbl(TextBox9.Text) > 10000.0 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 2, with the same append-and-limit rule as digit 1. Example: "5000" plus "2" is
    ''' 50002, which is over 10000, so the box shows just "2" and its field becomes 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
            If CDbl(TextBox1.Text) > 10000.0 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "2"
            If CDbl(TextBox2.Text) > 10000.0 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "2"
            If CDbl(TextBox3.Text) > 10000.0 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If CDbl(TextBox4b.Text) > 10000.0 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "2"
            If CDbl(TextBox5.Text) > 10000.0 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "2"
            If CDbl(TextBox6.Text) > 10000.0 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If CDbl(TextBox7b.Text) > 10000.0 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "2"
            If CDbl(TextBox8.Text) > 10000.0 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "2"
            If CDbl(TextBox9.Text) > 10000.0 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 3. Example: "333" plus "3" gives 3333, which is under the limit, so it is kept
    ''' and the field becomes 3333.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
            If CDbl(TextBox1.Text) > 10000.0 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "3"
            If CDbl(TextBox2.Text) > 10000.0 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "3"
            If CDbl(TextBox3.Text) > 10000.0 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If CDbl(TextBox4b.Text) > 10000.0 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "3"
            If CDbl(TextBox5.Text) > 10000.0 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "3"
            If CDbl(TextBox6.Text) > 10000.0 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If CDbl(TextBox7b.Text) > 10000.0 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "3"
            If CDbl(TextBox8.Text) > 10000.0 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "3"
            If CDbl(TextBox9.Text) > 10000.0 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 4. The handler covers double clicks as well as single clicks, so the second tap
    ''' of a fast double tap also adds a digit.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "4"
            If CDbl(TextBox1.Text) > 10000.0 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "4"
            If CDbl(TextBox2.Text) > 10000.0 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "4"
            If CDbl(TextBox3.Text) > 10000.0 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If CDbl(TextBox4b.Text) > 10000.0 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "4"
            If CDbl(TextBox5.Text) > 10000.0 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "4"
            If CDbl(TextBox6.Text) > 10000.0 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If CDbl(TextBox7b.Text) > 10000.0 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "4"
            If CDbl(TextBox8.Text) > 10000.0 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "4"
            If CDbl(TextBox9.Text) > 10000.0 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 5. Example: "2000" plus "5" gives 20005, which is over 10000, so the box resets
    ''' to "5".
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "5"
            If CDbl(TextBox1.Text) > 10000.0 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "5"
            If CDbl(TextBox2.Text) > 10000.0 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "5"
            If CDbl(TextBox3.Text) > 10000.0 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If CDbl(TextBox4b.Text) > 10000.0 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "5"
            If CDbl(TextBox5.Text) > 10000.0 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "5"
            If CDbl(TextBox6.Text) > 10000.0 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If CDbl(TextBox7b.Text) > 10000.0 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "5"
            If CDbl(TextBox8.Text) > 10000.0 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "5"
            If CDbl(TextBox9.Text) > 10000.0 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 6. Example: "1000" plus "6" gives 10006, which resets to "6", while "100" plus
    ''' "6" gives 1006, which is kept.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "6"
            If CDbl(TextBox1.Text) > 10000.0 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "6"
            If CDbl(TextBox2.Text) > 10000.0 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "6"
            If CDbl(TextBox3.Text) > 10000.0 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If CDbl(TextBox4b.Text) > 10000.0 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "6"
            If CDbl(TextBox5.Text) > 10000.0 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "6"
            If CDbl(TextBox6.Text) > 10000.0 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If CDbl(TextBox7b.Text) > 10000.0 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "6"
            If CDbl(TextBox8.Text) > 10000.0 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "6"
            If CDbl(TextBox9.Text) > 10000.0 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 7, with the same append-and-limit rule. Example: "7000" plus "7" gives 70007,
    ''' which resets to "7".
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "7"
            If CDbl(TextBox1.Text) > 10000.0 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "7"
            If CDbl(TextBox2.Text) > 10000.0 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "7"
            If CDbl(TextBox3.Text) > 10000.0 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If CDbl(TextBox4b.Text) > 10000.0 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "7"
            If CDbl(TextBox5.Text) > 10000.0 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "7"
            If CDbl(TextBox6.Text) > 10000.0 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If CDbl(TextBox7b.Text) > 10000.0 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "7"
            If CDbl(TextBox8.Text) > 10000.0 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "7"
            If CDbl(TextBox9.Text) > 10000.0 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 8, with the same rule. Example: "800" plus "8" gives 8008, which is kept as
    ''' entered.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "8"
            If CDbl(TextBox1.Text) > 10000.0 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "8"
            If CDbl(TextBox2.Text) > 10000.0 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "8"
            If CDbl(TextBox3.Text) > 10000.0 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If CDbl(TextBox4b.Text) > 10000.0 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "8"
            If CDbl(TextBox5.Text) > 10000.0 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "8"
            If CDbl(TextBox6.Text) > 10000.0 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If CDbl(TextBox7b.Text) > 10000.0 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "8"
            If CDbl(TextBox8.Text) > 10000.0 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "8"
            If CDbl(TextBox9.Text) > 10000.0 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 9. Example: "999" plus "9" gives 9999, which is kept, and pressing 9 again
    ''' gives 99999, which resets to "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "9"
            If CDbl(TextBox1.Text) > 10000.0 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "9"
            If CDbl(TextBox2.Text) > 10000.0 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "9"
            If CDbl(TextBox3.Text) > 10000.0 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If CDbl(TextBox4b.Text) > 10000.0 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "9"
            If CDbl(TextBox5.Text) > 10000.0 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "9"
            If CDbl(TextBox6.Text) > 10000.0 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If CDbl(TextBox7b.Text) > 10000.0 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "9"
            If CDbl(TextBox8.Text) > 10000.0 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "9"
            If CDbl(TextBox9.Text) > 10000.0 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 0. When the limit is exceeded, the box resets to "0". "1000" plus "0" is
    ''' exactly 10000 and is kept, because only values above 10000 reset. "10000" plus "0" is 100000
    ''' and becomes "0", with its field set to 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "0"
            If CDbl(TextBox1.Text) > 10000.0 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "0"
            If CDbl(TextBox2.Text) > 10000.0 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "0"
            If CDbl(TextBox3.Text) > 10000.0 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If CDbl(TextBox4b.Text) > 10000.0 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "0"
            If CDbl(TextBox5.Text) > 10000.0 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "0"
            If CDbl(TextBox6.Text) > 10000.0 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If CDbl(TextBox7b.Text) > 10000.0 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "0"
            If CDbl(TextBox8.Text) > 10000.0 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "0"
            If CDbl(TextBox9.Text) > 10000.0 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Clear key with two steps. The first press empties only the focused box, zeroes its field and
    ''' sets clrcounter to 1. If the next action is another clear press, the all-clear block empties
    ''' all nine boxes and moves focus back to TextBox1. A digit press or a focus change in between
    ''' resets clrcounter, so the next clear press again clears a single box.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' The all-clear block runs before the per-box checks below. If TextBox1 reports focus
        ' after the Focus call, the TextBox1 check also runs, blanks that box again and sets
        ' clrcounter back to 1.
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
        ' Single-box clear: the focused box is blanked and its field zeroed, and the flag arms the
        ' all-clear for the next press.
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
    ''' Moving focus to any box cancels a pending all-clear, so clearing one box and then another
    ''' does not empty the whole grid. Each of the nine GotFocus handlers does the same.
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
        ' KeyChar is compared by character code, so only ASCII 0 to 9 pass, along with control
        ' keys. Other characters, such as a minus sign or a decimal point, are dropped.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            ' Marking the event handled stops the character from reaching the box.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next key: moves focus one box forward in the order TextBox1, 2, 3, 4b, 5, 6, 7b, 8, 9 and
    ''' wraps from TextBox9 back to TextBox1. If no box has focus, nothing happens.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' ctrlcount stops the checks from chaining. Each Focus call changes which box reports
        ' focus, so without the guard the following check would fire too. Example: from TextBox1,
        ' focus moves to TextBox2, and the TextBox2 check would then move it on to TextBox3, and
        ' so on around the grid.
        Dim ctrlcount As Integer = 0
        If TextBox1.Focused = True And ctrlcount = 0 Then
            TextBox2.Focus()
            ctrlcount = 1
        End If
        If TextBox2.Focused = True And ctrlcount = 0 Then
            TextBox3.Focus()
            ctrlcount = 1
        End If
        If TextBox3.Focused = True And ctrlcount = 0 Then
            TextBox4b.Focus()
            ctrlcount = 1
        End If
        If TextBox4b.Focused = True And ctrlcount = 0 Then
            TextBox5.Focus()
            ctrlcount = 1
        End If
        If TextBox5.Focused = True And ctrlcount = 0 Then
            TextBox6.Focus()
            ctrlcount = 1
        End If
        If TextBox6.Focused = True And ctrlcount = 0 Then
            TextBox7b.Focus()
            ctrlcount = 1
        End If
        If TextBox7b.Focused = True And ctrlcount = 0 Then
            TextBox8.Focus()
            ctrlcount = 1
        End If
        If TextBox8.Focused = True And ctrlcount = 0 Then
            TextBox9.Focus()
            ctrlcount = 1
        End If
        ' The last box wraps to the first. Any earlier move has already set ctrlcount to 1, so
        ' this runs only when TextBox9 had focus at the start.
        If TextBox9.Focused = True And ctrlcount = 0 Then
            TextBox1.Focus()
            ctrlcount = 1
        End If
    End Sub

    ''' <summary>
    ''' Save key. It makes sure the database exists, copies the nine integer fields into per-set
    ''' fields and inserts three rows on one connection, one per set. It then asks whether more sets
    ''' follow: Yes clears the grid, No hides the form and Cancel leaves the entries shown. A
    ''' database error shows a message and returns with the entries untouched.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        ' Define the exercise table in the database if it does not already exist for the given machine
        CreateDatabase()
        ' Check to see if this table is already saved 
        If savecounter Then Exit Sub  ' this exercise has already been saved don't save it again

        ' The guard above tests the Integer as a Boolean, which Option Strict Off allows, and any
        ' non-zero value exits. The flag is raised here, before any database work.
        savecounter = 1

        ' Assign data entered by the user to the appropriate variables

        exSet1 = textbox1Value
        ' Box order maps onto sets: TextBox1 to 3 give set, weight and reps for the first row, 4b
        ' to 6 for the second and 7b to 9 for the third. A box that was never filled gives 0.
        exWeight1 = textbox2Value
        exReps1 = textbox3Value
        exSet2 = textbox4bValue
        exWeight2 = textbox5Value
        exReps2 = textbox6Value
        exSet3 = textbox7bValue
        exWeight3 = textbox8Value
        exReps3 = textbox9Value
        ' Date.Today carries midnight as its time, so the three rows, and every save made on the
        ' same day, share one date value.
        workout_date = Date.Today

        ' Every row gets this fixed user name and exercise title, and the title also appears in
        ' the result messages.
        user_name = "xxx"
        thisexercise = "Tricep Bench Dips"

        ' Declared outside the Try so the Finally block can reach it.
        Dim con As System.Data.SqlServerCe.SqlCeConnection = Nothing

        Try

            con = New System.Data.SqlServerCe.SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

            ' Three commands share the one connection, but each has its own parameter collection,
            ' so the inserts do not share parameter objects.
            Dim cmd1 As System.Data.SqlServerCe.SqlCeCommand = con.CreateCommand
            Dim cmd2 As System.Data.SqlServerCe.SqlCeCommand = con.CreateCommand
            Dim cmd3 As System.Data.SqlServerCe.SqlCeCommand = con.CreateCommand

            ' Insert the first set
            cmd1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
            ' The ? markers are bound by position, so the parameters must be added in the same
            ' order as the column list. The names serve only the Item lookups below. Sizes 30 and
            ' 35 match the nchar widths in the table definition.
            cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("user_name", System.Data.SqlDbType.NVarChar, 30))
            cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("date", System.Data.SqlDbType.DateTime))
            cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("exercise", System.Data.SqlDbType.NVarChar, 35))
            cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("set_number", System.Data.SqlDbType.Int))
            cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("weight", System.Data.SqlDbType.Int))
            cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("reps", System.Data.SqlDbType.Int))

            ' Values are assigned once the parameters exist, and Item finds each one by the name
            ' it was given above.
            cmd1.Parameters.Item("user_name").Value = user_name
            cmd1.Parameters.Item("date").Value = workout_date
            cmd1.Parameters.Item("exercise").Value = thisexercise
            cmd1.Parameters.Item("set_number").Value = exSet1
            cmd1.Parameters.Item("weight").Value = exWeight1
            cmd1.Parameters.Item("reps").Value = exReps1

            ' The connection opens only after cmd1 is fully built, so a SqlCeException raised
            ' while opening lands in the Catch below.
            con.Open()

            ' Rows go in in set order, so the exercise_id values from one save rise from set 1 to
            ' set 3.
            cmd1.ExecuteNonQuery()

            ' Insert the record
            cmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
            ' Same parameter list as cmd1, in the same order, filled with the second set's values.
            cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("user_name", System.Data.SqlDbType.NVarChar, 30))
            cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("date", System.Data.SqlDbType.DateTime))
            cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("exercise", System.Data.SqlDbType.NVarChar, 35))
            cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("set_number", System.Data.SqlDbType.Int))
            cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("weight", System.Data.SqlDbType.Int))
            cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("reps", System.Data.SqlDbType.Int))

            cmd2.Parameters.Item("user_name").Value = user_name
            cmd2.Parameters.Item("date").Value = workout_date
            cmd2.Parameters.Item("exercise").Value = thisexercise
            cmd2.Parameters.Item("set_number").Value = exSet2
            cmd2.Parameters.Item("weight").Value = exWeight2
            cmd2.Parameters.Item("reps").Value = exReps2

            cmd2.ExecuteNonQuery()

            ' Third row, built the same way from the third set's fields.
            cmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
            cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("user_name", System.Data.SqlDbType.NVarChar, 30))
            cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("date", System.Data.SqlDbType.DateTime))
            cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("exercise", System.Data.SqlDbType.NVarChar, 35))
            cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("set_number", System.Data.SqlDbType.Int))
            cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("weight", System.Data.SqlDbType.Int))
            cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("reps", System.Data.SqlDbType.Int))

            cmd3.Parameters.Item("user_name").Value = user_name
            cmd3.Parameters.Item("date").Value = workout_date
            cmd3.Parameters.Item("exercise").Value = thisexercise
            cmd3.Parameters.Item("set_number").Value = exSet3
            cmd3.Parameters.Item("weight").Value = exWeight3
            cmd3.Parameters.Item("reps").Value = exReps3

            cmd3.ExecuteNonQuery()

        Catch ex As System.Data.SqlServerCe.SqlCeException
            ' Only SqlCeException is caught here. The flag is lowered so the user can press Save
            ' again, and the entries stay in the boxes. Exit Sub still runs the Finally before
            ' leaving.
            MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, _
                MsgBoxStyle.OkOnly, "Workout Wizard")
            savecounter = 0
            Exit Sub

        Finally
            ' The state check avoids closing a connection that never opened, such as when Open
            ' itself failed.
            If con.State = ConnectionState.Open Then
                con.Close()
            End If

        End Try

        'Get the next exercise
        Dim Res As MsgBoxResult = MsgBox("Your " & thisexercise & " sets have been saved. " _
            & "Will you be adding more sets for this exercise?", _
            MsgBoxStyle.YesNoCancel, "Workout Wizard") ' Display.

        ' Each field is zeroed along with its box, because saving reads the fields. Clearing only
        ' the text would leave the old numbers to be inserted on the next save.
        If Res = MsgBoxResult.Yes Then
            ' Clear the textboxes and set the focus to the first textbox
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
        ' No hides the form rather than closing it, so the instance and its fields live on. Cancel
        ' matches neither branch and leaves the saved entries on screen.
        If Res = MsgBoxResult.No Then
            Me.Hide()
        End If
        ' The flag is lowered for every answer so Save works again. After Cancel, a further press
        ' inserts the same values as new rows.
        savecounter = 0
        Exit Sub

    End Sub
End Class
