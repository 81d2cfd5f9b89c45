' Records three sets of one exercise, each as a set number, a weight and a rep count, entered in
' nine text boxes through an on-screen keypad of picture boxes, and stores them as rows in a local
' SQL Server Compact database. Each digit picture appends its digit to whichever box holds focus
' and keeps a cached integer for that box in step with its text. The clear picture empties one
' box, or all nine on a second press in a row, and the next picture moves focus round the boxes.
' The save picture makes sure the database file and table exist, copies the cached integers into
' per-set fields and inserts one row per set under today's date. clrcounter and savecounter are
' the flags these handlers share: digit presses and focus changes reset the first, and the save
' handler sets and resets the second around its work.
Imports System.Data.SqlServerCe
Imports System.IO
Public Class Lying_Dumbbell_Curls_Sheet
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Cached integer for TextBox1, the set number of the first row. The keypad handlers set it
    ''' after each digit, the clear paths zero it, and the save reads it rather than the box text,
    ''' so text typed straight into the box does not reach the database.
    ''' </summary>
    Private TextBox1Value As Int32
    ''' <summary>
    ''' TextBox2 and TextBox3 hold the weight and reps of the first row, cached the same way.
    ''' </summary>
    Private TextBox2Value As Int32
    Private TextBox3Value As Int32
    ''' <summary>
    ''' TextBox4b, TextBox5 and TextBox6 feed the second row (set, weight, reps) and TextBox7b,
    ''' TextBox8 and TextBox9 the third, as the save handler maps them.
    ''' </summary>
    Private TextBox4bValue As Int32
    Private TextBox5Value As Int32
    Private TextBox6Value As Int32
    Private TextBox7bValue As Int32
    Private TextBox8Value As Int32
    Private TextBox9Value As Int32
    ''' <summary>
    ''' Holds 1 only just after the clear picture has emptied the focused box; a clear press while
    ''' it is still 1 empties all nine boxes. Any digit press and any box gaining focus put it back
    ''' to 0.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while a save is running and back to 0 when it finishes or fails; the save handler
    ''' does nothing while it is 1.
    ''' </summary>
    Private savecounter As Integer = 0
    ''' <summary>
    ''' user_name, workout_date and thisexercise are the values shared by all three rows of one
    ''' save, filled in by the save handler just before the inserts.
    ''' </summary>
    Private user_name As String
    Private workout_date As Date
    Private thisexercise As String
    ''' <summary>
    ''' Per-set snapshot taken from the cached box values at the start of a save; the first, second
    ''' and third groups become the first, second and third inserted rows.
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
    ''' InitializeComponent builds the text boxes and picture boxes, so it has to run before any
    ''' handler here can touch them.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs this sheet as the application's main form; Application.Run returns once this form
    ''' closes.
    ''' </summary>
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Lying_Dumbbell_Curls_Sheet)
    End Sub

    ''' <summary>
    ''' An open wizard is closed and replaced, so each click shows a wizard in a fresh state instead
    ''' of the earlier instance.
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
    ''' Creates the form held in frmshaping only on first use and shows the same instance on later
    ''' clicks, with whatever state it kept.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub

    ''' <summary>
    ''' This handler and the ones below follow the same create-once pattern, each with its own
    ''' shared form variable.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()
    End Sub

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

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmSaving_and_Viewing_Workouts Is Nothing Then
            frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        frmSaving_and_Viewing_Workouts.Show()
    End Sub

    ''' <summary>
    ''' With focus on TextBox1 the first keypad press lands in the first row's set box; when no box
    ''' has focus, digit presses change nothing.
    ''' </summary>
    Private Sub Lying_Dumbbell_Curls_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Creates the database file and its single table on first use. If the file already exists it
    ''' returns at once without looking for the table. The save handler calls it before every save.
    ''' </summary>
    Private Sub CreateDatabase()
        ' The same path appears in both connection strings below and in the save handler's
        ' connection string; all of them have to change together.
        Dim DBFileName As String = "\My Documents\pww_dbase.sdf"

        If System.IO.File.Exists(DBFileName) = False Then
            ' SqlCeEngine only creates the empty file; it is disposed before a connection is
            ' opened on that file to add the table.
            Dim Engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            Engine.CreateDatabase()
            Engine.Dispose()
            Dim MyConn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                MyConn.Open()
                Dim create_table As String
                ' exercise_id is an identity that starts at 0 and rises by 1, so the first stored
                ' row gets 0. The nchar widths, 30 for user_name and 35 for exercise, match the
                ' parameter sizes the inserts use; the inserts leave comment out.
                create_table = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
                     "user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim createTableCmd As New SqlCeCommand(create_table, MyConn)
                createTableCmd.CommandType = CommandType.Text
                createTableCmd.ExecuteNonQuery()
            Finally
                ' Finally closes the connection even when CREATE TABLE throws; the exception still
                ' reaches the caller.
                MyConn.Close()
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Keypad digit 1. Handling DoubleClick as well lets a quick second tap add a digit when it
    ''' arrives as a double click. Only the box that holds focus changes: all nine checks run, but
    ''' at most one box can be focused.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick

        ' A digit press cancels a pending clear-all, so the next clear press only empties the
        ' focused box.
        clrcounter = 0
        If TextBox1.Focused = True Then
            ' Digits are appended, so they read left to right in the order pressed: 1, then 2,
            ' then 5 gives "125".
            TextBox1.Text &= "1"

            ' The text is compared with 10000 as a number, so an entry can go no higher than
            ' 10000. Example: "1000" plus 1 gives "10001", which is over the limit, so the box
            ' restarts at "1". The box cannot be empty here, because a digit was just appended.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The cache is taken from the final text, so after a keypad press it matches what the
            ' box shows.
            TextBox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text &= "1"

            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            TextBox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text &= "1"

            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            TextBox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text &= "1"

            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            TextBox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text &= "1"

            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            TextBox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text &= "1"

            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            TextBox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text &= "1"

            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            TextBox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text &= "1"

            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            TextBox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text &= "1"

            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            TextBox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Keypad digit 2, with the same steps as digit 1. Example: "5000" becomes "50002", which is
    ''' over 10000, so the box restarts at "2" and caches 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text &= "2"

            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            TextBox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text &= "2"

            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            TextBox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text &= "2"

            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            TextBox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text &= "2"

            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            TextBox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text &= "2"

            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            TextBox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text &= "2"

            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            TextBox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text &= "2"

            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            TextBox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text &= "2"

            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            TextBox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text &= "2"

            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            TextBox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Keypad digit 3. Example: "999" becomes "9993", which is under the limit, so the box keeps it
    ''' and caches 9993.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text &= "3"

            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            TextBox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text &= "3"

            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            TextBox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text &= "3"

            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            TextBox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text &= "3"

            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            TextBox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text &= "3"

            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            TextBox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text &= "3"

            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            TextBox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text &= "3"

            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            TextBox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text &= "3"

            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            TextBox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text &= "3"

            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            TextBox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Keypad digit 4. When no box is focused every check fails and the press only resets
    ''' clrcounter.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text &= "4"

            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            TextBox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text &= "4"

            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            TextBox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text &= "4"

            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            TextBox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text &= "4"

            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            TextBox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text &= "4"

            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            TextBox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text &= "4"

            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            TextBox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text &= "4"

            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            TextBox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text &= "4"

            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            TextBox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text &= "4"

            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            TextBox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Keypad digit 5. Leading zeros stay in the text but not in the cache: "0" becomes "05" on
    ''' screen and 5 in the cached value.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text &= "5"

            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            TextBox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text &= "5"

            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            TextBox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text &= "5"

            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            TextBox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text &= "5"

            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            TextBox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text &= "5"

            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            TextBox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text &= "5"

            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            TextBox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text &= "5"

            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            TextBox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text &= "5"

            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            TextBox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text &= "5"

            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            TextBox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Keypad digit 6. Example: "1000" becomes "10006", which is over the limit, so the box
    ''' restarts at "6".
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text &= "6"

            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            TextBox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text &= "6"

            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            TextBox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text &= "6"

            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            TextBox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text &= "6"

            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            TextBox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text &= "6"

            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            TextBox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text &= "6"

            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            TextBox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text &= "6"

            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            TextBox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text &= "6"

            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            TextBox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text &= "6"

            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            TextBox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Keypad digit 7. Each box's branch stands alone and at most one matches, so the order of the
    ''' nine checks does not change the result.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text &= "7"

            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            TextBox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text &= "7"

            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            TextBox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text &= "7"

            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            TextBox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text &= "7"

            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            TextBox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text &= "7"

            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            TextBox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text &= "7"

            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            TextBox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text &= "7"

            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            TextBox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text &= "7"

            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            TextBox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text &= "7"

            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            TextBox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Keypad digit 8. Example: "12" becomes "128" and caches 128.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text &= "8"

            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            TextBox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text &= "8"

            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            TextBox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text &= "8"

            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            TextBox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text &= "8"

            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            TextBox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text &= "8"

            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            TextBox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text &= "8"

            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            TextBox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text &= "8"

            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            TextBox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text &= "8"

            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            TextBox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text &= "8"

            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            TextBox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Keypad digit 9. Example: "1111" becomes "11119", which is over the limit, so the box
    ''' restarts at "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text &= "9"

            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            TextBox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text &= "9"

            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            TextBox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text &= "9"

            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            TextBox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text &= "9"

            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            TextBox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text &= "9"

            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            TextBox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text &= "9"

            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            TextBox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text &= "9"

            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            TextBox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text &= "9"

            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            TextBox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text &= "9"

            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            TextBox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Keypad digit 0, the only digit that can land exactly on the limit: "1000" becomes "10000",
    ''' which is not greater than 10000 and is kept. The next press of any digit then restarts the
    ''' box at that digit, and a restart with 0 leaves "0" and a cached 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text &= "0"

            If TextBox1.Text > 10000 Then
                TextBox1.Text = "0"
            End If
            TextBox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text &= "0"

            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            TextBox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text &= "0"

            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            TextBox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text &= "0"

            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            TextBox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text &= "0"

            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            TextBox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text &= "0"

            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            TextBox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text &= "0"

            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            TextBox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text &= "0"

            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            TextBox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text &= "0"

            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            TextBox9Value = TextBox9.Text
        End If

    End Sub


    'Procedure to clear the input block when TextBox is selected by user
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' A clear press while clrcounter is still 1 empties all nine boxes and their cached
        ' values, and focus returns to TextBox1 for fresh entry.
        If clrcounter = 1 Then
            TextBox1.Text = ""
            TextBox1Value = 0
            TextBox2.Text = ""
            TextBox2Value = 0
            TextBox3.Text = ""
            TextBox3Value = 0
            TextBox4b.Text = ""
            TextBox4bValue = 0
            TextBox5.Text = ""
            TextBox5Value = 0
            TextBox6.Text = ""
            TextBox6Value = 0
            TextBox7b.Text = ""
            TextBox7bValue = 0
            TextBox8.Text = ""
            TextBox8Value = 0
            TextBox9.Text = ""
            TextBox9Value = 0
            clrcounter = 0
            ' The focused-box checks below still run after a full clear, so whichever box holds
            ' focus at that point is emptied again and sets clrcounter back to 1.
            TextBox1.Focus()
        End If
        ' On a first press only the focused box and its cached value are emptied, and clrcounter
        ' is set so that an immediate second press clears the whole sheet. When no box is focused
        ' and clrcounter is 0, the press changes nothing.
        If TextBox1.Focused = True Then
            TextBox1.Text = ""
            TextBox1Value = 0
            clrcounter = 1
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = ""
            TextBox2Value = 0
            clrcounter = 1
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = ""
            TextBox3Value = 0
            clrcounter = 1
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = ""
            TextBox4bValue = 0
            clrcounter = 1
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = ""
            TextBox5Value = 0
            clrcounter = 1
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = ""
            TextBox6Value = 0
            clrcounter = 1
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = ""
            TextBox7bValue = 0
            clrcounter = 1
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = ""
            TextBox8Value = 0
            clrcounter = 1
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = ""
            TextBox9Value = 0
            clrcounter = 1
        End If

    End Sub

    ''' <summary>
    ''' Moving to another box cancels a pending clear-all, so a clear press after a focus change
    ''' only empties the new box; each GotFocus handler below does the same.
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
        ' Setting Handled drops the key before it reaches the box. Keys that pass change only the
        ' box text, not the cached values that the save reads.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Keypad next key: moves focus from the focused box to the following one in row order, and
    ''' TextBox9 wraps round to TextBox1.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' tabstop limits each press to one move. Without it, once TextBox1 hands focus to
        ' TextBox2, the TextBox2 check further down would see that box focused and move focus on
        ' again, and the chain would carry on down the list.
        Dim tabstop As Integer = 0

        If TextBox1.Focused And tabstop = 0 Then
            TextBox2.Focus()
            tabstop = 1
        End If
        If TextBox2.Focused And tabstop = 0 Then
            TextBox3.Focus()
            tabstop = 1
        End If
        If TextBox3.Focused And tabstop = 0 Then
            TextBox4b.Focus()
            tabstop = 1
        End If
        If TextBox4b.Focused And tabstop = 0 Then
            TextBox5.Focus()
            tabstop = 1
        End If
        If TextBox5.Focused And tabstop = 0 Then
            TextBox6.Focus()
            tabstop = 1
        End If
        If TextBox6.Focused And tabstop = 0 Then
            TextBox7b.Focus()
            tabstop = 1
        End If
        If TextBox7b.Focused And tabstop = 0 Then
            TextBox8.Focus()
            tabstop = 1
        End If
        If TextBox8.Focused And tabstop = 0 Then
            TextBox9.Focus()
            tabstop = 1
        End If
        If TextBox9.Focused And tabstop = 0 Then
            TextBox1.Focus()
            tabstop = 1
        End If
    End Sub

    ''' <summary>
    ''' Saves the three sets as three rows and handles Click only. CreateDatabase runs first on
    ''' every press so the file and table exist before the inserts.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        CreateDatabase()
        ' The guard stays at 1 from here until the save finishes or fails.
        If savecounter = 0 Then
            savecounter = 1
            ' The snapshot maps boxes to rows in threes, as set, weight and reps: TextBox1 to 3,
            ' then TextBox4b to 6, then TextBox7b to 9.
            exSet1 = TextBox1Value
            exWeight1 = TextBox2Value
            exReps1 = TextBox3Value
            exSet2 = TextBox4bValue
            exWeight2 = TextBox5Value
            exReps2 = TextBox6Value
            exSet3 = TextBox7bValue
            exWeight3 = TextBox8Value
            exReps3 = TextBox9Value
            ' Date.Today has no time part, so all sets saved on one day carry the same date value.
            workout_date = Date.Today
            ' Every row gets this same fixed user name.
            user_name = "xxx"
            thisexercise = "Lying Dumbbell Curls"

            Dim MyConn As SqlCeConnection
            ' Declared outside the Try so the Finally block can reach it.
            MyConn = Nothing
            Try
                MyConn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' Three commands are used, one per set, and each has its own parameter collection.
                Dim InsCmd As SqlCeCommand = MyConn.CreateCommand
                Dim InsCmd2 As SqlCeCommand = MyConn.CreateCommand
                Dim InsCmd3 As SqlCeCommand = MyConn.CreateCommand
                ' The placeholders carry no names and bind by position, so parameters must be
                ' added in the column order user_name, date, exercise, set_number, weight, reps.
                ' The names given to the parameters are used only to set their values.
                InsCmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
                "Values (?,?,?,?,?,?)"
                InsCmd.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                InsCmd.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                InsCmd.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                InsCmd.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                InsCmd.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                InsCmd.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                InsCmd.Parameters("user_name").Value = user_name
                InsCmd.Parameters("date").Value = workout_date
                InsCmd.Parameters("exercise").Value = thisexercise
                InsCmd.Parameters("set_number").Value = exSet1
                InsCmd.Parameters("weight").Value = exWeight1
                InsCmd.Parameters("reps").Value = exReps1

                ' The connection opens only after the first command is built; it stays open for
                ' all three inserts and is closed in Finally.
                MyConn.Open()
                ' Each ExecuteNonQuery stores its row on its own, with no transaction around the
                ' three, so a failure on the second or third insert leaves the earlier rows in the
                ' table.
                InsCmd.ExecuteNonQuery()

                ' Second row, built from the second set's values and run on the connection that is
                ' already open.
                InsCmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
               "Values (?,?,?,?,?,?)"
                InsCmd2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                InsCmd2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                InsCmd2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                InsCmd2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                InsCmd2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                InsCmd2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                InsCmd2.Parameters("user_name").Value = user_name
                InsCmd2.Parameters("date").Value = workout_date
                InsCmd2.Parameters("exercise").Value = thisexercise
                InsCmd2.Parameters("set_number").Value = exSet2
                InsCmd2.Parameters("weight").Value = exWeight2
                InsCmd2.Parameters("reps").Value = exReps2
                InsCmd2.ExecuteNonQuery()

                ' Third row, built the same way from the third set's values.
                InsCmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
               "Values (?,?,?,?,?,?)"
                InsCmd3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                InsCmd3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                InsCmd3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                InsCmd3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                InsCmd3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                InsCmd3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                InsCmd3.Parameters("user_name").Value = user_name
                InsCmd3.Parameters("date").Value = workout_date
                InsCmd3.Parameters("exercise").Value = thisexercise
                InsCmd3.Parameters("set_number").Value = exSet3
                InsCmd3.Parameters("weight").Value = exWeight3
                InsCmd3.Parameters("reps").Value = exReps3
                InsCmd3.ExecuteNonQuery()
            Catch ex As SqlCeException
                ' Tell the user the sets were not stored and keep the entered values on screen.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                ' Resetting savecounter before Exit Sub lets the user press save again; Finally
                ' still runs and closes the connection.
                savecounter = 0
                Exit Sub
            Finally
                ' Close is called only when the connection reached the Open state.
                If MyConn.State = ConnectionState.Open Then
                    MyConn.Close()
                End If
            End Try

            Dim saveIt As MsgBoxResult
            ' Yes clears the sheet for more sets, No hides the form, and Cancel leaves the entered
            ' values on screen; in each case savecounter returns to 0 afterwards.
            saveIt = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If saveIt = vbYes Then
                ' Both the text and the cached values are reset, so a later save made without new
                ' entries would store zeros.
                TextBox1.Text = ""
                TextBox1Value = 0
                TextBox2.Text = ""
                TextBox2Value = 0
                TextBox3.Text = ""
                TextBox3Value = 0
                TextBox4b.Text = ""
                TextBox4bValue = 0
                TextBox5.Text = ""
                TextBox5Value = 0
                TextBox6.Text = ""
                TextBox6Value = 0
                TextBox7b.Text = ""
                TextBox7bValue = 0
                TextBox8.Text = ""
                TextBox8Value = 0
                TextBox9.Text = ""
                TextBox9Value = 0
                TextBox1.Focus()
            End If
            If saveIt = vbNo Then
                ' Hide keeps the form instance and its entered values; this path does not clear
                ' them.
                Me.Hide()
            End If
            ' Reached only after a successful save, because the failure path resets the flag
            ' itself before leaving.
            savecounter = 0
        End If
    End Sub

End Class
