' Records three sets of one exercise, each as a set number, weight and rep count, and saves them
' as rows of a SQL Server Compact database on the device. Ten picture-box keypad keys append
' digits to whichever of nine text boxes has focus, and each box has a matching integer field kept
' in step with its text. Other picture boxes clear boxes in two stages, move focus to the next
' box, or save. The save handler first creates the database file and table if the file is absent,
' then inserts one row per set from the integer fields, and a prompt decides whether the boxes are
' emptied for more sets or the form is hidden. Menu handlers open other forms of the program; all
' but the home handler reuse a single instance.
Imports System.Data.SqlServerCe

Partial Public Class Seated_Cable_Rows_Sheet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Entry point when this form is the startup object: Application.Run shows the form and runs
    ''' the message loop until this form is closed.
    ''' </summary>
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Seated_Cable_Rows_Sheet)
    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, an existing wizard form is closed and replaced by a new
    ''' instance, so the wizard is always shown as freshly constructed; this sheet is neither closed
    ''' nor hidden here.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click 'home

        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard()
        Else
            ' Close runs before the reassignment, because once the new instance is assigned the
            ' variable no longer refers to the old form.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard()
        End If
        frmWorkoutWizard.Show()

    End Sub

    ''' <summary>
    ''' Creates the target form on the first call and reuses the same instance on later calls, so
    ''' whatever state that form holds carries over between visits; the handlers below follow the
    ''' same create-once-then-show pattern.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmshaping Is Nothing Then
            frmshaping = New shaping()
        End If
        frmshaping.Show()

    End Sub
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy()
        End If
        frmanatomy.Show()

    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmwts Is Nothing Then
            frmwts = New wts()
        End If
        frmwts.Show()

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs()
        End If
        frmtraininglogs.Show()

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos()
        End If
        frmexDemos.Show()

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain()
        End If
        frmMuscleGain.Show()

    End Sub


    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmGetting_Started Is Nothing Then
            frmGetting_Started = New Getting_Started()
        End If
        frmGetting_Started.Show()

    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmFaqs Is Nothing Then
            frmFaqs = New Faqs()
        End If
        frmFaqs.Show()

    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmSaving_and_Viewing_Workouts Is Nothing Then
            frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts()
        End If
        frmSaving_and_Viewing_Workouts.Show()

    End Sub

    ''' <summary>
    ''' Integer copies of the nine boxes, in rows of three as the save handler maps them: boxes 1, 2
    ''' and 3 hold the first set's number, weight and reps, 4b, 5 and 6 the second set's, and 7b, 8
    ''' and 9 the third set's. The keypad, clear and post-save code update these together with the
    ''' text, and the save reads these fields rather than the boxes' Text.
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
    ''' Clear-key state: 1 means the last clear press emptied a single box, so the next clear press
    ''' empties all nine. Any digit press or any box gaining focus sets it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Re-entry flag for the save handler: 1 from the start of a save until the handler finishes, 0
    ''' otherwise.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' Written to the user_name, date and exercise columns of each row; the save handler assigns
    ''' all three again on every save.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As System.DateTime
    Dim thisexercise As String
    ''' <summary>
    ''' Snapshot of the nine integer fields taken at the start of a save, one group of set number,
    ''' weight and reps per inserted row.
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
    ''' Putting focus in box 1 on load lets keypad presses start filling the first set's number
    ''' without tapping a box first.
    ''' </summary>
    Private Sub Seated_Cable_Rows_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TextBox1.Focus()

    End Sub
    ''' <summary>
    ''' Called at the start of every save. Only when the database file is absent does it create the
    ''' file and then the Workout_ppc table; a file that already exists is left untouched whether or
    ''' not it holds the table. The engine is disposed before a connection is opened on the new
    ''' file.
    ''' </summary>
    Private Sub CreateDatabase()

        If (System.IO.File.Exists("\My Documents\pww_dbase.sdf") = False) Then
            Dim engine As SqlCeEngine = New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            engine.Dispose()
            Dim con As SqlCeConnection = New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                con.Open()
                ' exercise_id starts at 0 and rises by 1 per row. The nchar columns are fixed
                ' width, so stored names are padded with spaces to 30 and 35 characters; the save
                ' handler never writes comment, so it stays NULL.
                Dim createDatabase As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim cmd As SqlCeCommand = New SqlCeCommand(createDatabase, con)
                cmd.CommandType = System.Data.CommandType.Text
                cmd.ExecuteNonQuery()
            Finally
                ' Closing in Finally releases the file even when CREATE TABLE throws; the
                ' exception then leaves CreateDatabase and the save handler, since the call sits
                ' outside the save's Try.
                con.Close()
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Keypad key 1: appends its digit to whichever box has focus and refreshes that box's integer
    ''' copy; with no box focused nothing changes. Every box is tested, but only the focused one
    ''' matches. Handling DoubleClick as well lets a quick second tap, raised as DoubleClick, enter
    ''' the digit again.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick

        ' A digit press ends any clear sequence, so the next clear press empties only the focused
        ' box.
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The text is converted to a number for this comparison. With "1000" in the box the
            ' append gives "10001", which is over 10000, so the box restarts at "1"; keypad entry
            ' therefore never leaves a box above 10000.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The conversion succeeds because the key filter and the cap leave only digits worth
            ' at most 10000; leading zeros drop out, so text "01" stores 1.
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
    ''' <summary>
    ''' Key 2, same pattern as key 1: a box holding "5000" becomes "50002", which is over 10000, so
    ''' it restarts at "2" and its copy holds 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick

        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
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
    ''' <summary>
    ''' Key 3, same pattern: "999" becomes "9993", which is under 10000, so the text is kept and
    ''' 9993 is stored.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick

        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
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
    ''' <summary>
    ''' Key 4, same pattern: an empty box becomes "4" and stores 4, while "2500" becomes "25004" and
    ''' restarts at "4".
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
    ''' <summary>
    ''' Key 5, same pattern: a box showing "0" becomes "05"; the text keeps the leading zero while
    ''' the integer copy holds 5.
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
    ''' <summary>
    ''' Key 6, same pattern: "7" becomes "76" and stores 76; "6000" becomes "60006" and restarts at
    ''' "6".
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
    ''' <summary>
    ''' Key 7, same pattern: "1234" becomes "12347", which is over 10000, so the box restarts at
    ''' "7".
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
    ''' <summary>
    ''' Key 8, same pattern: "100" becomes "1008", which is kept since 1008 is under 10000.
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
    ''' <summary>
    ''' Key 9, same pattern: "9999" becomes "99999" and restarts at "9", so a fifth digit is never
    ''' kept unless the result is exactly 10000.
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
    ''' <summary>
    ''' Key 0 is the only key that can land exactly on the cap: "1000" becomes "10000", which is not
    ''' over 10000 and is kept. When a reset does happen the box holds "0" and its copy 0, and the
    ''' next digit then gives text such as "07".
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
    ''' <summary>
    ''' Clear key in two stages: the first press empties only the focused box, zeroes its copy and
    ''' sets clrcounter to 1; a second press with no digit or focus change in between empties all
    ''' nine boxes and zeroes all their copies.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick

        ' Second-stage press: all boxes are cleared, then focus goes back to box 1. When that
        ' focus change takes effect, box 1 reports Focused in the tests below, so they run for it
        ' and set clrcounter to 1 again, and a further press clears all boxes once more.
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

        ' First-stage press, or the tail of a second-stage press: only the focused box is cleared.
        ' With no box focused clrcounter keeps its value, so nothing is cleared if it was 0.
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
    ''' Moving into any box restarts the clear sequence, so a clear press right after switching
    ''' boxes empties only the newly focused box; the handlers for the other eight boxes do the
    ''' same.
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

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Characters compare by their code, so this test rejects everything outside '0' to '9',
        ' and setting Handled keeps the rejected character out of the box. Typed digits change
        ' only Text; the integer copies that the save reads keep the value they last got from the
        ' keypad or clear code.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Next key: moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and wraps
    ''' from 9 back to 1; with no box focused it does nothing.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick

        ' tracker stops a cascade: after TextBox1.Focus() takes effect, TextBox2 reports Focused,
        ' so without the flag the next test would move focus again, and so on, and a press in box
        ' 1 would run through every box and end back on box 1.
        Dim tracker As Integer = 0

        If TextBox1.Focused And tracker = 0 Then
            TextBox2.Focus()
            tracker = 1
        End If
        If TextBox2.Focused And tracker = 0 Then
            TextBox3.Focus()
            tracker = 1
        End If
        If TextBox3.Focused And tracker = 0 Then
            TextBox4b.Focus()
            tracker = 1
        End If
        If TextBox4b.Focused And tracker = 0 Then
            TextBox5.Focus()
            tracker = 1
        End If
        If TextBox5.Focused And tracker = 0 Then
            TextBox6.Focus()
            tracker = 1
        End If
        If TextBox6.Focused And tracker = 0 Then
            TextBox7b.Focus()
            tracker = 1
        End If
        If TextBox7b.Focused And tracker = 0 Then
            TextBox8.Focus()
            tracker = 1
        End If
        If TextBox8.Focused And tracker = 0 Then
            TextBox9.Focus()
            tracker = 1
        End If
        If TextBox9.Focused And tracker = 0 Then
            TextBox1.Focus()
            tracker = 1
        End If

    End Sub
    ''' <summary>
    ''' Saves the three sets as three table rows, first set first, each with the same fixed user
    ''' name, today's date and the exercise name, then asks whether more sets follow. Only Click is
    ''' handled here, so a double tap starts one save rather than two.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click 'save button

        ' Runs before the re-entry check so the file and table exist before any insert; once the
        ' file exists the call does nothing.
        CreateDatabase()

        ' The flag is set before any insert and cleared only when this handler finishes. A save
        ' click that arrives before the handler finishes returns without inserting anything.
        If savecounter = 1 Then
            Exit Sub
        End If
        savecounter = 1

        ' Box rows map to set number, weight and reps: boxes 1 to 3 feed the first row, 4b to 6
        ' the second, 7b to 9 the third. A box that was cleared or never filled from the keypad
        ' saves as 0.
        exSet1 = textbox1Value
        exWeight1 = textbox2Value
        exReps1 = textbox3Value

        exSet2 = textbox4bValue
        exWeight2 = textbox5Value
        exReps2 = textbox6Value

        exSet3 = textbox7bValue
        exWeight3 = textbox8Value
        exReps3 = textbox9Value

        ' Today carries a midnight time of day, so all saves made on the same day store the same
        ' date value.
        workout_date = System.DateTime.Today
        Dim date1 As DateTime = workout_date
        ' A constant, so rows from every save share the same user name.
        user_name = "xxx"
        thisexercise = "Seated Cable Rows"

        Dim con As SqlCeConnection = Nothing

        Try

            ' The connection is created here but opened just before the first insert, and all
            ' three inserts run on it.
            con = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
            Dim cmd As SqlCeCommand = con.CreateCommand
            Dim cmd2 As SqlCeCommand = con.CreateCommand
            Dim cmd3 As SqlCeCommand = con.CreateCommand

            ' The ? markers take parameter values by position, so the Add order below must match
            ' the column list; the names serve only to set the values. exercise_id and comment are
            ' left out, giving an automatic id and a NULL comment.
            cmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
            ' Sizes 30 and 35 match the nchar widths declared in CreateDatabase.
            cmd.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
            cmd.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
            cmd.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
            cmd.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
            cmd.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
            cmd.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

            cmd.Parameters("user_name").Value = user_name
            cmd.Parameters("date").Value = workout_date
            cmd.Parameters("exercise").Value = thisexercise
            cmd.Parameters("set_number").Value = exSet1
            cmd.Parameters("weight").Value = exWeight1
            cmd.Parameters("reps").Value = exReps1

            ' No transaction wraps the three inserts, so each one commits on its own; if the
            ' second or third insert throws, the rows inserted before it stay in the table.
            con.Open()
            cmd.ExecuteNonQuery()

            ' Second set: a separate command with the same text and parameter list, filled from
            ' the 4b, 5 and 6 values.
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
            cmd2.Parameters("set_number").Value = exSet2
            cmd2.Parameters("weight").Value = exWeight2
            cmd2.Parameters("reps").Value = exReps2

            cmd2.ExecuteNonQuery()

            ' Third set: same text and parameter list again, filled from the 7b, 8 and 9 values.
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
            cmd3.Parameters("set_number").Value = exSet3
            cmd3.Parameters("weight").Value = exWeight3
            cmd3.Parameters("reps").Value = exReps3

            cmd3.ExecuteNonQuery()

        Catch ex As SqlCeException

            ' Only SqlCeException is caught here. The flag is reset so a later click can retry,
            ' and Exit Sub skips the success prompt; the Finally block still runs first and closes
            ' the connection.
            MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Critical, "Workout Wizard")
            savecounter = 0
            Exit Sub

        Finally

            ' Checking State avoids calling Close on a connection that never opened, as when Open
            ' itself throws.
            If (con.State = ConnectionState.Open) Then
                con.Close()
            End If

        End Try

        ' Shown only after all three inserts succeed. Yes empties the boxes for the next three
        ' sets, No hides the form, and Cancel leaves both the entries and the form as they are.
        Dim result As MsgBoxResult = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
        ' Each box and its integer copy are emptied together so the next save cannot reuse the
        ' previous values, and focus returns to box 1 for the next set number.
        If result = MsgBoxResult.Yes Then
            'if yes was pressed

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
        ' Hide keeps this instance and its entries, so showing it again returns to the same boxes
        ' and values.
        If result = MsgBoxResult.No Then
            'if no was pressed
            Me.Hide()

        End If

        ' Reached on every path past the inserts, Yes, No or Cancel, so the next save click is
        ' accepted.
        savecounter = 0

    End Sub

End Class
