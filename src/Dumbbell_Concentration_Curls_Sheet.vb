' A touch-keypad form for logging three sets of one exercise, each as a set number, a weight and a
' rep count, and saving them as three rows in a local SQL Server Compact database. Picture boxes
' act as on-screen keys (digits, clear, next and save), and each acts on whichever of the nine
' text boxes has focus. The digit keys append to that box and keep its integer value in a matching
' private field, which the save key later reads. The clrcounter field ties the clear key to the
' digit and focus handlers, and savecounter guards the save. Menu handlers open other forms
' through shared form variables, reusing an instance once it exists.
Imports System.Data.SqlServerCe
Imports System.IO

Public Class Dumbbell_Concentration_Curls_Sheet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Entry point: runs the message loop with a new instance of this form as the main window and
    ''' returns when that form closes.
    ''' </summary>
    Shared Sub Main()
        Application.Run(New Dumbbell_Concentration_Curls_Sheet)
    End Sub
    ''' <summary>
    ''' These nine fields hold each box's number as an Integer, and the save handler reads them
    ''' rather than the box text. Only the keypad digit handlers and the clear paths write them, so
    ''' a digit typed straight into a box changes its Text but not its field.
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
    ''' Unlike the other menu handlers, this one closes any existing WorkoutWizard and constructs a
    ''' new one on every click, so the wizard shown is never the earlier instance.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub
    ''' <summary>
    ''' Lazy single-instance pattern: the form is constructed only on the first call while the
    ''' shared variable is Nothing, and every later call shows that same instance again.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub

    ''' <summary>
    ''' Same lazy pattern as above: the anatomy form is created once and then reused.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()
    End Sub

    ''' <summary>
    ''' Same lazy create-once, show-again pattern for the wts form.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then
            frmwts = New wts
        End If
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' Each help-style menu handler keeps one instance in its shared variable, so the form's state
    ''' persists between openings.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmGetting_Started Is Nothing Then
            frmGetting_Started = New Getting_Started
        End If
        frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmFaqs Is Nothing Then
            frmFaqs = New Faqs
        End If
        frmFaqs.Show()
    End Sub

    ''' <summary>
    ''' Same single-instance pattern as the other menu handlers, for the saving-and-viewing form.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmSaving_and_Viewing_Workouts Is Nothing Then
            frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        frmSaving_and_Viewing_Workouts.Show()
    End Sub

    ''' <summary>
    ''' Focusing the first box on load means the first keypad press lands in the set-one box without
    ''' the user tapping it.
    ''' </summary>
    Private Sub Dumbbell_Concentration_Curls_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub


    ''' <summary>
    ''' Makes sure the database file and the Workout_ppc table exist before the save handler inserts
    ''' rows. It is called at the start of every save and does work only on the first run.
    ''' </summary>
    Private Sub CreateDatabase()
        ' The check is on the file alone. An existing file is assumed to already hold the table,
        ' and no table check is made.
        If File.Exists("\My Documents\pww_dbase.sdf") = False Then
            ' create the database file and create a table in it            
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            ' CreateDatabase makes an empty database file at the path. The engine is disposed
            ' before a connection is opened on the same file.
            engine.CreateDatabase()
            engine.Dispose()

            Dim conn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                conn.Open()
                ' IDENTITY(0,1) gives the first row id 0 and adds 1 for each row after it. The
                ' nchar columns are fixed-length, so shorter strings are stored padded. This form
                ' never writes the comment column.
                Dim cmd As New SqlCeCommand("CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))", conn)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Digit key 1: appends "1" to the focused box, starting over at "1" when the result would pass
    ''' 10000. It then stores the new number in that box's field. For example, "12" becomes "121"
    ''' and the field becomes 121.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit press cancels a pending clear, so the next clear press clears only one box
        ' again.
        clrcounter = 0
        ' Each box is tested on its own. At most one control has focus, so at most one of these
        ' branches runs per press.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "1"
            ' Visual Basic converts the text to a number for this comparison. For example, "1000"
            ' with "1" appended gives "10001", which is over 10000, so the box restarts at "1".
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The text is converted to Integer. The reset above keeps the value at or under 10000,
            ' well within range.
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
    ''' Digit key 2 works the same way as key 1. For example, "5000" becomes "50002", which is over
    ''' 10000, so the box and its field restart at 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        ' Cancels a half-finished clear, as in every digit handler.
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
    ''' Digit key 3. For example, "99" becomes "993", which stays under the limit, so the field
    ''' becomes 993.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
            ' For example, "4567" becomes "45673", which is over 10000, so the box is reset to
            ' "3".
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
    ''' Digit key 4 follows the same append, limit and store steps for whichever box is focused.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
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
    ''' Digit key 5. For example, "2" becomes "25" and the field becomes 25. "2500" would become
    ''' "25005" and restart at "5".
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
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
    ''' Digit key 6, with the same per-box logic. The last box, TextBox9, holds the third set's
    ''' reps.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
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
    ''' Digit key 7. For example, "1000" becomes "10007", which is over 10000, so the box becomes
    ''' "7".
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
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
    ''' Digit key 8, with the same per-box append, limit and store sequence.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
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
    ''' Digit key 9. For example, "999" becomes "9999", which is still within the limit, so the
    ''' field becomes 9999.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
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
    ''' Digit key 0. For example, "1000" becomes "10000", which is not over 10000, so it is kept,
    ''' and 10000 is the largest value a box can reach. On an empty box, "0" then "00" gives the
    ''' value 0, with the leading zeros left in the text.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick

        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "0"
            ' When the limit is passed here the box restarts at "0". For example, "2000" becomes
            ' "20000", which resets to "0" and a field value of 0.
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
    ''' Clear-key state: 0 normally, and 1 after a clear press has emptied the focused box. The
    ''' digit handlers and every box's GotFocus set it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Two-stage clear. The first press empties only the focused box and sets clrcounter. A second
    ''' press in a row, with no digit or focus change between, empties all nine boxes and their
    ''' fields.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' This second-press branch runs before the single-box checks, so the armed state is used
        ' up before the focused box is tested again.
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
            ' Sends the user back to the set-one box after everything is wiped.
            TextBox1.Focus()
        End If
        ' The first press empties only the focused box and sets clrcounter to 1, so the next press
        ' clears everything.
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
    ''' Moving to another box disarms the clear key, so a clear press there starts with that single
    ''' box.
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
        ' The comparison is on character codes, so only the ASCII digits '0' to '9' pass. Other
        ' digit characters and all letters are suppressed unless they are control characters.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Next key: moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9, then wraps
    ''' back to 1. If no box has focus, it does nothing.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Each Focus call changes which box reports Focused, so without this flag the next If
        ' would see the box just focused and move again. With the flag, one press gives exactly
        ' one step.
        Dim clickedFlag As Integer
        clickedFlag = 0

        If TextBox1.Focused = True And clickedFlag = 0 Then
            TextBox2.Focus()
            clickedFlag = 1
        End If
        If TextBox2.Focused = True And clickedFlag = 0 Then
            TextBox3.Focus()
            clickedFlag = 1
        End If
        If TextBox3.Focused = True And clickedFlag = 0 Then
            TextBox4b.Focus()
            clickedFlag = 1
        End If
        If TextBox4b.Focused = True And clickedFlag = 0 Then
            TextBox5.Focus()
            clickedFlag = 1
        End If
        If TextBox5.Focused = True And clickedFlag = 0 Then
            TextBox6.Focus()
            clickedFlag = 1
        End If
        If TextBox6.Focused = True And clickedFlag = 0 Then
            TextBox7b.Focus()
            clickedFlag = 1
        End If
        If TextBox7b.Focused = True And clickedFlag = 0 Then
            TextBox8.Focus()
            clickedFlag = 1
        End If
        If TextBox8.Focused = True And clickedFlag = 0 Then
            TextBox9.Focus()
            clickedFlag = 1
        End If
        ' Wraps from the last box back to the first, making the order a cycle.
        If TextBox9.Focused = True And clickedFlag = 0 Then
            TextBox1.Focus()
            clickedFlag = 1
        End If
    End Sub
    ''' <summary>
    ''' Save key: makes sure the database exists, copies the nine field values into the per-set
    ''' fields and inserts three rows, one per set, sharing the user name, date and exercise name.
    ''' It then asks whether more sets follow, and the answer decides whether to clear the boxes,
    ''' hide the form or leave everything as it is.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        Dim response As Microsoft.VisualBasic.MsgBoxResult
        ' Called outside the Try below, so a failure creating the database or table is not caught
        ' by this handler's SqlCeException catch.
        CreateDatabase()
        ' savecounter is 1 while a save is running, and a save press at that time does nothing. It
        ' is reset on a failed insert and after the follow-up dialog.
        If savecounter = 0 Then
            savecounter = 1
            ' Fixed mapping: boxes 1, 4b and 7b are the set numbers, boxes 2, 5 and 8 the weights,
            ' and boxes 3, 6 and 9 the reps of the first, second and third set.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today has no time part, so all three rows get the same date at midnight.
            workout_date = Date.Today
            ' The same fixed user name string is written on every row this form saves.
            user_name = "xxx"
            thisexercise = "Dumbbell Concentration Curls"
            Dim conn As SqlCeConnection = Nothing
            Try
                ' One connection serves all three commands, which are created from it before it is
                ' opened.
                conn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                Dim cmd1 As SqlCeCommand = conn.CreateCommand
                Dim cmd2 As SqlCeCommand = conn.CreateCommand
                Dim cmd3 As SqlCeCommand = conn.CreateCommand
                ' The ? placeholders are positional, so the parameters must be added in the same
                ' order as the column list. The names are used only to look them up when setting
                ' values.
                cmd1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NVarChar, 30))
                cmd1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NVarChar, 35))
                cmd1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                ' Values are assigned by parameter name after all six parameters are added. String
                ' lengths are bounded by the sizes given at Add, 30 and 35 characters.
                cmd1.Parameters("user_name").Value = user_name
                cmd1.Parameters("date").Value = workout_date
                cmd1.Parameters("exercise").Value = thisexercise
                cmd1.Parameters("set_number").Value = exSet1
                cmd1.Parameters("weight").Value = exWeight1
                cmd1.Parameters("reps").Value = exReps1
                ' The connection is opened only after the first command is built and just before
                ' it runs. It then stays open for the second and third inserts.
                conn.Open()
                cmd1.ExecuteNonQuery()
                ' The second set's row repeats the first command's shape, with only the set
                ' number, weight and reps taken from the set-2 fields.
                cmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NVarChar, 30))
                cmd2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NVarChar, 35))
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

                ' The third set's row, built the same way from the set-3 fields.
                cmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NVarChar, 30))
                cmd3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NVarChar, 35))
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
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
            End Try
            ' Yes clears all boxes for another round of sets, No hides the form, and Cancel leaves
            ' the entered values on screen.
            response = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If response = MsgBoxResult.Yes Then   ' User chose Yes.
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
                ' Focus returns to the set-one box so the next keypad press starts the new entry
                ' there.
                TextBox1.Focus()
            End If
            If response = MsgBoxResult.No Then   ' User chose No
                ' Hide keeps this form instance alive rather than closing it.
                Me.Hide()
            End If
            ' Re-enables the save key once the dialog has been answered, whichever button was
            ' chosen.
            savecounter = 0
        End If
    End Sub

    ''' <summary>
    ''' Per-save values: filled at the start of each save from the nine box fields and read as the
    ''' command parameters for the three inserts.
    ''' </summary>
    Private user_name As String
    Private workout_date As Date
    Private thisexercise As String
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
    ''' Save guard flag: set to 1 while a save is in progress and reset to 0 after failure or after
    ''' the follow-up dialog.
    ''' </summary>
    Private savecounter As Integer = 0
End Class
