' Runs a data-entry form that records three sets of one exercise, each as a set number, a weight
' and a rep count, and saves them as rows in a local SQL Server Compact database. Ten picture
' boxes act as an on-screen keypad that appends a digit to whichever of the nine text boxes has
' focus. Three more picture boxes act as a clear key, a next-field key and a save key. The keypad
' and clear handlers keep each box's Text and a matching integer field in step, and the save
' handler reads those integer fields rather than the Text. Two counters link the keys: clrcounter
' turns a repeated clear into a clear-all, and savecounter stops a second save from starting while
' one is running. The database file and its table are created on the first save when the file does
' not exist yet.
Imports System.Data.SqlServerCe

''' <summary>
''' The nine boxes map, in order, to the set_number, weight and reps columns of three rows:
''' TextBox1/2/3 for the first row, TextBox4b/5/6 for the second and TextBox7b/8/9 for the third.
''' </summary>
Public Class Good_Mornings_Sheet
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Entry point that starts the message loop with this form as its main window, so the loop
    ''' lasts until this form closes; hiding the form, as the save handler can do, does not end it.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Good_Mornings_Sheet)
    End Sub
    ''' <summary>
    ''' Integer copies of the nine boxes, written by the keypad and clear handlers whenever they
    ''' change a box's Text. The save handler builds its rows from these fields, so what gets stored
    ''' is whatever these handlers last wrote, with 0 for a box they emptied or never touched.
    ''' </summary>
    Dim textbox1Value, textbox2Value, textbox3Value, textbox4bValue, textbox5Value, textbox6Value, textbox7bValue, textbox8Value, textbox9Value As Integer
    ''' <summary>
    ''' Holds 1 right after the clear key has emptied the focused box; a second clear press while it
    ''' is still 1 empties every box. Any digit key and any box gaining focus set it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while PictureBox13_Clicked is saving; it goes back to 0 after the closing prompt or
    ''' when a SqlCeException is caught, and a save tap that finds it at 1 does nothing.
    ''' </summary>
    Dim savecounter As Integer = 0
 
    ''' <summary>
    ''' Unlike the other menu handlers, which reuse the form held in formTracker, this one closes
    ''' any existing wizard and shows a newly created one, then keeps the new reference so the next
    ''' click can close it in turn.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub
    ''' <summary>
    ''' Shows the shaping form, creating it only when formTracker holds no reference yet; later
    ''' clicks show that same instance again rather than a new one.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub
    ''' <summary>
    ''' Reuses formTracker.frmanatomy whenever it is set, so whatever state that form was left in is
    ''' still there when it is shown again.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub

    ''' <summary>
    ''' The wts form is created on first use and kept in formTracker.frmwts for every later click.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub
    ''' <summary>
    ''' A reference that is not Nothing is shown as it is; this handler never replaces or closes it.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub
    ''' <summary>
    ''' Same create-once, show-many pattern, held in formTracker.frmexDemos.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub

    ''' <summary>
    ''' formTracker.frmMuscleGain holds a musclegain instance, created here on the first click only.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' Getting_Started is shown from the instance kept in formTracker, created on the first click.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started
        End If
        formTracker.frmGetting_Started.Show()
    End Sub

    ''' <summary>
    ''' Faqs form, created once and shown again on each later click.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs
        End If
        formTracker.frmFaqs.Show()
    End Sub

    ''' <summary>
    ''' Saving_and_Viewing_Workouts form, kept in formTracker after the first click so later clicks
    ''' bring back the same window.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub
  
    ''' <summary>
    ''' Puts the caret in the first box so keypad taps go to TextBox1 before the user picks a box;
    ''' with no box focused, every digit handler leaves all nine boxes unchanged.
    ''' </summary>
    Private Sub Good_Mornings_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Creates the database file and its one table on the first save; when the file already exists
    ''' it does nothing, and it neither checks for nor creates the table in that case.
    ''' </summary>
    Private Sub CreateDatabase()
        ' Device path under My Documents; the save handler opens the same file through its own
        ' connection string.
        Dim dbase As String = "\My Documents\pww_dbase.sdf"
        If IO.File.Exists(dbase) = False Then
            ' SqlCeEngine writes an empty database file at the connection string's path and is
            ' disposed before a connection opens that new file.
            Dim engine As SqlCeEngine = New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            engine.Dispose()
            Dim conn As SqlCeConnection = New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                conn.Open()
                ' exercise_id is an identity that starts at 0 and steps by 1, so the first saved
                ' row gets id 0. The inserts leave out exercise_id and comment, so the engine
                ' numbers each row and comment stays null.
                Dim sql As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1)" & _
                                    " Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35)," & _
                                    "set_number int,weight int,reps int,comment nchar(255))"
                Dim cmd As SqlCeCommand = New SqlCeCommand(sql, conn)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()
            Finally
                ' Finally closes the connection even when CREATE TABLE throws; the exception still
                ' reaches the caller, and since the file now exists, later calls skip the whole
                ' block.
                conn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keypad key for digit 1, also handling DoubleClick so that two quick taps enter two digits
    ''' rather than one. It appends the digit to the focused box, and comparing that Text with 10000
    ''' converts it to a number. Anything above 10000 restarts the box at the single digit: "1000"
    ''' becomes "10001", which is over the limit, so the box shows "1". Values up to 10000 are kept
    ''' as typed.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit press cancels a pending clear-all, so the next clear key empties only the
        ' focused box.
        clrcounter = 0
        If TextBox1.Focused = True Then
            ' Both operands are strings, so + joins them; an empty box becomes just "1".
            TextBox1.Text = TextBox1.Text + "1"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' Stores the parsed value in the field the save handler reads, keeping it equal to
            ' what the box shows.
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        ' Only one box holds focus at a time, so at most one of these nine blocks changes anything
        ' on a tap.
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "1"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "1"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "1"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "1"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "1"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "1"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Digit 2 key on the same scheme: "999" becomes "9992" and is kept, while "5000" becomes
    ''' "50002", which is above 10000, so the box restarts as "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "2"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "2"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "2"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "2"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "2"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "2"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "2"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Digit 3 key: "100" becomes "1003" and stays, while "1000" becomes "10003" and resets to "3".
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "3"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "3"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "3"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "3"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "3"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "3"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "3"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Digit 4 key: "250" becomes "2504" and stays, while "2500" becomes "25004" and resets to "4".
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "4"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "4"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "4"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "4"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "4"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "4"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "4"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Digit 5 key: "10" becomes "105", while "9999" becomes "99995" and resets to "5".
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "5"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "5"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "5"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "5"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "5"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "5"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "5"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Digit 6 key: "1" becomes "16", while "1500" becomes "15006" and resets to "6".
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "6"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "6"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "6"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "6"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "6"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "6"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "6"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Digit 7 key: "300" becomes "3007", while "3000" becomes "30007" and resets to "7".
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "7"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "7"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "7"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "7"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "7"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "7"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "7"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Digit 8 key: even a box at the limit, "10000", becomes "100008" and restarts as "8".
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "8"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "8"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "8"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "8"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "8"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "8"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "8"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Digit 9 key: "999" becomes "9999" and stays, while "9999" becomes "99999" and resets to "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "9"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "9"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "9"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "9"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "9"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "9"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "9"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Digit 0 key, where the limit is reached exactly: "1000" becomes "10000", which is not above
    ''' 10000 and is kept, while "1001" becomes "10010" and resets to "0". An empty box becomes "0"
    ''' and stores 0, and a later "5" makes the text "05" with a stored value of 5.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "0"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "0"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "0"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "0"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "0"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "0"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "0"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
  
    ''' <summary>
    ''' Two-stage clear key. A first press empties only the focused box and its field and sets
    ''' clrcounter to 1. A second press with no digit tap or focus change in between finds
    ''' clrcounter at 1 and empties all nine boxes and fields.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' After the clear-all, TextBox1 has focus, so its block further down also runs, clears the
        ' already empty box and leaves clrcounter at 1; a further press therefore clears every box
        ' again.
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
        ' The per-box clear runs on every press, including right after a clear-all; at most one of
        ' these blocks matches.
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
    ''' Moving to any box cancels a pending clear-all, so a clear in one box followed by a clear in
    ''' another empties each box in turn without wiping the rest.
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
        ' Char comparison is by character code, so only '0' through '9' pass the range test, and
        ' Char.IsControl lets backspace and other control keys through; Handled = True drops any
        ' other key before it reaches the box.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next-field key that moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9,
    ''' then wraps from 9 back to 1; with no box focused, nothing moves.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' x records that focus has already moved on this press. Without it, the If for the box
        ' just focused would also match: starting in TextBox1, focus would run through every box
        ' and land back on TextBox1.
        Dim x As Integer = 0
        If TextBox1.Focused = True And x = 0 Then
            TextBox2.Focus()
            x = 1
        End If
        If TextBox2.Focused = True And x = 0 Then
            TextBox3.Focus()
            x = 1
        End If

        If TextBox3.Focused = True And x = 0 Then
            TextBox4b.Focus()
            x = 1
        End If

        If TextBox4b.Focused = True And x = 0 Then
            TextBox5.Focus()
            x = 1
        End If
        If TextBox5.Focused = True And x = 0 Then
            TextBox6.Focus()
            x = 1
        End If
        If TextBox6.Focused = True And x = 0 Then
            TextBox7b.Focus()
            x = 1
        End If
        If TextBox7b.Focused = True And x = 0 Then
            TextBox8.Focus()
            x = 1
        End If
        If TextBox8.Focused = True And x = 0 Then
            TextBox9.Focus()
            x = 1
        End If
        If TextBox9.Focused = True And x = 0 Then
            TextBox1.Focus()
            x = 1
        End If
    End Sub
