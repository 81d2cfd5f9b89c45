Imports System.IO 'You need the IO library to use the File class
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

''' <summary>
''' Log sheet for one exercise. The nine boxes form three rows of set number, weight and reps:
''' TextBox1, TextBox2 and TextBox3 for the first set, TextBox4b, TextBox5 and TextBox6 for the
''' second, and TextBox7b, TextBox8 and TextBox9 for the third. Each box has a matching module-level
''' Integer that holds its number and starts at 0. The picture boxes act as buttons: 1 to 9 type
''' their digits, 10 types 0, 11 moves to the next field, 12 clears and 13 saves.
''' </summary>
Public Class Reverse_Preacher_Curls_Sheet
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Declare module-level variables that will be used to pass
    'the numbers entered into the TextBoxes to the event procedures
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
    ''' clrcounter is only ever 0 or 1. A value of 1 means the last tap on the clear image emptied a
    ''' single field, so the next tap empties all of them.
    ''' </summary>
    Dim clrcounter As Integer = 0 'Declare clear counter variable to handle the clear function

    ''' <summary>
    ''' savecounter is only ever 0 or 1, and it is 1 only while the save handler is running.
    ''' </summary>
    Dim savecounter As Integer = 0 'Declare save conter to handle the save function

    'Declare variables that will be assigned values to save to the workout table
    Dim user_name As String 'Declare variable for the user name
    ''' <summary>
    ''' These hold the values for one save. They are filled in the save handler just before the
    ''' inserts and kept afterward, but nothing in this class reads them outside that handler.
    ''' </summary>
    Dim workout_date As Date 'Declare variable for the workout date
    Dim thisexercise As String 'Declare variable for the name of the exercise
    Dim exSet1 As Integer 'Declare the set number for the exercise
    Dim exWeight1 As Integer 'Declare the weight used for the exercise
    Dim exReps1 As Integer 'Declare the number of reps performed for the exercise
    Dim exSet2 As Integer 'Declare the set number for the exercise
    Dim exWeight2 As Integer 'Declare the weight used for the exercise
    Dim exReps2 As Integer 'Declare the number of reps performed for the exercise
    Dim exSet3 As Integer 'Declare the set number for the exercise
    Dim exWeight3 As Integer 'Declare the weight used for the exercise
    Dim exReps3 As Integer 'Declare the number of reps performed for the exercise

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Any existing home form is closed and replaced by a new one, so home always opens in a fresh
    ''' state. This handler does not hide or close this sheet.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' This is the Home Menu Item Clik Code
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard()
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard()
        End If
        frmWorkoutWizard.Show()
    End Sub
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This is the Excercise Shaping Code
        If frmshaping Is Nothing Then
            frmshaping = New shaping()
        End If
        frmshaping.Show()

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This is the Anatomy and Physiology Code
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy()
        End If
        frmanatomy.Show()

    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This is the word to the wise code
        If frmwts Is Nothing Then
            frmwts = New wts()
        End If
        frmwts.Show()

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This is the Start a New Log Code
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs()
        End If
        frmtraininglogs.Show()

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This is the Demonstrations Code
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This is the Muscle Gain Code
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain()
        End If
        frmMuscleGain.Show()

    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This is the Getting Started Code
        If frmGetting_Started Is Nothing Then
            frmGetting_Started = New Getting_Started
        End If
        frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This is the FAQs code
        If frmFaqs Is Nothing Then
            frmFaqs = New Faqs
        End If
        frmFaqs.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This is the Saving and Viewing Workouts code
        If frmSaving_and_Viewing_Workouts Is Nothing Then
            frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        frmSaving_and_Viewing_Workouts.Show()
    End Sub


    ''' <summary>
    ''' Puts the cursor in the first set number box so the keypad has a target as soon as the sheet
    ''' opens. Keypad, clear and arrow taps change nothing while no text box has focus.
    ''' </summary>
    Private Sub Reverse_Preacher_Curls_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
        'Set focus to TextBox1
    End Sub

    ''' <summary>
    ''' Creates the database and the Workout_ppc table only when the file is missing. If the file
    ''' already exists, nothing inside it is checked, so a file without the table is left as it is.
    ''' </summary>
    Private Sub CreateDatabase() 'This method checks for the existance of the database and creates the database if it does not exist
        ' conn here holds only the file path, and it is used only for File.Exists. The same path
        ' appears in the two connection strings below and in the save handler. All of them must
        ' name the same file, or the save opens a database this check never created. Windows CE
        ' paths start at the root with no drive letter.
        Dim conn As String = "\My Documents\pww_dbase.sdf" 'Declare a variable to the location of the current database
        If Not File.Exists(conn) Then
            'Create the database file if it does not already exist
            Dim Engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            ' CreateDatabase makes an empty .sdf file. The table has to be added afterward through
            ' a separate connection.
            Engine.CreateDatabase()
            Engine.Dispose()

            'Create the Workouts Table if it does not already exist
            Dim connection As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                connection.Open()
                ' exercise_id is an identity that starts at 0 and rises by 1, so the first row gets 0
                ' and the second gets 1. The save handler never fills the comment column, so rows from
                ' this sheet hold NULL there. user_name is limited to 30 characters and exercise to
                ' 35.
                Dim createTable As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim cmd As New SqlCeCommand(createTable, connection)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()

            Finally
                connection.Close()
            End Try
        End If
    End Sub

