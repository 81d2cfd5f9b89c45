' Lets the user record three dumbbell bench press sets, each with a set number, weight and reps,
' in nine text boxes, and saves them as three rows in a local SQL Server Compact database. Ten
' picture boxes act as a digit keypad: each tap adds a digit to whichever box has focus and copies
' the new number into that box's Integer field. Other picture boxes move focus to the next box,
' erase boxes, or save. The save handler reads only those Integer fields, not the boxes' Text. Two
' counters are shared between handlers. clrcounter links the eraser to the digit and focus
' handlers, and savecounter blocks a second save while one is running. The menu handlers open
' other forms through formTracker.
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.IO

Public Class Dumbbell_Bench_Press_Sheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Integer copies of the nine boxes. Only the keypad, eraser and post-save clear paths write
    ''' them, and the save handler reads them instead of the Text. Going by that save code, boxes 1,
    ''' 4b and 7b hold set numbers, 2, 5 and 8 hold weights, and 3, 6 and 9 hold reps.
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
    ''' Eraser state. A value of 1 means the last eraser tap cleared only the focused box, so the
    ''' next tap clears all nine. Any digit tap or any box gaining focus sets it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Guard for the save handler. It is 1 from the start of a save until the insert fails or the
    ''' closing dialog is answered, and while it is 1 another save tap is ignored.
    ''' </summary>
    Dim savecounter As Integer = 0

    ''' <summary>
    ''' Row values shared by all three inserts, filled in at save time.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As Date
    Dim thisexercise As String

    ''' <summary>
    ''' Snapshot of the nine copy fields taken when a save starts: trio 1 becomes the first row,
    ''' trio 2 the second and trio 3 the third.
    ''' </summary>
    Dim exSet1, exWeight1, exReps1 As Integer
    Dim exSet2, exWeight2, exReps2 As Integer
    Dim exSet3, exWeight3, exReps3 As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Application.Run returns only when this form closes, so hiding it through the save dialog's
    ''' No answer does not end the loop.
    ''' </summary>
    Shared Sub Main()
        Application.Run(New Dumbbell_Bench_Press_Sheet)
    End Sub

