' Collects three sets of set number, weight and reps for seated leg tucks through an on-screen
' keypad and saves them as three rows in a local SQL Server Compact database. Nine text boxes, in
' three groups of three, take digits from the picture-box keypad handlers, which append to
' whichever box has focus and copy the resulting number into a matching Integer field. A next key
' moves focus through the boxes in a fixed order. A clear key empties one box, or all of them when
' pressed twice running, and clrcounter carries that state between clicks. The save handler first
' makes sure the database file exists, then copies the nine cached integers into the per-set
' fields and inserts them with parameterized commands, while a few menu handlers open other forms
' through references kept outside this class.
Imports System.Data.SqlServerCe
Imports System.Data.SqlClient
Imports System.Data

''' <summary>
''' The constructor calls InitializeComponent, which creates the text boxes, picture boxes and menu
''' items that every handler below reads or changes, so it must run before any of them fire.
''' </summary>
Public Class Seated_Leg_Tucks_Sheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clear-key state. A value of 1 means the last keypad action cleared a single box, so the next
    ''' clear press wipes every box. Any digit press or any box gaining focus puts it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Save guard. It is 1 from the start of a save until the closing question has been answered,
    ''' and a save click that finds it at 1 does nothing. A database error also returns it to 0, so
    ''' the user can try again.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' Written to the user_name column of each inserted row. That column is declared nchar(30) in
    ''' CreateDatabase.
    ''' </summary>
    Dim user_name As String
    ''' <summary>
    ''' Filled with Date.Today at save time, so all three rows carry the current day at midnight
    ''' rather than the exact moment of saving.
    ''' </summary>
    Dim workout_date As Date
    ''' <summary>
    ''' Exercise label written to each row's exercise column, an nchar(35), and shown in both save
    ''' messages.
    ''' </summary>
    Dim thisexercise As String
    ''' <summary>
    ''' Snapshot of the nine keypad values taken when saving. Suffixes 1, 2 and 3 pick which of the
    ''' three inserted rows a value goes to, and each row takes a set number, a weight and a rep
    ''' count.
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

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, this one closes any wizard already open and builds a new one
    ''' before showing it. A form shown with Show is disposed when closed and cannot be shown again,
    ''' so the reference is replaced after Close.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard()
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard()
        End If
        frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Creates the form on first use and shows the same instance on later calls; the reference it
    ''' tests is declared outside this class. The handlers that follow use the same
    ''' create-if-Nothing-then-show steps for their own forms.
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
            frmMuscleGain = New musclegain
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
    ''' Puts focus in the first box as the form loads, so the keypad has a target box from the
    ''' start; every digit handler acts only on the box that reports focus.
    ''' </summary>
    Private Sub Seated_Leg_Tucks_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Creates the database file and its Workout_ppc table, but only when the file is missing. An
    ''' existing file is assumed to hold the table already and is left untouched. The save handler
    ''' calls this at the start of every save.
    ''' </summary>
    Private Sub CreateDatabase()
        Dim objConn As SqlCeConnection
        Dim sSQL As String

        ' The whole body hangs on this existence check, so once the file exists each later call
        ' costs a single file lookup.
        If System.IO.File.Exists("\My Documents\pww_dbase.sdf") = False Then
            ' This will create a new database
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            ' CreateDatabase writes an empty database file. The engine is disposed before a
            ' connection is opened on the same file.
            engine.CreateDatabase()
            engine.Dispose()

            objConn = New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")

            ' Open the database
            Try
                ' No Catch here, so an error from Open or the CREATE TABLE propagates to the
                ' caller, and Finally still closes the connection first.
                objConn.Open()

                ' Create the Workout_ppc table
                sSQL = "CREATE TABLE Workout_ppc " & _
                       ("(exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
                       "user_name nchar(30)," & _
                       "date datetime," & _
                       "exercise nchar(35)," & _
                       "set_number int," & _
                       "weight int," & _
                       "reps int," & _
                       "comment nchar(255))")

                ' In the statement built above, exercise_id is IDENTITY(0,1), so the first row
                ' ever inserted gets 0 and each later row one more. The other columns carry no NOT
                ' NULL, which lets the save leave comment out of its column list.
                Dim cmdTable As New SqlCeCommand(sSQL, objConn)
                cmdTable.CommandType = CommandType.Text
                ' ExecuteNonQuery runs the table creation; the table is the only object this
                ' method defines.
                cmdTable.ExecuteNonQuery()


            Finally
                ' Close the database connection
                objConn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Integer copies of the nine boxes, in box order: set, weight and reps for the first set (1,
    ''' 2, 3), then the second (4b, 5, 6) and the third (7b, 8, 9). The keypad, clear and post-save
    ''' handlers write them, and the save reads these fields rather than the box text.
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
    ''' Keypad key 1, also bound to double-click so a quick second tap still enters a digit. Each
    ''' block appends to its box only while that box has focus, and only one control holds focus at
    ''' a time. clrcounter goes to 0 first, so a later clear press again clears only one box.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        clrcounter = 0
        ' Focused is read at click time. A picture box does not take focus when clicked, so the
        ' box the user was filling keeps it.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The box text is compared with the number 10000 through Visual Basic's implicit
            ' conversion. A result above 10000 is replaced by the pressed digit alone: 1000
            ' followed by 1 gives 10001, which exceeds the limit, so the box shows 1.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' After the limit check the text is at most 10000, so converting it into the Integer
            ' field stays far inside Integer range.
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

        ' TextBox4b opens the second set's group; the append, limit and copy steps are the same as
        ' for the first three boxes.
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
    ''' Keypad key 2, with the same per-box steps as key 1 but appending and falling back to 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
            ' An empty box becomes 2. A box holding 5000 becomes 50002, which is above 10000, so
            ' it restarts at 2.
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
    ''' Keypad key 3, with the same per-box steps as key 1 but appending and falling back to 3.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
            ' 999 followed by 3 gives 9993, which is kept. 9999 followed by 3 gives 99993, so the
            ' box restarts at 3.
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
    ''' Keypad key 4, with the same per-box steps as key 1 but appending and falling back to 4.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "4"
            ' 1234 followed by 4 gives 12344, which is above 10000, so the box becomes 4 and the
            ' field holds 4.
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
    ''' Keypad key 5, with the same per-box steps as key 1 but appending and falling back to 5.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "5"
            ' A box showing 0 becomes the text 05. That converts to 5 for both the comparison and
            ' the field, while the box keeps showing the leading zero.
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
    ''' Keypad key 6, with the same per-box steps as key 1 but appending and falling back to 6.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "6"
            ' 600 followed by 6 gives 6006, which is under the limit, so the box keeps it and the
            ' field becomes 6006.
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
    ''' Keypad key 7, with the same per-box steps as key 1 but appending and falling back to 7.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "7"
            ' Any four-digit value followed by 7 is above 10000, so a fifth digit always restarts
            ' the box at 7.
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
    ''' Keypad key 8, with the same per-box steps as key 1 but appending and falling back to 8.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "8"
            ' 80 followed by 8 gives 808, which is kept; three more presses of 8 would reach
            ' 808888 and restart at 8.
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
    ''' Keypad key 9, with the same per-box steps as key 1 but appending and falling back to 9.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "9"
            ' 1111 followed by 9 gives 11119, which is above 10000, so the box becomes 9.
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
    ''' Keypad key 0. Appending 0 multiplies the value by ten, which makes 10000 the one five-digit
    ''' result that survives the check: 1000 becomes 10000 and stays, while 1001 becomes 10010 and
    ''' is replaced.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "0"
            If TextBox1.Text > 10000 Then
                ' The fallback text is 0, so the box shows 0 rather than going empty, and its
                ' field becomes 0.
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
    ''' Clear key. The first press empties the focused box and sets clrcounter to 1. A second press
    ''' with no digit press or focus change in between finds clrcounter at 1, wipes all nine boxes
    ''' and their fields, and sends focus back to the first box.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick

        ' The all-boxes branch is checked before the single-box blocks, and those blocks still run
        ' afterwards on whichever box then reports focus.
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

            ' Reset before focus moves; the GotFocus handlers also set it to 0 when a different
            ' box receives focus.
            clrcounter = 0
            TextBox1.Focus()
        End If

        ' Emptying a single box sets up the double press: clrcounter 1 tells the next clear press
        ' to wipe every box.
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
    ''' Moving into any box cancels a pending double-press clear, so a clear press after a focus
    ''' change again empties only one box.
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
        ' A character is blocked when it lies outside 0 to 9 and Char.IsControl is false, so
        ' backspace, which is a control character, still reaches the box. Setting Handled keeps
        ' the box from inserting the character. Typed digits change only the box text, while the
        ' Integer fields read by the save are written by the keypad, clear and post-save handlers.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Next key: moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and wraps
    ''' from 9 back to 1.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        Dim reset As Integer

        ' reset records that focus has already moved during this click. Without it, focusing
        ' TextBox2 would make the next check true as well, and focus could run on through every
        ' later box and back to the first.
        reset = 0
        ' And evaluates both operands here; when no box has focus, none of the checks pass and
        ' nothing moves.
        If TextBox1.Focused = True And reset = 0 Then
            TextBox2.Focus()
            reset = 1
        End If
        If TextBox2.Focused = True And reset = 0 Then
            TextBox3.Focus()
            reset = 1
        End If
        If TextBox3.Focused = True And reset = 0 Then
            TextBox4b.Focus()
            reset = 1
        End If
        If TextBox4b.Focused = True And reset = 0 Then
            TextBox5.Focus()
            reset = 1
        End If
        If TextBox5.Focused = True And reset = 0 Then
            TextBox6.Focus()
            reset = 1
        End If
        If TextBox6.Focused = True And reset = 0 Then
            TextBox7b.Focus()
            reset = 1
        End If
        If TextBox7b.Focused = True And reset = 0 Then
            TextBox8.Focus()
            reset = 1
        End If
        If TextBox8.Focused = True And reset = 0 Then
            TextBox9.Focus()
            reset = 1
        End If
        If TextBox9.Focused = True And reset = 0 Then
            TextBox1.Focus()
            reset = 1
        End If

    End Sub

    ''' <summary>
    ''' Save key. It makes sure the database exists, snapshots the nine cached values into three
    ''' sets, inserts one row per set, and then asks whether more sets will follow.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        Dim result As Microsoft.VisualBasic.MsgBoxResult


        ' Called outside the Try below, so an error while creating the file or table does not
        ' reach this method's SqlCeException message box.
        CreateDatabase()
        ' Only a click that finds savecounter at 0 saves anything. It is set to 1 at once, so the
        ' guard covers everything up to the final question.
        If savecounter = 0 Then
            savecounter = 1
            ' Row 1 takes boxes 1 to 3, row 2 boxes 4b to 6 and row 3 boxes 7b to 9. A box left
            ' untouched by the keypad since the last clear saves as 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today has no time part, so every save made on the same day writes the same date
            ' value.
            workout_date = Date.Today
            Dim objConn As SqlCeConnection
            Dim saveDate As Date = workout_date
            ' Every row saved from this form gets this fixed user name.
            user_name = "xxx"
            thisexercise = "Seated Leg Tucks"
            objConn = Nothing
            Try
                objConn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' Three commands from one connection, one per set. Each command keeps its own
                ' parameter collection, so the three parameter sets never overwrite one another.
                Dim cmdSet1 As SqlCeCommand = objConn.CreateCommand()
                Dim cmdSet2 As SqlCeCommand = objConn.CreateCommand()
                Dim cmdSet3 As SqlCeCommand = objConn.CreateCommand()

                ' The ? placeholders are bound by position, so the parameters must be added in the
                ' same order as the column list. Their names serve only to look them up for the
                ' Value assignments below.
                cmdSet1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' Sizes 30 and 35 match the nchar widths that CreateDatabase declares for
                ' user_name and exercise.
                cmdSet1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmdSet1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmdSet1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdSet1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdSet1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdSet1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmdSet1.Parameters("user_name").Value = user_name
                cmdSet1.Parameters("date").Value = workout_date
                cmdSet1.Parameters("exercise").Value = thisexercise
                cmdSet1.Parameters("set_number").Value = exSet1
                cmdSet1.Parameters("weight").Value = exWeight1
                cmdSet1.Parameters("reps").Value = exReps1
                ' The connection opens here, after the first command is fully prepared. The second
                ' and third commands reuse it while it stays open.
                objConn.Open()
                ' Inserts the first set's row; exercise_id comes from the identity column.
                cmdSet1.ExecuteNonQuery()

                cmdSet2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmdSet2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmdSet2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmdSet2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdSet2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdSet2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdSet2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmdSet2.Parameters("user_name").Value = user_name
                cmdSet2.Parameters("date").Value = workout_date
                cmdSet2.Parameters("exercise").Value = thisexercise
                cmdSet2.Parameters("set_number").Value = exSet2
                cmdSet2.Parameters("weight").Value = exWeight2
                cmdSet2.Parameters("reps").Value = exReps2
                ' Runs on the same open connection, since nothing closes or reopens it between
                ' inserts.
                cmdSet2.ExecuteNonQuery()

                cmdSet3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmdSet3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmdSet3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmdSet3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdSet3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdSet3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdSet3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmdSet3.Parameters("user_name").Value = user_name
                cmdSet3.Parameters("date").Value = workout_date
                cmdSet3.Parameters("exercise").Value = thisexercise
                cmdSet3.Parameters("set_number").Value = exSet3
                cmdSet3.Parameters("weight").Value = exWeight3
                cmdSet3.Parameters("reps").Value = exReps3
                ' Third and last row, whose identity value comes after those of the first two
                ' rows.
                cmdSet3.ExecuteNonQuery()
            Catch ex As SqlCeException
                ' A database error shows the message, returns savecounter to 0 so the user can try
                ' again, and leaves before the follow-up question. Finally still runs before the
                ' method exits.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Critical, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' The state check covers a failure raised before Open ran, when the connection
                ' never opened.
                If objConn.State = ConnectionState.Open Then
                    objConn.Close()
                End If
            End Try

            ' YesNoCancel gives three outcomes, and the rows are already saved in each. Yes
            ' empties the boxes for another entry, No hides the form, and Cancel leaves the
            ' entries on screen.
            result = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If result = MsgBoxResult.Yes Then  ' User chose Yes.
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
                ' Focus returns to the first box so the keypad can start the next entry at once.
                TextBox1.Focus()
            End If
            If result = MsgBoxResult.No Then    ' User chose No.
                ' Hide keeps the form instance and its box contents; nothing on this path clears
                ' the boxes or fields.
                Me.Hide()
            End If

            ' Released only after the question is answered, so another save can start only once
            ' this one has fully finished.
            savecounter = 0
        End If
    End Sub

End Class