#Region " Picture Box Clicked Methods - Use these methods to populate text box values "

    ''' <summary>
    ''' Keypad digit 1. Only the focused box changes; if no text box is focused, the tap does
    ''' nothing. The digit is appended as text, then the whole text is checked, and anything over
    ''' 10000 is replaced by the digit alone. For example, "1000" then 1 gives "10001", which
    ''' becomes "1", while "1000" then 0 gives "10000", which is kept. The text is never empty when
    ''' converted, since a digit was just appended, and after the check the value always fits an
    ''' Integer.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit tap cancels a pending clear-all, so the clear image has to be tapped twice in
        ' a row to empty every field.
        clrcounter = 0
        'If the picture box is clicked and if TextBox1 is in focus
        If TextBox1.Focused Then
            'change its Text property to its current value plus "1".
            TextBox1.Text = TextBox1.Text & "1"
            'Use an If block to ensure that TextBox1.Text does not exceed 10000
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "1"
            'Assign the numeric value of the TextBox to the textbox1Value-module-level variable.
            textbox1Value = CInt(TextBox1.Text)
        End If
        'If the picture box is clicked and if TextBox2 is in focus
        If TextBox2.Focused Then
            'change its Text property to its current value plus "1".
            TextBox2.Text = TextBox2.Text & "1"
            'Use an If block to ensure that TextBox2.Text does not exceed 10000
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "1"
            'Assign the numeric value of the TextBox to the textbox2Value-module-level variable.
            textbox2Value = CInt(TextBox2.Text)
        End If
        'If the picture box is clicked and if TextBox3 is in focus
        If TextBox3.Focused Then
            'change its Text property to its current value plus "1".
            TextBox3.Text = TextBox3.Text & "1"
            'Use an If block to ensure that TextBox3.Text does not exceed 10000
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "1"
            'Assign the numeric value of the TextBox to the textbox3Value-module-level variable.
            textbox3Value = CInt(TextBox3.Text)
        End If

        'If the picture box is clicked and if TextBox4b is in focus
        If TextBox4b.Focused Then
            'change its Text property to its current value plus "1".
            TextBox4b.Text = TextBox4b.Text & "1"
            'Use an If block to ensure that TextBox4b.Text does not exceed 10000
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "1"
            'Assign the numeric value of the TextBox to the textbox4bValue-module-level variable.
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        'If the picture box is clicked and if TextBox5 is in focus
        If TextBox5.Focused Then
            'change its Text property to its current value plus "1".
            TextBox5.Text = TextBox5.Text & "1"
            'Use an If block to ensure that TextBox5.Text does not exceed 10000
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "1"
            'Assign the numeric value of the TextBox to the textbox5Value-module-level variable.
            textbox5Value = CInt(TextBox5.Text)
        End If
        'If the picture box is clicked and if TextBox6 is in focus
        If TextBox6.Focused Then
            'change its Text property to its current value plus "1".
            TextBox6.Text = TextBox6.Text & "1"
            'Use an If block to ensure that TextBox6.Text does not exceed 10000
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "1"
            'Assign the numeric value of the TextBox to the textbox6Value-module-level variable.
            textbox6Value = CInt(TextBox6.Text)
        End If
        'If the picture box is clicked and if TextBox7b is in focus
        If TextBox7b.Focused Then
            'change its Text property to its current value plus "1".
            TextBox7b.Text = TextBox7b.Text & "1"
            'Use an If block to ensure that TextBox7b.Text does not exceed 10000
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "1"
            'Assign the numeric value of the TextBox to the textbox7bValue-module-level variable.
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        'If the picture box is clicked and if TextBox8 is in focus
        If TextBox8.Focused Then
            'change its Text property to its current value plus "1".
            TextBox8.Text = TextBox8.Text & "1"
            'Use an If block to ensure that TextBox8.Text does not exceed 10000
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "1"
            'Assign the numeric value of the TextBox to the textbox8Value-module-level variable.
            textbox8Value = CInt(TextBox8.Text)
        End If
        'If the picture box is clicked and if TextBox9 is in focus
        If TextBox9.Focused Then
            'change its Text property to its current value plus "1".
            TextBox9.Text = TextBox9.Text & "1"
            'Use an If block to ensure that TextBox9.Text does not exceed 10000
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "1"
            'Assign the numeric value of the TextBox to the textbox9Value-module-level variable.
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the digit 1 handler, appending 2. For example, "5000" then 2 gives "50002",
    ''' which is over 10000, so the box shows "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        'If the picture box is clicked and if TextBox1 is in focus
        If TextBox1.Focused Then
            'change its Text property to its current value plus "2".
            TextBox1.Text = TextBox1.Text & "2"
            'Use an If block to ensure that TextBox1.Text does not exceed 10000
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "2"
            'Assign the numeric value of the TextBox to the textbox1Value-module-level variable.
            textbox1Value = CInt(TextBox1.Text)
        End If
        'If the picture box is clicked and if TextBox2 is in focus
        If TextBox2.Focused Then
            'change its Text property to its current value plus "2".
            TextBox2.Text = TextBox2.Text & "2"
            'Use an If block to ensure that TextBox2.Text does not exceed 10000
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "2"
            'Assign the numeric value of the TextBox to the textbox2Value-module-level variable.
            textbox2Value = CInt(TextBox2.Text)
        End If
        'If the picture box is clicked and if TextBox3 is in focus
        If TextBox3.Focused Then
            'change its Text property to its current value plus "2".
            TextBox3.Text = TextBox3.Text & "2"
            'Use an If block to ensure that TextBox3.Text does not exceed 10000
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "2"
            'Assign the numeric value of the TextBox to the textbox3Value-module-level variable.
            textbox3Value = CInt(TextBox3.Text)
        End If

        'If the picture box is clicked and if TextBox4b is in focus
        If TextBox4b.Focused Then
            'change its Text property to its current value plus "2".
            TextBox4b.Text = TextBox4b.Text & "2"
            'Use an If block to ensure that TextBox4b.Text does not exceed 10000
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "2"
            'Assign the numeric value of the TextBox to the textbox4bValue-module-level variable.
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        'If the picture box is clicked and if TextBox5 is in focus
        If TextBox5.Focused Then
            'change its Text property to its current value plus "2".
            TextBox5.Text = TextBox5.Text & "2"
            'Use an If block to ensure that TextBox5.Text does not exceed 10000
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "2"
            'Assign the numeric value of the TextBox to the textbox5Value-module-level variable.
            textbox5Value = CInt(TextBox5.Text)
        End If
        'If the picture box is clicked and if TextBox6 is in focus
        If TextBox6.Focused Then
            'change its Text property to its current value plus "2".
            TextBox6.Text = TextBox6.Text & "2"
            'Use an If block to ensure that TextBox6.Text does not exceed 10000
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "2"
            'Assign the numeric value of the TextBox to the textbox6Value-module-level variable.
            textbox6Value = CInt(TextBox6.Text)
        End If
        'If the picture box is clicked and if TextBox7b is in focus
        If TextBox7b.Focused Then
            'change its Text property to its current value plus "2".
            TextBox7b.Text = TextBox7b.Text & "2"
            'Use an If block to ensure that TextBox7b.Text does not exceed 10000
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "2"
            'Assign the numeric value of the TextBox to the textbox7bValue-module-level variable.
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        'If the picture box is clicked and if TextBox8 is in focus
        If TextBox8.Focused Then
            'change its Text property to its current value plus "2".
            TextBox8.Text = TextBox8.Text & "2"
            'Use an If block to ensure that TextBox8.Text does not exceed 10000
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "2"
            'Assign the numeric value of the TextBox to the textbox8Value-module-level variable.
            textbox8Value = CInt(TextBox8.Text)
        End If
        'If the picture box is clicked and if TextBox9 is in focus
        If TextBox9.Focused Then
            'change its Text property to its current value plus "2".
            TextBox9.Text = TextBox9.Text & "2"
            'Use an If block to ensure that TextBox9.Text does not exceed 10000
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "2"
            'Assign the numeric value of the TextBox to the textbox9Value-module-level variable.
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, appending 3. For example, "999" then 3 gives "9993", which is kept, while
    ''' "9999" then 3 gives "99993", which is replaced by "3".
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        'If the picture box is clicked and if TextBox1 is in focus
        If TextBox1.Focused Then
            'change its Text property to its current value plus "3".
            TextBox1.Text = TextBox1.Text & "3"
            'Use an If block to ensure that TextBox1.Text does not exceed 10000
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "3"
            'Assign the numeric value of the TextBox to the textbox1Value-module-level variable.
            textbox1Value = CInt(TextBox1.Text)
        End If
        'If the picture box is clicked and if TextBox2 is in focus
        If TextBox2.Focused Then
            'change its Text property to its current value plus "3".
            TextBox2.Text = TextBox2.Text & "3"
            'Use an If block to ensure that TextBox2.Text does not exceed 10000
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "3"
            'Assign the numeric value of the TextBox to the textbox2Value-module-level variable.
            textbox2Value = CInt(TextBox2.Text)
        End If
        'If the picture box is clicked and if TextBox3 is in focus
        If TextBox3.Focused Then
            'change its Text property to its current value plus "3".
            TextBox3.Text = TextBox3.Text & "3"
            'Use an If block to ensure that TextBox3.Text does not exceed 10000
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "3"
            'Assign the numeric value of the TextBox to the textbox3Value-module-level variable.
            textbox3Value = CInt(TextBox3.Text)
        End If

        'If the picture box is clicked and if TextBox4b is in focus
        If TextBox4b.Focused Then
            'change its Text property to its current value plus "3".
            TextBox4b.Text = TextBox4b.Text & "3"
            'Use an If block to ensure that TextBox4b.Text does not exceed 10000
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "3"
            'Assign the numeric value of the TextBox to the textbox4bValue-module-level variable.
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        'If the picture box is clicked and if TextBox5 is in focus
        If TextBox5.Focused Then
            'change its Text property to its current value plus "3".
            TextBox5.Text = TextBox5.Text & "3"
            'Use an If block to ensure that TextBox5.Text does not exceed 10000
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "3"
            'Assign the numeric value of the TextBox to the textbox5Value-module-level variable.
            textbox5Value = CInt(TextBox5.Text)
        End If
        'If the picture box is clicked and if TextBox6 is in focus
        If TextBox6.Focused Then
            'change its Text property to its current value plus "3".
            TextBox6.Text = TextBox6.Text & "3"
            'Use an If block to ensure that TextBox6.Text does not exceed 10000
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "3"
            'Assign the numeric value of the TextBox to the textbox6Value-module-level variable.
            textbox6Value = CInt(TextBox6.Text)
        End If
        'If the picture box is clicked and if TextBox7b is in focus
        If TextBox7b.Focused Then
            'change its Text property to its current value plus "3".
            TextBox7b.Text = TextBox7b.Text & "3"
            'Use an If block to ensure that TextBox7b.Text does not exceed 10000
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "3"
            'Assign the numeric value of the TextBox to the textbox7bValue-module-level variable.
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        'If the picture box is clicked and if TextBox8 is in focus
        If TextBox8.Focused Then
            'change its Text property to its current value plus "3".
            TextBox8.Text = TextBox8.Text & "3"
            'Use an If block to ensure that TextBox8.Text does not exceed 10000
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "3"
            'Assign the numeric value of the TextBox to the textbox8Value-module-level variable.
            textbox8Value = CInt(TextBox8.Text)
        End If
        'If the picture box is clicked and if TextBox9 is in focus
        If TextBox9.Focused Then
            'change its Text property to its current value plus "3".
            TextBox9.Text = TextBox9.Text & "3"
            'Use an If block to ensure that TextBox9.Text does not exceed 10000
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "3"
            'Assign the numeric value of the TextBox to the textbox9Value-module-level variable.
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, appending 4. For example, "250" then 4 gives "2504", which is kept and stored
    ''' as 2504.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        'If the picture box is clicked and if TextBox1 is in focus
        If TextBox1.Focused Then
            'change its Text property to its current value plus "4".
            TextBox1.Text = TextBox1.Text & "4"
            'Use an If block to ensure that TextBox1.Text does not exceed 10000
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "4"
            'Assign the numeric value of the TextBox to the textbox1Value-module-level variable.
            textbox1Value = CInt(TextBox1.Text)
        End If
        'If the picture box is clicked and if TextBox2 is in focus
        If TextBox2.Focused Then
            'change its Text property to its current value plus "4".
            TextBox2.Text = TextBox2.Text & "4"
            'Use an If block to ensure that TextBox2.Text does not exceed 10000
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "4"
            'Assign the numeric value of the TextBox to the textbox2Value-module-level variable.
            textbox2Value = CInt(TextBox2.Text)
        End If
        'If the picture box is clicked and if TextBox3 is in focus
        If TextBox3.Focused Then
            'change its Text property to its current value plus "4".
            TextBox3.Text = TextBox3.Text & "4"
            'Use an If block to ensure that TextBox3.Text does not exceed 10000
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "4"
            'Assign the numeric value of the TextBox to the textbox3Value-module-level variable.
            textbox3Value = CInt(TextBox3.Text)
        End If

        'If the picture box is clicked and if TextBox4b is in focus
        If TextBox4b.Focused Then
            'change its Text property to its current value plus "4".
            TextBox4b.Text = TextBox4b.Text & "4"
            'Use an If block to ensure that TextBox4b.Text does not exceed 10000
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "4"
            'Assign the numeric value of the TextBox to the textbox4bValue-module-level variable.
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        'If the picture box is clicked and if TextBox5 is in focus
        If TextBox5.Focused Then
            'change its Text property to its current value plus "4".
            TextBox5.Text = TextBox5.Text & "4"
            'Use an If block to ensure that TextBox5.Text does not exceed 10000
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "4"
            'Assign the numeric value of the TextBox to the textbox5Value-module-level variable.
            textbox5Value = CInt(TextBox5.Text)
        End If
        'If the picture box is clicked and if TextBox6 is in focus
        If TextBox6.Focused Then
            'change its Text property to its current value plus "4".
            TextBox6.Text = TextBox6.Text & "4"
            'Use an If block to ensure that TextBox6.Text does not exceed 10000
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "4"
            'Assign the numeric value of the TextBox to the textbox6Value-module-level variable.
            textbox6Value = CInt(TextBox6.Text)
        End If
        'If the picture box is clicked and if TextBox7b is in focus
        If TextBox7b.Focused Then
            'change its Text property to its current value plus "4".
            TextBox7b.Text = TextBox7b.Text & "4"
            'Use an If block to ensure that TextBox7b.Text does not exceed 10000
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "4"
            'Assign the numeric value of the TextBox to the textbox7bValue-module-level variable.
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        'If the picture box is clicked and if TextBox8 is in focus
        If TextBox8.Focused Then
            'change its Text property to its current value plus "4".
            TextBox8.Text = TextBox8.Text & "4"
            'Use an If block to ensure that TextBox8.Text does not exceed 10000
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "4"
            'Assign the numeric value of the TextBox to the textbox8Value-module-level variable.
            textbox8Value = CInt(TextBox8.Text)
        End If
        'If the picture box is clicked and if TextBox9 is in focus
        If TextBox9.Focused Then
            'change its Text property to its current value plus "4".
            TextBox9.Text = TextBox9.Text & "4"
            'Use an If block to ensure that TextBox9.Text does not exceed 10000
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "4"
            'Assign the numeric value of the TextBox to the textbox9Value-module-level variable.
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, appending 5. For example, "12" then 5 gives "125"; "10000" then 5 gives
    ''' "100005", which is replaced by "5".
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        'If the picture box is clicked and if TextBox1 is in focus
        If TextBox1.Focused Then
            'change its Text property to its current value plus "5".
            TextBox1.Text = TextBox1.Text & "5"
            'Use an If block to ensure that TextBox1.Text does not exceed 10000
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "5"
            'Assign the numeric value of the TextBox to the textbox1Value-module-level variable.
            textbox1Value = CInt(TextBox1.Text)
        End If
        'If the picture box is clicked and if TextBox2 is in focus
        If TextBox2.Focused Then
            'change its Text property to its current value plus "5".
            TextBox2.Text = TextBox2.Text & "5"
            'Use an If block to ensure that TextBox2.Text does not exceed 10000
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "5"
            'Assign the numeric value of the TextBox to the textbox2Value-module-level variable.
            textbox2Value = CInt(TextBox2.Text)
        End If
        'If the picture box is clicked and if TextBox3 is in focus
        If TextBox3.Focused Then
            'change its Text property to its current value plus "5".
            TextBox3.Text = TextBox3.Text & "5"
            'Use an If block to ensure that TextBox3.Text does not exceed 10000
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "5"
            'Assign the numeric value of the TextBox to the textbox3Value-module-level variable.
            textbox3Value = CInt(TextBox3.Text)
        End If

        'If the picture box is clicked and if TextBox4b is in focus
        If TextBox4b.Focused Then
            'change its Text property to its current value plus "5".
            TextBox4b.Text = TextBox4b.Text & "5"
            'Use an If block to ensure that TextBox4b.Text does not exceed 10000
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "5"
            'Assign the numeric value of the TextBox to the textbox4bValue-module-level variable.
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        'If the picture box is clicked and if TextBox5 is in focus
        If TextBox5.Focused Then
            'change its Text property to its current value plus "5".
            TextBox5.Text = TextBox5.Text & "5"
            'Use an If block to ensure that TextBox5.Text does not exceed 10000
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "5"
            'Assign the numeric value of the TextBox to the textbox5Value-module-level variable.
            textbox5Value = CInt(TextBox5.Text)
        End If
        'If the picture box is clicked and if TextBox6 is in focus
        If TextBox6.Focused Then
            'change its Text property to its current value plus "5".
            TextBox6.Text = TextBox6.Text & "5"
            'Use an If block to ensure that TextBox6.Text does not exceed 10000
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "5"
            'Assign the numeric value of the TextBox to the textbox6Value-module-level variable.
            textbox6Value = CInt(TextBox6.Text)
        End If
        'If the picture box is clicked and if TextBox7b is in focus
        If TextBox7b.Focused Then
            'change its Text property to its current value plus "5".
            TextBox7b.Text = TextBox7b.Text & "5"
            'Use an If block to ensure that TextBox7b.Text does not exceed 10000
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "5"
            'Assign the numeric value of the TextBox to the textbox7bValue-module-level variable.
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        'If the picture box is clicked and if TextBox8 is in focus
        If TextBox8.Focused Then
            'change its Text property to its current value plus "5".
            TextBox8.Text = TextBox8.Text & "5"
            'Use an If block to ensure that TextBox8.Text does not exceed 10000
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "5"
            'Assign the numeric value of the TextBox to the textbox8Value-module-level variable.
            textbox8Value = CInt(TextBox8.Text)
        End If
        'If the picture box is clicked and if TextBox9 is in focus
        If TextBox9.Focused Then
            'change its Text property to its current value plus "5".
            TextBox9.Text = TextBox9.Text & "5"
            'Use an If block to ensure that TextBox9.Text does not exceed 10000
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "5"
            'Assign the numeric value of the TextBox to the textbox9Value-module-level variable.
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, appending 6. For example, "2000" then 6 gives "20006", which is over 10000, so
    ''' the box shows "6".
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        'If the picture box is clicked and if TextBox1 is in focus
        If TextBox1.Focused Then
            'change its Text property to its current value plus "6".
            TextBox1.Text = TextBox1.Text & "6"
            'Use an If block to ensure that TextBox1.Text does not exceed 10000
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "6"
            'Assign the numeric value of the TextBox to the textbox1Value-module-level variable.
            textbox1Value = CInt(TextBox1.Text)
        End If
        'If the picture box is clicked and if TextBox2 is in focus
        If TextBox2.Focused Then
            'change its Text property to its current value plus "6".
            TextBox2.Text = TextBox2.Text & "6"
            'Use an If block to ensure that TextBox2.Text does not exceed 10000
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "6"
            'Assign the numeric value of the TextBox to the textbox2Value-module-level variable.
            textbox2Value = CInt(TextBox2.Text)
        End If
        'If the picture box is clicked and if TextBox3 is in focus
        If TextBox3.Focused Then
            'change its Text property to its current value plus "6".
            TextBox3.Text = TextBox3.Text & "6"
            'Use an If block to ensure that TextBox3.Text does not exceed 10000
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "6"
            'Assign the numeric value of the TextBox to the textbox3Value-module-level variable.
            textbox3Value = CInt(TextBox3.Text)
        End If

        'If the picture box is clicked and if TextBox4b is in focus
        If TextBox4b.Focused Then
            'change its Text property to its current value plus "6".
            TextBox4b.Text = TextBox4b.Text & "6"
            'Use an If block to ensure that TextBox4b.Text does not exceed 10000
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "6"
            'Assign the numeric value of the TextBox to the textbox4bValue-module-level variable.
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        'If the picture box is clicked and if TextBox5 is in focus
        If TextBox5.Focused Then
            'change its Text property to its current value plus "6".
            TextBox5.Text = TextBox5.Text & "6"
            'Use an If block to ensure that TextBox5.Text does not exceed 10000
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "6"
            'Assign the numeric value of the TextBox to the textbox5Value-module-level variable.
            textbox5Value = CInt(TextBox5.Text)
        End If
        'If the picture box is clicked and if TextBox6 is in focus
        If TextBox6.Focused Then
            'change its Text property to its current value plus "6".
            TextBox6.Text = TextBox6.Text & "6"
            'Use an If block to ensure that TextBox6.Text does not exceed 10000
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "6"
            'Assign the numeric value of the TextBox to the textbox6Value-module-level variable.
            textbox6Value = CInt(TextBox6.Text)
        End If
        'If the picture box is clicked and if TextBox7b is in focus
        If TextBox7b.Focused Then
            'change its Text property to its current value plus "6".
            TextBox7b.Text = TextBox7b.Text & "6"
            'Use an If block to ensure that TextBox7b.Text does not exceed 10000
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "6"
            'Assign the numeric value of the TextBox to the textbox7bValue-module-level variable.
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        'If the picture box is clicked and if TextBox8 is in focus
        If TextBox8.Focused Then
            'change its Text property to its current value plus "6".
            TextBox8.Text = TextBox8.Text & "6"
            'Use an If block to ensure that TextBox8.Text does not exceed 10000
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "6"
            'Assign the numeric value of the TextBox to the textbox8Value-module-level variable.
            textbox8Value = CInt(TextBox8.Text)
        End If
        'If the picture box is clicked and if TextBox9 is in focus
        If TextBox9.Focused Then
            'change its Text property to its current value plus "6".
            TextBox9.Text = TextBox9.Text & "6"
            'Use an If block to ensure that TextBox9.Text does not exceed 10000
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "6"
            'Assign the numeric value of the TextBox to the textbox9Value-module-level variable.
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, appending 7. For example, "0" then 7 gives "07": the box keeps the leading
    ''' zero while the stored value is 7.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        'If the picture box is clicked and if TextBox1 is in focus
        If TextBox1.Focused Then
            'change its Text property to its current value plus "7".
            TextBox1.Text = TextBox1.Text & "7"
            'Use an If block to ensure that TextBox1.Text does not exceed 10000
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "7"
            'Assign the numeric value of the TextBox to the textbox1Value-module-level variable.
            textbox1Value = CInt(TextBox1.Text)
        End If
        'If the picture box is clicked and if TextBox2 is in focus
        If TextBox2.Focused Then
            'change its Text property to its current value plus "7".
            TextBox2.Text = TextBox2.Text & "7"
            'Use an If block to ensure that TextBox2.Text does not exceed 10000
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "7"
            'Assign the numeric value of the TextBox to the textbox2Value-module-level variable.
            textbox2Value = CInt(TextBox2.Text)
        End If
        'If the picture box is clicked and if TextBox3 is in focus
        If TextBox3.Focused Then
            'change its Text property to its current value plus "7".
            TextBox3.Text = TextBox3.Text & "7"
            'Use an If block to ensure that TextBox3.Text does not exceed 10000
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "7"
            'Assign the numeric value of the TextBox to the textbox3Value-module-level variable.
            textbox3Value = CInt(TextBox3.Text)
        End If

        'If the picture box is clicked and if TextBox4b is in focus
        If TextBox4b.Focused Then
            'change its Text property to its current value plus "7".
            TextBox4b.Text = TextBox4b.Text & "7"
            'Use an If block to ensure that TextBox4b.Text does not exceed 10000
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "7"
            'Assign the numeric value of the TextBox to the textbox4bValue-module-level variable.
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        'If the picture box is clicked and if TextBox5 is in focus
        If TextBox5.Focused Then
            'change its Text property to its current value plus "7".
            TextBox5.Text = TextBox5.Text & "7"
            'Use an If block to ensure that TextBox5.Text does not exceed 10000
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "7"
            'Assign the numeric value of the TextBox to the textbox5Value-module-level variable.
            textbox5Value = CInt(TextBox5.Text)
        End If
        'If the picture box is clicked and if TextBox6 is in focus
        If TextBox6.Focused Then
            'change its Text property to its current value plus "7".
            TextBox6.Text = TextBox6.Text & "7"
            'Use an If block to ensure that TextBox6.Text does not exceed 10000
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "7"
            'Assign the numeric value of the TextBox to the textbox6Value-module-level variable.
            textbox6Value = CInt(TextBox6.Text)
        End If
        'If the picture box is clicked and if TextBox7b is in focus
        If TextBox7b.Focused Then
            'change its Text property to its current value plus "7".
            TextBox7b.Text = TextBox7b.Text & "7"
            'Use an If block to ensure that TextBox7b.Text does not exceed 10000
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "7"
            'Assign the numeric value of the TextBox to the textbox7bValue-module-level variable.
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        'If the picture box is clicked and if TextBox8 is in focus
        If TextBox8.Focused Then
            'change its Text property to its current value plus "7".
            TextBox8.Text = TextBox8.Text & "7"
            'Use an If block to ensure that TextBox8.Text does not exceed 10000
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "7"
            'Assign the numeric value of the TextBox to the textbox8Value-module-level variable.
            textbox8Value = CInt(TextBox8.Text)
        End If
        'If the picture box is clicked and if TextBox9 is in focus
        If TextBox9.Focused Then
            'change its Text property to its current value plus "7".
            TextBox9.Text = TextBox9.Text & "7"
            'Use an If block to ensure that TextBox9.Text does not exceed 10000
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "7"
            'Assign the numeric value of the TextBox to the textbox9Value-module-level variable.
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, appending 8. For example, "1000" then 8 gives "10008", which is replaced by
    ''' "8".
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        'If the picture box is clicked and if TextBox1 is in focus
        If TextBox1.Focused Then
            'change its Text property to its current value plus "8".
            TextBox1.Text = TextBox1.Text & "8"
            'Use an If block to ensure that TextBox1.Text does not exceed 10000
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "8"
            'Assign the numeric value of the TextBox to the textbox1Value-module-level variable.
            textbox1Value = CInt(TextBox1.Text)
        End If
        'If the picture box is clicked and if TextBox2 is in focus
        If TextBox2.Focused Then
            'change its Text property to its current value plus "8".
            TextBox2.Text = TextBox2.Text & "8"
            'Use an If block to ensure that TextBox2.Text does not exceed 10000
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "8"
            'Assign the numeric value of the TextBox to the textbox2Value-module-level variable.
            textbox2Value = CInt(TextBox2.Text)
        End If
        'If the picture box is clicked and if TextBox3 is in focus
        If TextBox3.Focused Then
            'change its Text property to its current value plus "8".
            TextBox3.Text = TextBox3.Text & "8"
            'Use an If block to ensure that TextBox3.Text does not exceed 10000
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "8"
            'Assign the numeric value of the TextBox to the textbox3Value-module-level variable.
            textbox3Value = CInt(TextBox3.Text)
        End If

        'If the picture box is clicked and if TextBox4b is in focus
        If TextBox4b.Focused Then
            'change its Text property to its current value plus "8".
            TextBox4b.Text = TextBox4b.Text & "8"
            'Use an If block to ensure that TextBox4b.Text does not exceed 10000
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "8"
            'Assign the numeric value of the TextBox to the textbox4bValue-module-level variable.
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        'If the picture box is clicked and if TextBox5 is in focus
        If TextBox5.Focused Then
            'change its Text property to its current value plus "8".
            TextBox5.Text = TextBox5.Text & "8"
            'Use an If block to ensure that TextBox5.Text does not exceed 10000
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "8"
            'Assign the numeric value of the TextBox to the textbox5Value-module-level variable.
            textbox5Value = CInt(TextBox5.Text)
        End If
        'If the picture box is clicked and if TextBox6 is in focus
        If TextBox6.Focused Then
            'change its Text property to its current value plus "8".
            TextBox6.Text = TextBox6.Text & "8"
            'Use an If block to ensure that TextBox6.Text does not exceed 10000
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "8"
            'Assign the numeric value of the TextBox to the textbox6Value-module-level variable.
            textbox6Value = CInt(TextBox6.Text)
        End If
        'If the picture box is clicked and if TextBox7b is in focus
        If TextBox7b.Focused Then
            'change its Text property to its current value plus "8".
            TextBox7b.Text = TextBox7b.Text & "8"
            'Use an If block to ensure that TextBox7b.Text does not exceed 10000
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "8"
            'Assign the numeric value of the TextBox to the textbox7bValue-module-level variable.
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        'If the picture box is clicked and if TextBox8 is in focus
        If TextBox8.Focused Then
            'change its Text property to its current value plus "8".
            TextBox8.Text = TextBox8.Text & "8"
            'Use an If block to ensure that TextBox8.Text does not exceed 10000
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "8"
            'Assign the numeric value of the TextBox to the textbox8Value-module-level variable.
            textbox8Value = CInt(TextBox8.Text)
        End If
        'If the picture box is clicked and if TextBox9 is in focus
        If TextBox9.Focused Then
            'change its Text property to its current value plus "8".
            TextBox9.Text = TextBox9.Text & "8"
            'Use an If block to ensure that TextBox9.Text does not exceed 10000
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "8"
            'Assign the numeric value of the TextBox to the textbox9Value-module-level variable.
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, appending 9. For example, "9999" then 9 gives "99999", which is replaced by
    ''' "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        'If the picture box is clicked and if TextBox1 is in focus
        If TextBox1.Focused Then
            'change its Text property to its current value plus "9".
            TextBox1.Text = TextBox1.Text & "9"
            'Use an If block to ensure that TextBox1.Text does not exceed 10000
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "9"
            'Assign the numeric value of the TextBox to the textbox1Value-module-level variable.
            textbox1Value = CInt(TextBox1.Text)
        End If
        'If the picture box is clicked and if TextBox2 is in focus
        If TextBox2.Focused Then
            'change its Text property to its current value plus "9".
            TextBox2.Text = TextBox2.Text & "9"
            'Use an If block to ensure that TextBox2.Text does not exceed 10000
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "9"
            'Assign the numeric value of the TextBox to the textbox2Value-module-level variable.
            textbox2Value = CInt(TextBox2.Text)
        End If
        'If the picture box is clicked and if TextBox3 is in focus
        If TextBox3.Focused Then
            'change its Text property to its current value plus "9".
            TextBox3.Text = TextBox3.Text & "9"
            'Use an If block to ensure that TextBox3.Text does not exceed 10000
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "9"
            'Assign the numeric value of the TextBox to the textbox3Value-module-level variable.
            textbox3Value = CInt(TextBox3.Text)
        End If

        'If the picture box is clicked and if TextBox4b is in focus
        If TextBox4b.Focused Then
            'change its Text property to its current value plus "9".
            TextBox4b.Text = TextBox4b.Text & "9"
            'Use an If block to ensure that TextBox4b.Text does not exceed 10000
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "9"
            'Assign the numeric value of the TextBox to the textbox4bValue-module-level variable.
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        'If the picture box is clicked and if TextBox5 is in focus
        If TextBox5.Focused Then
            'change its Text property to its current value plus "9".
            TextBox5.Text = TextBox5.Text & "9"
            'Use an If block to ensure that TextBox5.Text does not exceed 10000
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "9"
            'Assign the numeric value of the TextBox to the textbox5Value-module-level variable.
            textbox5Value = CInt(TextBox5.Text)
        End If
        'If the picture box is clicked and if TextBox6 is in focus
        If TextBox6.Focused Then
            'change its Text property to its current value plus "9".
            TextBox6.Text = TextBox6.Text & "9"
            'Use an If block to ensure that TextBox6.Text does not exceed 10000
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "9"
            'Assign the numeric value of the TextBox to the textbox6Value-module-level variable.
            textbox6Value = CInt(TextBox6.Text)
        End If
        'If the picture box is clicked and if TextBox7b is in focus
        If TextBox7b.Focused Then
            'change its Text property to its current value plus "9".
            TextBox7b.Text = TextBox7b.Text & "9"
            'Use an If block to ensure that TextBox7b.Text does not exceed 10000
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "9"
            'Assign the numeric value of the TextBox to the textbox7bValue-module-level variable.
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        'If the picture box is clicked and if TextBox8 is in focus
        If TextBox8.Focused Then
            'change its Text property to its current value plus "9".
            TextBox8.Text = TextBox8.Text & "9"
            'Use an If block to ensure that TextBox8.Text does not exceed 10000
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "9"
            'Assign the numeric value of the TextBox to the textbox8Value-module-level variable.
            textbox8Value = CInt(TextBox8.Text)
        End If
        'If the picture box is clicked and if TextBox9 is in focus
        If TextBox9.Focused Then
            'change its Text property to its current value plus "9".
            TextBox9.Text = TextBox9.Text & "9"
            'Use an If block to ensure that TextBox9.Text does not exceed 10000
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "9"
            'Assign the numeric value of the TextBox to the textbox9Value-module-level variable.
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Zero key, same pattern. "1000" then 0 gives "10000", the largest value a box can hold; one
    ''' more 0 gives "100000", which is replaced by "0". Zeros tapped into an empty box keep
    ''' lengthening the text ("0", "00", "000") because the value stays 0 and never passes the
    ''' limit.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        'If the picture box is clicked and if TextBox1 is in focus
        If TextBox1.Focused Then
            'change its Text property to its current value plus "0".
            TextBox1.Text = TextBox1.Text & "0"
            'Use an If block to ensure that TextBox1.Text does not exceed 10000
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "0"
            'Assign the numeric value of the TextBox to the textbox1Value-module-level variable.
            textbox1Value = CInt(TextBox1.Text)
        End If
        'If the picture box is clicked and if TextBox2 is in focus
        If TextBox2.Focused Then
            'change its Text property to its current value plus "0".
            TextBox2.Text = TextBox2.Text & "0"
            'Use an If block to ensure that TextBox2.Text does not exceed 10000
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "0"
            'Assign the numeric value of the TextBox to the textbox2Value-module-level variable.
            textbox2Value = CInt(TextBox2.Text)
        End If
        'If the picture box is clicked and if TextBox3 is in focus
        If TextBox3.Focused Then
            'change its Text property to its current value plus "0".
            TextBox3.Text = TextBox3.Text & "0"
            'Use an If block to ensure that TextBox3.Text does not exceed 10000
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "0"
            'Assign the numeric value of the TextBox to the textbox3Value-module-level variable.
            textbox3Value = CInt(TextBox3.Text)
        End If

        'If the picture box is clicked and if TextBox4b is in focus
        If TextBox4b.Focused Then
            'change its Text property to its current value plus "0".
            TextBox4b.Text = TextBox4b.Text & "0"
            'Use an If block to ensure that TextBox4b.Text does not exceed 10000
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "0"
            'Assign the numeric value of the TextBox to the textbox4bValue-module-level variable.
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        'If the picture box is clicked and if TextBox5 is in focus
        If TextBox5.Focused Then
            'change its Text property to its current value plus "0".
            TextBox5.Text = TextBox5.Text & "0"
            'Use an If block to ensure that TextBox5.Text does not exceed 10000
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "0"
            'Assign the numeric value of the TextBox to the textbox5Value-module-level variable.
            textbox5Value = CInt(TextBox5.Text)
        End If
        'If the picture box is clicked and if TextBox6 is in focus
        If TextBox6.Focused Then
            'change its Text property to its current value plus "0".
            TextBox6.Text = TextBox6.Text & "0"
            'Use an If block to ensure that TextBox6.Text does not exceed 10000
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "0"
            'Assign the numeric value of the TextBox to the textbox6Value-module-level variable.
            textbox6Value = CInt(TextBox6.Text)
        End If
        'If the picture box is clicked and if TextBox7b is in focus
        If TextBox7b.Focused Then
            'change its Text property to its current value plus "0".
            TextBox7b.Text = TextBox7b.Text & "0"
            'Use an If block to ensure that TextBox7b.Text does not exceed 10000
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "0"
            'Assign the numeric value of the TextBox to the textbox7bValue-module-level variable.
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        'If the picture box is clicked and if TextBox8 is in focus
        If TextBox8.Focused Then
            'change its Text property to its current value plus "0".
            TextBox8.Text = TextBox8.Text & "0"
            'Use an If block to ensure that TextBox8.Text does not exceed 10000
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "0"
            'Assign the numeric value of the TextBox to the textbox8Value-module-level variable.
            textbox8Value = CInt(TextBox8.Text)
        End If
        'If the picture box is clicked and if TextBox9 is in focus
        If TextBox9.Focused Then
            'change its Text property to its current value plus "0".
            TextBox9.Text = TextBox9.Text & "0"
            'Use an If block to ensure that TextBox9.Text does not exceed 10000
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "0"
            'Assign the numeric value of the TextBox to the textbox9Value-module-level variable.
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Clear works in two steps. The first tap empties only the focused box and sets clrcounter to
    ''' 1. A second tap in a row empties all nine boxes and their values, but only if no digit tap
    ''' and no focus change came between. Digit taps and every GotFocus handler put clrcounter back
    ''' to 0, which cancels the pending clear-all.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick

        'Use an if statement to assure clear text counter is 1, that means the user has clicked clear once previously on this screen

        If clrcounter = 1 Then
            ' Clear-all empties both the text and the stored value of every box. The next save
            ' then stores 0 for each field unless new digits are entered first.
            TextBox1.Text = "" 'Clear TextBox1
            textbox1Value = 0 'Clear numeric value of TextBox

            TextBox2.Text = "" 'Clear TextBox2
            textbox2Value = 0 'Clear numeric value of TextBox

            TextBox3.Text = "" 'Clear TextBox3
            textbox3Value = 0 'Clear numeric value of TextBox

            TextBox4b.Text = "" 'Clear TextBox4b
            textbox4bValue = 0 'Clear numeric value of TextBox

            TextBox5.Text = "" 'Clear TextBox5
            textbox5Value = 0 'Clear numeric value of TextBox

            TextBox6.Text = "" 'Clear TextBox6
            textbox6Value = 0 'Clear numeric value of TextBox

            TextBox7b.Text = "" 'Clear TextBox7b
            textbox7bValue = 0 'Clear numeric value of TextBox

            TextBox8.Text = "" 'Clear TextBox8
            textbox8Value = 0 'Clear numeric value of TextBox

            TextBox9.Text = "" 'Clear TextBox9
            textbox9Value = 0 'Clear numeric value of TextBox

            clrcounter = 0

            ' This runs before the single-field checks below. The focus it moves to TextBox1 can
            ' make the TextBox1 check run in the same tap. That check empties an already empty box
            ' and sets clrcounter back to 1, so the next tap would clear all fields again.
            TextBox1.Focus()
        End If

        'If the picture box is clicked and if TextBox1 is in focus
        If TextBox1.Focused Then
            TextBox1.Text = "" 'Clear TextBox1
            textbox1Value = 0 'Clear numeric value of TextBox
            ' clrcounter becomes 1 only in these single-field blocks, so a value of 1 always means
            ' the last tap on the clear image emptied one field.
            clrcounter = 1
        End If
        'If the picture box is clicked and if TextBox2 is in focus
        If TextBox2.Focused Then
            TextBox2.Text = "" 'Clear TextBox2
            textbox2Value = 0 'Clear numeric value of TextBox
            clrcounter = 1
        End If
        'If the picture box is clicked and if TextBox3 is in focus
        If TextBox3.Focused Then
            TextBox3.Text = "" 'Clear TextBox3
            textbox3Value = 0 'Clear numeric value of TextBox
            clrcounter = 1
        End If
        'If the picture box is clicked and if TextBox4b is in focus
        If TextBox4b.Focused Then
            TextBox4b.Text = "" 'Clear TextBox4b
            textbox4bValue = 0 'Clear numeric value of TextBox
            clrcounter = 1
        End If
        'If the picture box is clicked and if TextBox5 is in focus
        If TextBox5.Focused Then
            TextBox5.Text = "" 'Clear TextBox5
            textbox5Value = 0 'Clear numeric value of TextBox
            clrcounter = 1
        End If
        'If the picture box is clicked and if TextBox6 is in focus
        If TextBox6.Focused Then
            TextBox6.Text = "" 'Clear TextBox6
            textbox6Value = 0 'Clear numeric value of TextBox
            clrcounter = 1
        End If
        'If the picture box is clicked and if TextBox7b is in focus
        If TextBox7b.Focused Then
            TextBox7b.Text = "" 'Clear TextBox7b
            textbox7bValue = 0 'Clear numeric value of TextBox
            clrcounter = 1
        End If
        'If the picture box is clicked and if TextBox8 is in focus
        If TextBox8.Focused Then
            TextBox8.Text = "" 'Clear TextBox8
            textbox8Value = 0 'Clear numeric value of TextBox
            clrcounter = 1
        End If
        'If the picture box is clicked and if TextBox9 is in focus
        If TextBox9.Focused Then
            TextBox9.Text = "" 'Clear TextBox9
            textbox9Value = 0 'Clear numeric value of TextBox
            clrcounter = 1
        End If

    End Sub

#End Region

#Region " Set TextBox Focused Property When User Clicks On or Off TextBox - Use these methods to change the txtbox in focus "

    ' Set the clear text counter to 0 anytime a user clicks on a textbox or off a textbox.  Once clear text counter is 0 the clear button has to be hit twice before information is cleared
    Private Sub TextBox1_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        ' GotFocus also fires when focus is moved by code. So the arrow, the clear-all step and
        ' the reset after saving all cancel a pending clear-all through these handlers, just as a
        ' tap on a box does.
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

#End Region

#Region " Picture Box Cast Arrow - used to move to the next field "

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' A Focus call below can make the next box Focused before the following If is tested.
        ' Without focusSet, one tap could then walk down the whole chain. With the flag, one tap
        ' moves exactly one field, in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9.
        Dim focusSet As Integer = 0 'Use this variable to only set focus one time

        'If the picture box is clicked and if TextBox1 is in focus
        If TextBox1.Focused And focusSet = 0 Then
            TextBox2.Focus()
            'Change focus to TextBox2
            focusSet = 1
        End If

        'If the picture box is clicked and if TextBox2 is in focus
        If TextBox2.Focused And focusSet = 0 Then
            TextBox3.Focus()
            'Change focus to TextBox3
            focusSet = 1
        End If
        'If the picture box is clicked and if TextBox3 is in focus
        If TextBox3.Focused And focusSet = 0 Then
            TextBox4b.Focus()
            'Change focus to TextBox4b
            focusSet = 1
        End If
        'If the picture box is clicked and if TextBox4b is in focus
        If TextBox4b.Focused And focusSet = 0 Then
            TextBox5.Focus()
            'Change focus to TextBox5
            focusSet = 1
        End If
        'If the picture box is clicked and if TextBox5 is in focus
        If TextBox5.Focused And focusSet = 0 Then
            TextBox6.Focus()
            'Change focus to TextBox6
            focusSet = 1
        End If
        'If the picture box is clicked and if TextBox6 is in focus
        If TextBox6.Focused And focusSet = 0 Then
            TextBox7b.Focus()
            'Change focus to TextBox7b
            focusSet = 1
        End If
        'If the picture box is clicked and if TextBox7b is in focus
        If TextBox7b.Focused And focusSet = 0 Then
            TextBox8.Focus()
            'Change focus to TextBox8
            focusSet = 1
        End If
        'If the picture box is clicked and if TextBox8 is in focus
        If TextBox8.Focused And focusSet = 0 Then
            TextBox9.Focus()
            'Change focus to TextBox9
            focusSet = 1
        End If
        'If the picture box is clicked and if TextBox9 is in focus
        If TextBox9.Focused And focusSet = 0 Then
            ' From the last reps box the arrow wraps back to the first set number box. If no text
            ' box has focus, the tap does nothing.
            TextBox1.Focus()
            'Change focus to TextBox1
            focusSet = 1
        End If
    End Sub
#End Region

#Region " Picture Box Save Button Clicked to Save - User clicks the save disk to save to the db "

    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        'Begin Database Operations
        CreateDatabase() 'Call subroutine to ensure pww_dbase exists before beginning

        ' savecounter is 1 only while this block runs and goes back to 0 before the handler ends.
        ' Every later tap on the save image therefore inserts three more rows; separate taps are
        ' not kept from saving the same sets twice.
        If savecounter = 0 Then 'If this is the first time the user clicks save
            savecounter = 1 'Set the save counter to 1 so the save code doesn't get executed more than once
            ' Every saved number is read from the module-level value variables, not from the Text
            ' of the boxes. Those variables change only in the keypad handlers, the clear handler
            ' and the reset after a save. So a field never filled is saved as 0, and text that
            ' reaches a box by any other way is not what gets stored.
            exSet1 = textbox1Value 'Assign the numeric value of TextBox1 to this variable for the exercise's first set number
            exWeight1 = textbox2Value 'Assign the numeric value of TextBox2 to this variable for the weight used in the exercise's first set
            exReps1 = textbox3Value 'Assign the numeric value of TextBox3 to this variable for the reps done for the exercise's first set

            exSet2 = textbox4bValue 'Assign the numeric value of TextBox4b to this variable for the exercise's second set number
            exWeight2 = textbox5Value 'Assign the numeric value of TextBox5 to this variable for the weight used in the exercise's second set
            exReps2 = textbox6Value 'Assign the numeric value of TextBox6 to this variable for the reps done for the exercise's second set

            exSet3 = textbox7bValue 'Assign the numeric value of TextBox7b to this variable for the exercise's third set number
            exWeight3 = textbox8Value 'Assign the numeric value of TextBox8 to this variable for the weight used in the exercise's third set
            exReps3 = textbox9Value 'Assign the numeric value of TextBox9 to this variable for the reps done for the exercise's third set

            ' Date.Today has no time part, so every set saved on one day carries the same date at
            ' midnight. Two saves on the same day cannot be told apart by date alone.
            workout_date = Date.Today 'Assign todays date value from the computer to this variable

            Dim reply As MsgBoxResult

            'To save to a database we must 1) Define a SqlCeConnection that specifies our database file and create a SqlCeCommand used to execute SQL statements
            'SqlCeCommand.ExecuteNonQuery Method is used to send instructions to the database like Create Table, Insert, Update, Delete which need no returned values

            user_name = "xxx"
            ' This name is also written into the exercise column, which is nchar(35). "Reverse
            ' Preacher Curls" has 22 characters, so the stored value is padded with 13 trailing
            ' spaces, and values read back carry that padding.
            thisexercise = "Reverse Preacher Curls" 'Store this exercise name to a variable for use when asking the user if they should save
            Dim conn As SqlCeConnection = Nothing
            ' The three inserts are separate statements with no transaction around them. If one
            ' throws a SqlCeException, the inserts after it are skipped, rows already inserted
            ' stay in the table, and the error is shown in place of the saved message.
            Try
                ' here we we open a connection. Since the connection is long-lived, 
                ' open it only once and do not close it until you are done with it.
                ' if we plan to be in a multi-threaded env we need to allocate a new connection for each thread.
                conn = New SqlCeConnection("Data Source =" + "\My Documents\pww_dbase.sdf")
                'Create command object for workouts table
                Dim cmd As SqlCeCommand = conn.CreateCommand()
                ' Each set gets its own command with its own parameter collection, so no value
                ' from one set can carry into the next.
                Dim cmd2 As SqlCeCommand = conn.CreateCommand()
                Dim cmd3 As SqlCeCommand = conn.CreateCommand()
                ' The ? markers carry no names, so SQL Server Compact binds them by position. The
                ' Add calls below must stay in the same order as this column list: user_name,
                ' date, exercise, set_number, weight, reps. The names given to each SqlCeParameter
                ' are only used by the lookups below that set the values.
                cmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                'NOTE: When in parameters are identified with a question mark it doesn't specify the data type or length, so we define those paramaters in the next code block
                cmd.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                ' set_number, weight and reps are int columns. The keypad caps each value at
                ' 10000, well inside that range.
                cmd.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmd.Parameters("user_name").Value = user_name
                cmd.Parameters("date").Value = workout_date
                cmd.Parameters("exercise").Value = thisexercise
                cmd.Parameters("set_number").Value = exSet1
                cmd.Parameters("weight").Value = exWeight1
                cmd.Parameters("reps").Value = exReps1
                ' The connection is opened once, after the first command is built, and stays open
                ' for all three inserts. cmd2 and cmd3 were created from it before it opened and
                ' run on that same open connection.
                conn.Open() 'Open the data connection
                cmd.ExecuteNonQuery() 'Execute the sql statement

                'Insert second set into the database
                cmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                'NOTE: When in parameters are identified with a question mark it doesn't specify the data type or length, so we define those paramaters in the next code block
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
                cmd2.ExecuteNonQuery() 'Execute the sql statement

                'Insert third set into the database
                cmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                'NOTE: When in parameters are identified with a question mark it doesn't specify the data type or length, so we define those paramaters in the next code block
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
                cmd3.ExecuteNonQuery() 'Execute the sql statement

            Catch ex As SqlCeException
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' always clean your resources, in this case the connection
                If conn.State = Data.ConnectionState.Open Then
                    ' The connection is closed only if it reached the Open state, so a failure
                    ' before conn.Open() leaves nothing open to close.
                    conn.Close()
                End If
            End Try

            'Ask the user if they have more sets to add
            reply = MsgBox("Your " & thisexercise & " sets have been saved." & " " & "Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")

            ' Yes empties all nine boxes and their values for another round of sets, and the sheet
            ' stays open. Cancel matches neither branch, so the boxes keep their numbers and the
            ' next tap on save inserts the same three sets again.
            If reply = MsgBoxResult.Yes Then 'yes
                'Clear focus and values from TextBoxes
                TextBox1.Text = "" 'Clear TextBox1
                textbox1Value = 0 'Clear numeric value of TextBox
                TextBox2.Text = "" 'Clear TextBox2
                textbox2Value = 0 'Clear numeric value of TextBox
                TextBox3.Text = "" 'Clear TextBox3
                textbox3Value = 0 'Clear numeric value of TextBox
                TextBox4b.Text = "" 'Clear TextBox4
                textbox4bValue = 0 'Clear numeric value of TextBox
                TextBox5.Text = "" 'Clear TextBox5
                textbox5Value = 0 'Clear numeric value of TextBox
                TextBox6.Text = "" 'Clear TextBox6
                textbox6Value = 0 'Clear numeric value of TextBox
                TextBox7b.Text = "" 'Clear TextBox7
                textbox7bValue = 0 'Clear textbox7bValue value
                TextBox8.Text = "" 'Clear TextBox8
                textbox8Value = 0 'Clear numeric value of TextBox
                TextBox9.Text = "" 'Clear TextBox9
                textbox9Value = 0 'Clear numeric value of TextBox
                ' Focus goes back to the first set number box so keypad taps have a target; its
                ' GotFocus handler also resets clrcounter.
                TextBox1.Focus() 'Set the focus to the first TextBox1
            End If

            ' No hides the sheet without disposing it. The boxes and value variables keep their
            ' numbers if this same instance is shown again.
            If reply = MsgBoxResult.No Then
                'Hide this sheet
                Me.Hide()
            End If
            ' Reset for the next tap on save; see the note at the top of this block.
            savecounter = 0

        End If


    End Sub
#End Region

End Class