#Region " Menu Handlers "

    'Main Menu options ========================
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Unlike the other menu handlers, this one never reuses a form: an existing wizard is
        ' closed and a new one replaces it in formTracker before it is shown.
        If formTracker.frmWorkoutWizard Is Nothing Then
            Dim wizard As New WorkoutWizard
            formTracker.frmWorkoutWizard = wizard
        Else
            formTracker.frmWorkoutWizard.Close()
            Dim wizard As New WorkoutWizard
            formTracker.frmWorkoutWizard = wizard
        End If
        formTracker.frmWorkoutWizard.Show()

    End Sub

    ''' <summary>
    ''' Creates the shaping form on first use and keeps it in formTracker, so later clicks show that
    ''' same instance with whatever state it holds.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            Dim shapingmenu As New shaping
            formTracker.frmshaping = shapingmenu
        End If
        formTracker.frmshaping.Show()
    End Sub

    ''' <summary>
    ''' Same create-once-then-show pattern, applied to the anatomy form.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            Dim anatomywts_menu As New anatomy
            formTracker.frmanatomy = anatomywts_menu
        End If
        formTracker.frmanatomy.Show()
    End Sub

    ''' <summary>
    ''' Same pattern for the wts form; the cached instance is reused on every later click.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            Dim wts_menu As New wts
            formTracker.frmwts = wts_menu

        End If
        formTracker.frmwts.Show()
    End Sub

    ''' <summary>
    ''' Same pattern for the training logs form.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            Dim tranlognu As New traininglogs
            formTracker.frmtraininglogs = tranlognu

        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    ''' <summary>
    ''' Same pattern for the exercise demos form.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            Dim exdemues As New exDemos
            formTracker.frmexDemos = exdemues
        End If
        formTracker.frmexDemos.Show()
    End Sub

    ''' <summary>
    ''' Same pattern for the muscle gain form.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            Dim musclegainform As New musclegain
            formTracker.frmMuscleGain = musclegainform
        End If
        formTracker.frmMuscleGain.Show()
    End Sub


    ''' <summary>
    ''' Same pattern for the getting-started form.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then
            Dim insform As New Getting_Started
            formTracker.frmGetting_Started = insform
        End If
        formTracker.frmGetting_Started.Show()
    End Sub

    ''' <summary>
    ''' Same pattern for the FAQ form.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then
            Dim faqform As New Faqs
            formTracker.frmFaqs = faqform
        End If
        formTracker.frmFaqs.Show()
    End Sub

    ''' <summary>
    ''' Same pattern for the saving-and-viewing form.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            Dim svwoform As New Saving_and_Viewing_Workouts
            formTracker.frmSaving_and_Viewing_Workouts = svwoform
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

#End Region

    Private Sub Dumbbell_Bench_Press_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Every keypad handler acts only on the focused box, so starting focus here sends the
        ' first taps to box 1.
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Called at the start of every save. Because of the file test, it does work only while the
    ''' database file is missing; it then creates the file and its single table.
    ''' </summary>
    Private Sub CreateDatabase()

        If File.Exists("\My Documents\pww_dbase.sdf") = False Then

            ' Creates the empty database file; the table is added afterwards through a separate
            ' connection.
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            engine.Dispose()

            Dim sqlConnection1 As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")

            Try
                sqlConnection1.Open()


                ' exercise_id is an identity column starting at 0 and rising by 1, so the inserts
                ' leave it out. The nchar columns are fixed-length, so shorter names are stored
                ' padded to 30 or 35 characters.
                Dim strSQL As String = "CREATE TABLE Workout_ppc " + _
                "(exercise_id int IDENTITY(0,1) Primary Key NOT NULL," + _
                "user_name nchar(30)," + _
                "date datetime," + _
                "exercise nchar(35)," + _
                "set_number int," + _
                "weight int," + _
                "reps int," + _
                "comment nchar(255))"

                Dim com As New SqlCeCommand(strSQL, sqlConnection1)

                com.CommandType = CommandType.Text
                com.ExecuteNonQuery()

            Finally
                ' Closes the connection even when CREATE TABLE throws. The exception still
                ' propagates, and the save handler calls this method outside its Try block.
                sqlConnection1.Close()
            End Try

        End If
    End Sub


    ''' <summary>
    ''' Keypad 1. Adds "1" to the focused box, keeps the value at or below 10000, and updates that
    ''' box's copy field. The other digit keys repeat this logic with their own digit.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick

        ' A digit tap cancels any pending clear-all, so the next eraser tap clears a single box
        ' again.
        clrcounter = 0

        ' At most one of these nine blocks takes effect per tap, because only one control holds
        ' focus. If no box has focus, nothing changes.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The Text is converted and compared as a number, and any result above 10000 restarts
            ' the box with the digit alone. For example, "1000" plus "1" gives "10001", so the box
            ' becomes "1", while "1000" plus "0" gives "10000", which is kept. The only five-digit
            ' value reachable this way is therefore 10000.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The string is converted implicitly to Integer. This field, not the Text, is what a
            ' save stores.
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
    ''' Keypad 2, same logic as keypad 1. For example, "5000" plus "2" gives "50002", which is above
    ''' 10000, so the box becomes "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick

        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
            ' The appended text is never empty here, so the numeric conversion always has digits
            ' to work on.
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
    ''' Keypad 3. For example, "12" plus "3" gives "123", which is at or below the cap, so both the
    ''' box and the field become 123.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick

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
    ''' Keypad 4. For example, "3000" plus "4" gives "30004", so the box restarts as "4" and its
    ''' field as 4.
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
    ''' Keypad 5. For example, "999" plus "5" gives "9995", which is kept because it does not exceed
    ''' 10000.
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
    ''' Keypad 6. For example, "100" plus "6" gives "1006", which is kept and copied into the field
    ''' as 1006.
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
    ''' Keypad 7. For example, "10000" plus "7" gives "100007", so the box restarts as "7".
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
    ''' Keypad 8. For example, "1" plus "8" gives "18", so the value grows one digit per tap until
    ''' it passes 10000.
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
    ''' Keypad 9. For example, "9999" plus "9" gives "99999", so the box restarts as "9".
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
    ''' Keypad 0. Appending 0 multiplies the value by ten: "1000" becomes "10000", which is kept,
    ''' but "2000" becomes "20000", which resets to "0". On an empty box it gives "0", and a later
    ''' "5" shows "05" while the field holds 5.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick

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

    '''''''''ERASER ICON (Single Click Textbox Clear)'''''''''''''

    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick

        ' Second tap in a row: all nine boxes are cleared only when the previous eraser tap
        ' cleared one box and no digit tap or focus change has reset clrcounter since.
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
            ' clrcounter goes to 0 here, but if TextBox1 takes focus, the checks below find it
            ' focused and set clrcounter back to 1. A further tap then clears everything again.
            clrcounter = 0
            TextBox1.Focus()

        End If

        ' First tap: clears only the focused box and arms the clear-all. In this part, when no box
        ' has focus, nothing is cleared and clrcounter is left alone.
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
    ''' Moving focus into any box disarms the clear-all, so two eraser taps empty every box only if
    ''' focus stayed in one box between them. The nine handlers below all do this same reset.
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
        ' Char.IsControl lets backspace through. Typed keys change only the Text; the copy fields
        ' are set only by the keypad and clear paths.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next-box key. Moves focus one step along the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and wraps
    ''' from 9 back to 1. When no box has focus it does nothing.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick

        ' Set to 1 once a move is made, so later checks that now see the newly focused box do not
        ' move focus again. Without it, a tap in TextBox1 would move through every box and land
        ' back on TextBox1.
        Dim counter As Integer = 0

        If TextBox1.Focused = True And counter = 0 Then
            TextBox2.Focus()
            counter = 1
        End If

        If TextBox2.Focused = True And counter = 0 Then
            TextBox3.Focus()
            counter = 1
        End If

        If TextBox3.Focused = True And counter = 0 Then
            TextBox4b.Focus()
            counter = 1
        End If

        If TextBox4b.Focused = True And counter = 0 Then
            TextBox5.Focus()
            counter = 1
        End If

        If TextBox5.Focused = True And counter = 0 Then
            TextBox6.Focus()
            counter = 1
        End If

        If TextBox6.Focused = True And counter = 0 Then
            TextBox7b.Focus()
            counter = 1
        End If

        If TextBox7b.Focused = True And counter = 0 Then
            TextBox8.Focus()
            counter = 1
        End If

        If TextBox8.Focused = True And counter = 0 Then
            TextBox9.Focus()
            counter = 1
        End If

        If TextBox9.Focused = True And counter = 0 Then
            TextBox1.Focus()
            counter = 1
        End If

    End Sub

    ''' <summary>
    ''' Save key. Makes sure the database exists, writes the three sets as three rows, then asks
    ''' whether more sets follow.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        ' This runs before the guard and outside the Try, so an error while creating the database
        ' leaves this handler without the SqlCeException message below.
        CreateDatabase()

        If savecounter = 0 Then

            ' Set before any database work, so a repeat tap during the inserts or the dialogs is
            ' skipped by the test above.
            savecounter = 1

            ' Snapshot of the copy fields. A box never filled from the keypad contributes 0, since
            ' Integer fields start at 0 and every clear path resets them to 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' Date.Today has a midnight time part, so every row saved on one day carries the same
            ' date value.
            workout_date = Date.Today()
            ' Every row gets this same fixed user name.
            user_name = "xxx"
            thisexercise = "Dumbbell Bench Press"

            Dim con As SqlCeConnection = Nothing
            Try

                ' Uses the same database path that CreateDatabase checks and creates.
                con = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' All three commands are created on one connection, which is opened once before
                ' the first insert.
                Dim cmd As SqlCeCommand = con.CreateCommand()
                Dim cmd2 As SqlCeCommand = con.CreateCommand()
                Dim cmd3 As SqlCeCommand = con.CreateCommand()
                ' Parameterized INSERT statement.
                cmd.CommandText = "Insert Into workout_ppc" + _
                 "(user_name,date,exercise,set_number,weight,reps)" + _
                 " Values (?,?,?,?,?,?)"

                ' SQL Server Compact binds the ? placeholders by position, so parameters must be
                ' added in the INSERT's column order. The names are used only for the value
                ' lookups below.
                cmd.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                ' Row 1 takes the first trio of boxes (1, 2 and 3).
                cmd.Parameters("user_name").Value = user_name
                cmd.Parameters("date").Value = workout_date
                cmd.Parameters("exercise").Value = thisexercise
                cmd.Parameters("set_number").Value = exSet1
                cmd.Parameters("weight").Value = exWeight1
                cmd.Parameters("reps").Value = exReps1

                ' The connection is opened only after the first command is fully built; cmd2 and
                ' cmd3 then run on this same open connection.
                con.Open()
                ' Each ExecuteNonQuery stands alone with no enclosing transaction, so if a later
                ' insert fails, the rows already written stay in the table.
                cmd.ExecuteNonQuery()

                ' Row 2 repeats the same statement and parameter order for the second trio of
                ' boxes (4b, 5 and 6).
                cmd2.CommandText = "Insert Into workout_ppc" + _
                "(user_name,date,exercise,set_number,weight,reps)" + _
                " Values (?,?,?,?,?,?)"

                cmd2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                cmd2.Parameters("user_name").Value = user_name
                cmd2.Parameters("date").Value = workout_date
                cmd2.Parameters("exercise").Value = thisexercise
                ' These values come from the snapshot taken at the start of the save, not from the
                ' boxes' current Text.
                cmd2.Parameters("set_number").Value = exSet2
                cmd2.Parameters("weight").Value = exWeight2
                cmd2.Parameters("reps").Value = exReps2


                cmd2.ExecuteNonQuery()

                ' Row 3 repeats the pattern for boxes 7b, 8 and 9.
                cmd3.CommandText = "Insert Into workout_ppc" + _
                "(user_name,date,exercise,set_number,weight,reps)" + _
                " Values (?,?,?,?,?,?)"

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

                ' This is the last insert; reaching the line after the Try means all three rows
                ' were written.
                cmd3.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' Only SqlCeException is caught here; any other exception type leaves the handler
                ' with savecounter still set to 1.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, vbOKOnly, "Workout Wizard")
                ' Re-arms saving, so the next tap retries all three inserts from the start.
                savecounter = 0
                Exit Sub

            Finally
                ' Runs on success and on failure alike, including after the Exit Sub above.
                If con.State = ConnectionState.Open Then
                    con.Close()
                End If

            End Try

            ' This message appears only when the inserts succeeded. A SqlCeException is
            ' reported above and ends the save, leaving every field as it was.
            Dim result As MsgBoxResult = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", vbYesNoCancel, "Workout Wizard")

            ' Yes empties every box and its copy field so the next sets can be entered on the same
            ' open form.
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

                ' Returning focus to box 1 sends the next keypad taps there, and it also sets
                ' clrcounter to 0 through the focus handler if focus moves.
                TextBox1.Focus()

            End If

            ' No hides the form; the instance and its field values remain. Cancel changes nothing,
            ' so the entered values stay on screen.
            If result = MsgBoxResult.No Then
                Me.Hide()
            End If

            ' Saving is re-enabled whatever the answer was.
            savecounter = 0

        End If

    End Sub

End Class
