' Records three sets of one exercise (set number, weight, reps) on a form with an on-screen
' keypad, and saves them as three rows in a local SQL Server Compact database. Nine text boxes
' take the input: the picture-box digit keys append a digit to whichever box has focus, a "next"
' key moves focus round the boxes in order, and a clear key empties one box or, pressed twice in a
' row, all of them. Each digit or clear press also keeps a per-box integer field in step with the
' text, and the save handler reads those fields, not the boxes. Saving first makes sure the
' database file and its table exist, then inserts one row per set over a single open connection
' and asks whether more sets will follow.
Imports System.Data.SqlServerCe
Imports System.IO

''' <summary>
''' The nine boxes form three rows of set, weight and reps: TextBox1–3 are the first set,
''' TextBox4b–6 the second and TextBox7b–9 the third, and the focus key walks them in that order.
''' </summary>
Public Class Incline_Dumbbell_Bench_Press_Sheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The designer call must run first, because every handler below reads or writes the controls
    ''' it creates.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Integer copies of the nine boxes, written only by the keypad and clear handlers and reset to
    ''' 0 when a box is emptied, so an empty box is saved as 0.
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
    ''' Set to 1 when the clear key has just emptied a single box; a second clear press while it is
    ''' still 1 empties every box. Any digit press or any box gaining focus puts it back to 0, so
    ''' the two clear presses must come one straight after the other.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while a save is running and put back to 0 when it ends, so the body of the save
    ''' handler is skipped if it is entered again before then.
    ''' </summary>
    Dim savecounter As Integer = 0

    ''' <summary>
    ''' Values for the rows being written; the save handler fills them fresh on each save and then
    ''' binds them to the insert parameters.
    ''' </summary>
    Private user_name As String
    Private workout_date As Date
    Private thisexercise As String
    ''' <summary>
    ''' Set, weight and reps for each of the three rows, numbered 1 to 3 in row order and copied
    ''' from the matching box fields.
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
    ''' Entry point that runs the message loop with this form as the main window, so closing it ends
    ''' the loop.
    ''' </summary>
    Shared Sub Main()
        System.Windows.Forms.Application.Run(New Incline_Dumbbell_Bench_Press_Sheet())
    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, this one never reuses an existing wizard: it closes the old
    ''' one and shows a new instance, so the wizard always starts from its first state.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard()
        Else
            ' Closing the old instance first keeps only one wizard window open once the reference
            ' is replaced.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard()
        End If
        frmWorkoutWizard.Show()

    End Sub

    ''' <summary>
    ''' Lazy create-and-show: the form is built on the first call and the same instance is shown
    ''' again on later calls, keeping whatever state it had; the handlers down to MenuItem14 follow
    ''' this same pattern for their own forms.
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
    ''' Putting focus on the first box lets keypad presses go straight into the set number of the
    ''' first row without a tap on the box.
    ''' </summary>
    Private Sub Incline_Dumbbell_Bench_Press_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()

    End Sub

    ''' <summary>
    ''' Makes the database file and the Workout_ppc table only when the file is missing; if the file
    ''' exists, nothing is checked and the table is taken to be there already.
    ''' </summary>
    Private Sub CreateDatabase()
        ' The path is rooted on the device's My Documents folder; the save handler opens this same
        ' file, so the two paths must stay the same.
        If File.Exists("\My Documents\pww_dbase.sdf") = False Then
            Dim engine As SqlCeEngine = New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            ' The engine is released before a connection is opened on the new file, so the two do
            ' not both hold it.
            engine.Dispose()
            Dim conn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                conn.Open()


                ' exercise_id is an identity column starting at 0 and rising by 1, so the inserts
                ' leave it out; comment is never written by this form and stays null. The nchar
                ' columns are fixed width, so shorter names are stored padded with spaces.
                Dim schema As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL," _
                & "user_name nchar(30)," _
                & "date datetime," _
                & "exercise nchar(35)," _
                & "set_number int," _
                & "weight int," _
                & "reps int," _
                & "comment nchar(255))"

                Dim command As New SqlCeCommand(schema, conn)
                command.CommandType = CommandType.Text
                command.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Appends the digit 1 to the focused box, or, if the result is over 10000, starts the box
    ''' again with just "1"; the box's integer field is then updated from the text. Both Click and
    ''' DoubleClick run it, so a quick second tap still enters a digit.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        clrcounter = 0
        ' A picture box press leaves focus where it was, and only one box can hold it, so at most
        ' one of these nine blocks runs per press; with no box focused, nothing changes.
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The string is turned into a number for this comparison, so the test is numeric:
            ' "1000" followed by 1 gives "10001", which is over 10000 and is replaced by "1",
            ' while "1000" stays as it is. Values kept are therefore at most 10000.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The text now holds only digits, so it converts to an Integer; leading zeros drop
            ' out, as "05" becomes 5.
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "1"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "1"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "1"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "1"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "1"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "1"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Same as the key for 1 but with the digit 2; an overflowing entry such as "5000" plus 2
    ''' (50002) restarts the box at "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "2"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "2"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "2"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "2"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "2"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "2"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "2"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 3 key; like the other digit keys it resets the clear counter first, so a later clear
    ''' press empties only one box.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "3"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "3"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "3"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "3"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "3"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "3"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "3"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 4 key; for example an empty box becomes "4", then a press of 2 makes it "42" and its
    ''' field 42.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "4"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "4"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "4"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "4"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "4"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "4"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "4"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 5 key, following the same append, cap-at-10000 and convert steps as the key for 1.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "5"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "5"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "5"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "5"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "5"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "5"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "5"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 6 key; "9999" followed by 6 gives 99996, over the cap, so the box restarts at "6".
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "6"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "6"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "6"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "6"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "6"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "6"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "6"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 7 key; the box's integer field is only written here and by the clear paths, which is
    ''' what the save reads.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "7"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "7"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "7"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "7"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "7"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "7"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "7"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 8 key, using the same per-box steps as the other digit keys.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "8"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "8"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "8"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "8"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "8"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "8"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "8"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 9 key; "1000" plus 9 is 10009, over 10000, so the box restarts at "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "9"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "9"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "9"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "9"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "9"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "9"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "9"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Zero key: appending "0" multiplies the value by ten, so "1000" becomes "10000" and is kept
    ''' because the test is strictly greater, while "10000" followed by 0 gives 100000 and restarts
    ''' the box at "0".
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "0"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "0"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "0"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "0"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "0"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "0"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "0"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Two-stage clear: the first press empties the focused box and sets the counter to 1; a second
    ''' press with no digit or focus change between empties all nine boxes.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' Second press in a row: every box and every integer field goes back to empty and 0 before
        ' the single-box checks below run.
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
            ' If TextBox1 takes the focus here, the checks below see it as focused, clear it again
            ' and set the counter back to 1, so a further press clears everything once more.
            TextBox1.Focus()
        End If
        ' First press: empty only the focused box and arm the counter so the next clear press
        ' clears all.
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
    ''' A box gaining focus resets the clear counter, so moving to another box turns the next clear
    ''' press back into a single-box clear; the handlers for the other eight boxes do the same.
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
        ' The keypad handlers set Text directly and never pass through this event, so this filter
        ' applies only to characters typed with a keyboard.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' "Next" key: moves focus one box forward through the three rows and from TextBox9 back to
    ''' TextBox1; with no box focused, nothing moves.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Once a box is focused the next block's test becomes true, so without this flag one press
        ' would move focus along the whole chain instead of one step.
        Dim done As Integer = 0

        If TextBox1.Focused And done = 0 Then
            TextBox2.Focus()
            done = 1
        End If
        If TextBox2.Focused And done = 0 Then
            TextBox3.Focus()
            done = 1
        End If
        If TextBox3.Focused And done = 0 Then
            TextBox4b.Focus()
            done = 1
        End If
        If TextBox4b.Focused And done = 0 Then
            TextBox5.Focus()
            done = 1
        End If
        If TextBox5.Focused And done = 0 Then
            TextBox6.Focus()
            done = 1
        End If
        If TextBox6.Focused And done = 0 Then
            TextBox7b.Focus()
            done = 1
        End If
        If TextBox7b.Focused And done = 0 Then
            TextBox8.Focus()
            done = 1
        End If
        If TextBox8.Focused And done = 0 Then
            TextBox9.Focus()
            done = 1
        End If
        ' Last box wraps round to the first so the keypad can keep cycling through all nine boxes.
        If TextBox9.Focused And done = 0 Then
            TextBox1.Focus()
            done = 1
        End If
    End Sub

    ''' <summary>
    ''' Saves the three sets: makes sure the database exists, copies the box fields into the row
    ''' fields, inserts one row per set, then asks whether more sets will be entered.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Must come before opening the connection, because the open needs the file and the insert
        ' needs the table.
        CreateDatabase()

        Dim result As MsgBoxResult

        ' Only one save runs at a time; the counter is set here and set back to 0 on a caught
        ' database error or when the save finishes.
        If savecounter = 0 Then
            savecounter = 1
            ' Fields are copied in row order: boxes 1, 2, 3 give set, weight and reps for the
            ' first row, and so on for the other two rows.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today carries no time of day, so all rows saved on the same day get the same
            ' date value.
            workout_date = Date.Today
            Dim thisDate As Date = workout_date
            ' The user name is a fixed literal here, so every row saved from this form has the
            ' same user_name.
            user_name = "xxx"
            thisexercise = "Incline Dumbbell Bench Press"

            Dim sqlconn As SqlCeConnection = Nothing
            Try
                ' Path must match the one CreateDatabase uses, or the insert would look for a
                ' different file.
                sqlconn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                Dim thiscmd As SqlCeCommand = sqlconn.CreateCommand
                Dim thiscmd2 As SqlCeCommand = sqlconn.CreateCommand
                Dim thiscmd3 As SqlCeCommand = sqlconn.CreateCommand

                ' SQL Server Compact uses positional "?" markers, so the parameters must be added
                ' in the same order as the column list; the names are only used to look the
                ' parameters up below.
                thiscmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " _
               & "Values (?,?,?,?,?,?)"
                ' Sizes 30 and 35 match the nchar widths in the table created by CreateDatabase.
                thiscmd.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                thiscmd.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                thiscmd.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                thiscmd.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                thiscmd.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                thiscmd.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                ' Bound by name after all six are added; weight and reps may be 0 if their boxes
                ' were left empty.
                thiscmd.Parameters("user_name").Value = user_name
                thiscmd.Parameters("date").Value = workout_date
                thiscmd.Parameters("exercise").Value = thisexercise
                thiscmd.Parameters("set_number").Value = exSet1
                thiscmd.Parameters("weight").Value = exWeight1
                thiscmd.Parameters("reps").Value = exReps1

                ' The connection is opened once, just before the first insert, and stays open for
                ' the second and third.
                sqlconn.Open()
                thiscmd.ExecuteNonQuery()

                ' Second row, built like the first but bound to the second set's fields.
                thiscmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " _
                & "Values (?,?,?,?,?,?)"
                thiscmd2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                thiscmd2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                thiscmd2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                thiscmd2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                thiscmd2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                thiscmd2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                thiscmd2.Parameters("user_name").Value = user_name
                thiscmd2.Parameters("date").Value = workout_date
                thiscmd2.Parameters("exercise").Value = thisexercise
                thiscmd2.Parameters("set_number").Value = exSet2
                thiscmd2.Parameters("weight").Value = exWeight2
                thiscmd2.Parameters("reps").Value = exReps2


                ' Runs on the connection already opened for the first insert.
                thiscmd2.ExecuteNonQuery()

                ' Third row, bound to the third set's fields.
                thiscmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " _
                & "Values (?,?,?,?,?,?)"
                thiscmd3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                thiscmd3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                thiscmd3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                thiscmd3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                thiscmd3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                thiscmd3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                thiscmd3.Parameters("user_name").Value = user_name
                thiscmd3.Parameters("date").Value = workout_date
                thiscmd3.Parameters("exercise").Value = thisexercise
                thiscmd3.Parameters("set_number").Value = exSet3
                thiscmd3.Parameters("weight").Value = exWeight3
                thiscmd3.Parameters("reps").Value = exReps3

                thiscmd3.ExecuteNonQuery()


            Catch ex As SqlCeException
                ' The three inserts are separate statements with no transaction, so rows written
                ' before a failure stay in the table; the message names the exercise and passes on
                ' the database error text.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, _
                    MsgBoxStyle.Exclamation, "Workout Wizard")
                ' Putting the counter back lets the user press save again after an error; Exit Sub
                ' skips the prompt, but the Finally block still runs first.
                savecounter = 0
                Exit Sub
            Finally
                ' Closes the connection on success and on a caught error alike, but only if it got
                ' as far as being opened.
                If sqlconn.State = ConnectionState.Open Then
                    sqlconn.Close()
                End If
            End Try


            ' Yes, No and Cancel each lead to a different outcome below; Cancel leaves the form
            ' and its values as they are.
            result = MsgBox("Your " & thisexercise & " sets have been saved. " _
         & "Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")

            ' Yes clears every box and field so the next three sets start empty, with focus back
            ' on the first box.
            If result = MsgBoxResult.Yes Then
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

            ' No hides the form rather than closing it, so the instance and its fields remain.
            If result = MsgBoxResult.No Then

                Me.Hide()

            End If

            ' Runs for Yes, No and Cancel, so a later save is always possible once a save has
            ' finished.
            savecounter = 0
        End If
    End Sub


End Class
