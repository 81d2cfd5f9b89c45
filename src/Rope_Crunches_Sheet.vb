' Records three sets of one exercise, each a set number, weight and reps, typed on a nine-box
' sheet, and saves them as rows of a SQL Server CE database. Picture boxes act as an on-screen
' keypad. Each digit key appends to whichever box holds focus and copies the box's number into a
' matching integer field. A clear key empties one box or, on a second press in a row, all of them,
' and a tab key moves focus through the boxes in a fixed loop. The save key makes sure the
' database file and table exist, copies the nine fields into row values, inserts one row per set,
' and then asks whether to clear the sheet or hide the form; clrcounter and savecounter carry
' state between these handlers.
Imports System.Data.SqlServerCe

Public Class Rope_Crunches_Sheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Integer copies of the nine boxes. Boxes 1-3 are the set number, weight and reps of the first
    ''' set, 4b-6 of the second and 7b-9 of the third, as the save handler maps them. Only the
    ''' keypad, clear and save handlers write these fields, and the save reads them rather than the
    ''' boxes' Text, so each stays 0 until a keypad digit lands in its box.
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
    ''' 1 after a clear press has emptied the focused box, which makes the next clear press empty
    ''' every box. Any digit press, or any box gaining focus, sets it back to 0 and so cancels the
    ''' pending clear-all.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' 1 while a save is running and 0 otherwise; a save press that finds it at 1 does nothing. The
    ''' failure path and the normal end of the save both return it to 0.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' Row values for the database insert. They are filled just before the inserts and used only by
    ''' the save handler.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As Date
    Dim thisexercise As String
    ''' <summary>
    ''' One set-number, weight and reps triple per set, copied from boxes 1-3, 4b-6 and 7b-9 in that
    ''' order.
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

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Main "
    ''' <summary>
    ''' Entry point that runs the message loop with this sheet as the main form, so closing the
    ''' sheet ends the loop.
    ''' </summary>
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Rope_Crunches_Sheet)
    End Sub
#End Region
#Region " Menu "
    ''' <summary>
    ''' Unlike the other menu handlers, this one always shows a fresh wizard. An open instance is
    ''' closed and its reference replaced before Show, so this menu never leaves two wizards open.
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
    ''' Keeps one instance per form in formTracker, creating it only on first use and showing the
    ''' same instance after that; the menu handlers below follow the same create-once pattern for
    ''' their own forms.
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

#End Region

    ''' <summary>
    ''' Puts focus on the first box at start. Every keypad, clear and tab branch acts only on a
    ''' focused box, so with no box focused those keys would do nothing.
    ''' </summary>
    Private Sub Rope_Crunches_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Creates the database file and its Workout_ppc table only when the file is missing. An
    ''' existing file is used as it stands, and no check is made that it holds the table.
    ''' </summary>
    Private Sub CreateDatabase()
        If IO.File.Exists("\My Documents\pww_dbase.sdf") = False Then
            Dim Engine As SqlCeEngine
            ' SqlCeEngine only makes the empty file; the table is added afterwards through a
            ' separate connection.
            Engine = New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            Engine.CreateDatabase()
            Engine.Dispose()
            Dim testCon As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            ' Finally closes the connection even when CREATE TABLE throws; the exception itself
            ' still goes on to the caller.
            Try
                testCon.Open()

                ' exercise_id starts at 0 and rises by 1 with each row. The save handler never
                ' fills the comment column, so rows written from this sheet leave it null.
                Dim table_query As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT " & _
                                           "NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight " & _
                                           "int,reps int,comment nchar(255))"
                Dim cmd As New SqlCeCommand(table_query, testCon)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()
            Finally
                testCon.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 1. At most one box holds focus, so at most one branch runs. That branch appends
    ''' the digit, restarts the box at the digit alone once the number passes 10000, and stores the
    ''' result in the box's field. For example "1000" becomes "10001", which is over 10000, so the
    ''' box shows "1" and the field holds 1.
    ''' </summary>
    Private Sub PictureBox1_Clicked( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit press cancels a pending clear-all, so the next clear press empties only the
        ' focused box again.
        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text += "1"
            ' The string is compared with 10000 as a number through late-bound conversion, which
            ' compiles only with Option Strict off. After this line the box holds at most 10000.
            If TextBox1.Text > 10000 Then TextBox1.Text = "1"
            ' Refreshes the field from the box's whole text. Digits typed straight into the box
            ' therefore reach the field only when a keypad digit follows them.
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "1"
            If TextBox2.Text > 10000 Then TextBox2.Text = "1"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "1"
            If TextBox3.Text > 10000 Then TextBox3.Text = "1"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "1"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "1"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "1"
            If TextBox5.Text > 10000 Then TextBox5.Text = "1"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "1"
            If TextBox6.Text > 10000 Then TextBox6.Text = "1"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "1"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "1"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "1"
            If TextBox8.Text > 10000 Then TextBox8.Text = "1"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "1"
            If TextBox9.Text > 10000 Then TextBox9.Text = "1"
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Keypad digit 2, with the same append, wrap and store steps as digit 1. For example "5000"
    ''' followed by 2 is 50002, which is over the limit, so the box restarts at "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text += "2"
            If TextBox1.Text > 10000 Then TextBox1.Text = "2"
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "2"
            If TextBox2.Text > 10000 Then TextBox2.Text = "2"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "2"
            If TextBox3.Text > 10000 Then TextBox3.Text = "2"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "2"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "2"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "2"
            If TextBox5.Text > 10000 Then TextBox5.Text = "2"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "2"
            If TextBox6.Text > 10000 Then TextBox6.Text = "2"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "2"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "2"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "2"
            If TextBox8.Text > 10000 Then TextBox8.Text = "2"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "2"
            If TextBox9.Text > 10000 Then TextBox9.Text = "2"
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Keypad digit 3, built the same way. "3333" followed by 3 gives 33333, so the box falls back
    ''' to "3", while "333" followed by 3 gives 3333 and stays.
    ''' </summary>
    Private Sub PictureBox3_Clicked( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text += "3"
            If TextBox1.Text > 10000 Then TextBox1.Text = "3"
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "3"
            If TextBox2.Text > 10000 Then TextBox2.Text = "3"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "3"
            If TextBox3.Text > 10000 Then TextBox3.Text = "3"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "3"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "3"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "3"
            If TextBox5.Text > 10000 Then TextBox5.Text = "3"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "3"
            If TextBox6.Text > 10000 Then TextBox6.Text = "3"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "3"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "3"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "3"
            If TextBox8.Text > 10000 Then TextBox8.Text = "3"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "3"
            If TextBox9.Text > 10000 Then TextBox9.Text = "3"
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Keypad digit 4, built the same way. "2500" followed by 4 gives 25004, so the box restarts at
    ''' "4"; "250" followed by 4 gives 2504, which is kept.
    ''' </summary>
    Private Sub PictureBox4_Clicked( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text += "4"
            If TextBox1.Text > 10000 Then TextBox1.Text = "4"
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "4"
            If TextBox2.Text > 10000 Then TextBox2.Text = "4"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "4"
            If TextBox3.Text > 10000 Then TextBox3.Text = "4"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "4"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "4"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "4"
            If TextBox5.Text > 10000 Then TextBox5.Text = "4"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "4"
            If TextBox6.Text > 10000 Then TextBox6.Text = "4"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "4"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "4"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "4"
            If TextBox8.Text > 10000 Then TextBox8.Text = "4"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "4"
            If TextBox9.Text > 10000 Then TextBox9.Text = "4"
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Keypad digit 5, built the same way. An empty box becomes "5", "15" becomes "155", and "1555"
    ''' becomes "15555", which is over 10000 and drops back to "5".
    ''' </summary>
    Private Sub PictureBox5_Clicked( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text += "5"
            If TextBox1.Text > 10000 Then TextBox1.Text = "5"
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "5"
            If TextBox2.Text > 10000 Then TextBox2.Text = "5"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "5"
            If TextBox3.Text > 10000 Then TextBox3.Text = "5"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "5"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "5"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "5"
            If TextBox5.Text > 10000 Then TextBox5.Text = "5"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "5"
            If TextBox6.Text > 10000 Then TextBox6.Text = "5"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "5"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "5"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "5"
            If TextBox8.Text > 10000 Then TextBox8.Text = "5"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "5"
            If TextBox9.Text > 10000 Then TextBox9.Text = "5"
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Keypad digit 6, built the same way. Four digits already in a box make any fifth digit exceed
    ''' 10000 except "1000" followed by 0, so this key always restarts a four-digit box at "6".
    ''' </summary>
    Private Sub PictureBox6_Clicked( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text += "6"
            If TextBox1.Text > 10000 Then TextBox1.Text = "6"
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "6"
            If TextBox2.Text > 10000 Then TextBox2.Text = "6"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "6"
            If TextBox3.Text > 10000 Then TextBox3.Text = "6"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "6"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "6"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "6"
            If TextBox5.Text > 10000 Then TextBox5.Text = "6"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "6"
            If TextBox6.Text > 10000 Then TextBox6.Text = "6"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "6"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "6"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "6"
            If TextBox8.Text > 10000 Then TextBox8.Text = "6"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "6"
            If TextBox9.Text > 10000 Then TextBox9.Text = "6"
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Keypad digit 7, built the same way. "12" followed by 7 gives "127", and the field holds 127.
    ''' </summary>
    Private Sub PictureBox7_Clicked( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text += "7"
            If TextBox1.Text > 10000 Then TextBox1.Text = "7"
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "7"
            If TextBox2.Text > 10000 Then TextBox2.Text = "7"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "7"
            If TextBox3.Text > 10000 Then TextBox3.Text = "7"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "7"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "7"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "7"
            If TextBox5.Text > 10000 Then TextBox5.Text = "7"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "7"
            If TextBox6.Text > 10000 Then TextBox6.Text = "7"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "7"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "7"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "7"
            If TextBox8.Text > 10000 Then TextBox8.Text = "7"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "7"
            If TextBox9.Text > 10000 Then TextBox9.Text = "7"
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Keypad digit 8, built the same way. "999" followed by 8 gives 9998, which is under the limit
    ''' and stays.
    ''' </summary>
    Private Sub PictureBox8_Clicked( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text += "8"
            If TextBox1.Text > 10000 Then TextBox1.Text = "8"
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "8"
            If TextBox2.Text > 10000 Then TextBox2.Text = "8"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "8"
            If TextBox3.Text > 10000 Then TextBox3.Text = "8"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "8"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "8"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "8"
            If TextBox5.Text > 10000 Then TextBox5.Text = "8"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "8"
            If TextBox6.Text > 10000 Then TextBox6.Text = "8"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "8"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "8"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "8"
            If TextBox8.Text > 10000 Then TextBox8.Text = "8"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "8"
            If TextBox9.Text > 10000 Then TextBox9.Text = "8"
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Keypad digit 9, built the same way. "9999" followed by 9 gives 99999, so the box shows "9"
    ''' again.
    ''' </summary>
    Private Sub PictureBox9_Clicked( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text += "9"
            If TextBox1.Text > 10000 Then TextBox1.Text = "9"
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "9"
            If TextBox2.Text > 10000 Then TextBox2.Text = "9"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "9"
            If TextBox3.Text > 10000 Then TextBox3.Text = "9"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "9"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "9"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "9"
            If TextBox5.Text > 10000 Then TextBox5.Text = "9"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "9"
            If TextBox6.Text > 10000 Then TextBox6.Text = "9"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "9"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "9"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "9"
            If TextBox8.Text > 10000 Then TextBox8.Text = "9"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "9"
            If TextBox9.Text > 10000 Then TextBox9.Text = "9"
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Keypad digit 0. On an empty box it leaves "0", and a later digit gives text such as "05",
    ''' which the field stores as 5. "1000" followed by 0 gives 10000, which is not over 10000 and
    ''' stays; one more 0 gives 100000, and the box falls back to "0".
    ''' </summary>
    Private Sub PictureBox10_Clicked( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text += "0"
            If TextBox1.Text > 10000 Then TextBox1.Text = "0"
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "0"
            If TextBox2.Text > 10000 Then TextBox2.Text = "0"
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "0"
            If TextBox3.Text > 10000 Then TextBox3.Text = "0"
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "0"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "0"
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "0"
            If TextBox5.Text > 10000 Then TextBox5.Text = "0"
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "0"
            If TextBox6.Text > 10000 Then TextBox6.Text = "0"
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "0"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "0"
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "0"
            If TextBox8.Text > 10000 Then TextBox8.Text = "0"
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "0"
            If TextBox9.Text > 10000 Then TextBox9.Text = "0"
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Clear key with two stages. The first press empties only the focused box and sets clrcounter
    ''' to 1. A second press in a row, with no digit press or focus change between, empties all nine
    ''' boxes and their fields and sends focus back to the first box.
    ''' </summary>
    Private Sub PictureBox12_Clicked( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' This check runs before the per-box checks, so the clear-all happens on the second press.
        ' If TextBox1 then holds focus, the checks below empty it again and leave clrcounter at 1,
        ' so a further press clears everything once more.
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
        ' Each branch empties only the box that has focus. With no box focused, a press changes
        ' nothing beyond a pending clear-all above.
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
    ''' A box gaining focus cancels a pending clear-all. Each GotFocus handler below does the same,
    ''' so moving between boxes, by tab key or by tapping, restarts the clear key's two stages.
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
        ' Setting Handled drops the key before it reaches the box.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Tab key. It moves focus from the focused box to the next one in the order 1, 2, 3, 4b, 5, 6,
    ''' 7b, 8, 9, and from 9 back to 1. With no box focused it does nothing.
    ''' </summary>
    Private Sub PictureBox11_Clicked( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' tab_flg stops the checks from chaining. After focus moves from box 1 to box 2, the next
        ' check would see box 2 focused and move on again, so without the flag one press would
        ' walk through every later box.
        Dim tab_flg As Integer = 0
        If TextBox1.Focused And tab_flg = 0 Then
            TextBox2.Focus()
            tab_flg = 1
        End If
        If TextBox2.Focused And tab_flg = 0 Then
            TextBox3.Focus()
            tab_flg = 1
        End If
        If TextBox3.Focused And tab_flg = 0 Then
            TextBox4b.Focus()
            tab_flg = 1
        End If
        If TextBox4b.Focused And tab_flg = 0 Then
            TextBox5.Focus()
            tab_flg = 1
        End If
        If TextBox5.Focused And tab_flg = 0 Then
            TextBox6.Focus()
            tab_flg = 1
        End If
        If TextBox6.Focused And tab_flg = 0 Then
            TextBox7b.Focus()
            tab_flg = 1
        End If
        If TextBox7b.Focused And tab_flg = 0 Then
            TextBox8.Focus()
            tab_flg = 1
        End If
        If TextBox8.Focused And tab_flg = 0 Then
            TextBox9.Focus()
            tab_flg = 1
        End If
        ' Wraps from the last box back to the first, keeping the tab order a loop.
        If TextBox9.Focused And tab_flg = 0 Then
            TextBox1.Focus()
            tab_flg = 1
        End If
    End Sub

    ''' <summary>
    ''' Save key. Unlike the keypad keys, it handles Click only. It makes sure the database exists,
    ''' writes one row per set, and then asks how to go on.
    ''' </summary>
    Private Sub PictureBox13_Clicked( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles PictureBox13.Click
        ' Errors from CreateDatabase arise before the Try below, so its catch does not handle
        ' them.
        Call CreateDatabase()
        ' The guard is set before any work, and every path out of the save sets it back to 0.
        If savecounter = 0 Then
            savecounter = 1
            ' Copies the fields rather than the boxes' Text; a box never touched by the keypad, or
            ' cleared, gives 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today has no time part, so all three rows carry midnight of the save day, and
            ' every save made on one day shares the same date value.
            workout_date = Date.Today
            '*******************************************************************************************************************
            'save user data to db
            '*******************************************************************************************************************

            user_name = "xxx"
            ' Stored in an nchar(35) column, which pads the name with spaces to its fixed length.
            thisexercise = "Rope Crunches"
            Dim testCon As SqlCeConnection = Nothing
            ' A SqlCeException from the open or from any insert is caught here and ends the
            ' inserts. The user is told and the entries stay on the sheet.
            Try
                ' The connection is built here but opened only after the first command is ready,
                ' just before the first insert.
                testCon = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                ' Three separate commands, one per set, each with its own parameter list.
                Dim cmd As SqlCeCommand = testCon.CreateCommand()
                Dim cmd2 As SqlCeCommand = testCon.CreateCommand()
                Dim cmd3 As SqlCeCommand = testCon.CreateCommand()

                ' The ? placeholders are positional: values bind in the order the parameters are
                ' added, so that order must match the column list.
                cmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                ' These sizes match the nchar(30) and nchar(35) columns that CreateDatabase
                ' creates.
                cmd.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                cmd.Parameters("user_name").Value = user_name
                cmd.Parameters("date").Value = workout_date
                cmd.Parameters("exercise").Value = thisexercise
                ' set_number takes the value from the first set box, not a fixed 1. For example,
                ' boxes 1 to 9 holding 1, 50, 12, 2, 55, 10, 3, 60 and 8 give the rows (1, 50,
                ' 12), (2, 55, 10) and (3, 60, 8).
                cmd.Parameters("set_number").Value = exSet1
                cmd.Parameters("weight").Value = exWeight1
                cmd.Parameters("reps").Value = exReps1

                ' Open comes after the first command's parameters are set and before its
                ' ExecuteNonQuery; cmd2 and cmd3 then run on the same open connection.
                testCon.Open()
                cmd.ExecuteNonQuery()

                ' Second row, built from boxes 4b, 5 and 6 through the second triple of fields.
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
                ' Each insert commits on its own with no transaction. If this insert fails, the
                ' first row is already stored.
                cmd2.ExecuteNonQuery()

                ' Third row, built from boxes 7b, 8 and 9 through the third triple of fields.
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
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Critical, "Workout Wizard")
                ' Resetting the guard lets the user press save again once the message is
                ' dismissed.
                savecounter = 0
                ' Exit Sub still runs the Finally block, so an open connection is closed before
                ' the handler returns.
                Exit Sub
            Finally
                ' Checking State closes only a connection that actually opened.
                If testCon.State = ConnectionState.Open Then
                    testCon.Close()
                End If
            End Try
            Dim msg As MsgBoxResult
            ' YesNoCancel gives three outcomes. Yes clears the sheet for new sets, No hides the
            ' form, and Cancel leaves the saved entries on screen.
            msg = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If msg = MsgBoxResult.Yes Then
                ' Clears each box together with its field, so a later save does not reuse the
                ' saved values.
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
            If msg = MsgBoxResult.No Then
                ' Hide keeps the form and its entries in memory instead of closing it.
                Me.Hide()
            End If
            ' Reached for every answer, so the next save press is accepted.
            savecounter = 0
        End If
    End Sub
End Class