#Region "Database"
    ''' <summary>
    ''' Per-save copies of the three sets and of the columns the three rows share; they are filled
    ''' at the start of PictureBox13_Clicked and used by all three inserts.
    ''' </summary>
    Dim exSet1, exWeight1, exReps1, exSet2, exWeight2, exReps2, exSet3, exWeight3, exReps3 As Integer
    Dim workout_date As Date
    Dim user_name, thisexercise As String
    
#End Region

    ''' <summary>
    ''' Saves the three sets as three rows of workout_ppc, then asks whether more sets follow. Yes
    ''' empties the boxes for fresh entry, No hides the form, and Cancel leaves the entered values
    ''' on screen.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Runs before the guard and outside the Try, so the file exists before any insert, and an
        ' exception while creating it is not handled by the Catch below.
        CreateDatabase()
       
        ' Re-entry guard: savecounter is set at once and cleared again at the end or in the Catch.
        If savecounter = 0 Then
            savecounter = 1
            ' The cached fields are already Integer, so CType copies them unchanged; an empty or
            ' untouched box gives 0, and all three rows are written even when their boxes were
            ' left blank.
            exSet1 = CType(textbox1Value, Integer)
            exWeight1 = CType(textbox2Value, Integer)
            exReps1 = CType(textbox3Value, Integer)
            exSet2 = CType(textbox4bValue, Integer)
            exWeight2 = CType(textbox5Value, Integer)
            exReps2 = CType(textbox6Value, Integer)
            exSet3 = CType(textbox7bValue, Integer)
            exWeight3 = CType(textbox8Value, Integer)
            exReps3 = CType(textbox9Value, Integer)
            ' Date.Today has no time part, so sets saved on the same day share one date value.
            workout_date = Date.Today
            ' Every row gets this fixed user name and the exercise name below; neither is read
            ' from the form.
            user_name = "xxx"
            thisexercise = "Good Mornings"

            Dim conn As SqlCeConnection = Nothing
            Try
                conn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' The three commands share one connection, which is opened once before the first
                ' insert and stays open for the other two.
                Dim cmd As SqlCeCommand = conn.CreateCommand()
                Dim cmd1 As SqlCeCommand = conn.CreateCommand()
                Dim cmd2 As SqlCeCommand = conn.CreateCommand()
                ' The ? markers are positional, so the parameters must be added in the same order
                ' as the column list; their names serve only to look them up when the values are
                ' set.
                cmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The sizes 30 and 35 match the nchar columns created in CreateDatabase.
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
                ' Open comes after the first command is fully set up and before any
                ' ExecuteNonQuery.
                conn.Open()
                cmd.ExecuteNonQuery()

                ' Second row, same statement filled from exSet2, exWeight2 and exReps2. Each
                ' insert runs on its own, so if this or the third one throws, rows already written
                ' stay in the table while the error message is shown.
                cmd1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmd1.Parameters("user_name").Value = user_name
                cmd1.Parameters("date").Value = workout_date
                cmd1.Parameters("exercise").Value = thisexercise
                cmd1.Parameters("set_number").Value = exSet2
                cmd1.Parameters("weight").Value = exWeight2
                cmd1.Parameters("reps").Value = exReps2
                cmd1.ExecuteNonQuery()

                ' Third row, filled from exSet3, exWeight3 and exReps3.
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
                cmd2.Parameters("set_number").Value = exSet3
                cmd2.Parameters("weight").Value = exWeight3
                cmd2.Parameters("reps").Value = exReps3
                cmd2.ExecuteNonQuery()

            Catch exp As SqlCeException
                ' Shows the engine's message, clears savecounter so the user can tap save again,
                ' and leaves before the follow-up prompt; the Finally block still runs on the way
                ' out.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & exp.Message, MsgBoxStyle.Critical, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' State is checked because the exception may occur either before or after Open.
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
            End Try

            ' The prompt names the exercise and offers Yes, No and Cancel; each answer falls
            ' through to reset savecounter below.
            Dim result As MsgBoxResult = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If result = MsgBoxResult.Yes Then
                ' Yes clears every box and its cached field and returns focus to TextBox1, so the
                ' next group of sets starts from empty input.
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
            If result = MsgBoxResult.No Then
                ' Hide keeps the form instance and any values still in its boxes; it does not
                ' close or dispose the form.
                Me.Hide()
            End If
            ' Reached after any of the three answers, so the next tap on the save key starts a new
            ' save.
            savecounter = 0
        End If
    End Sub

End Class
