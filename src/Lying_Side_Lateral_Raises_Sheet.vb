' A touch-screen entry sheet for one exercise: digit pictures act as a keypad that types into nine
' number boxes, laid out as three rows of set number, weight and reps, and a save picture writes
' the three rows to a local SQL Server Compact database. The keypad, clear and hop handlers act on
' whichever text box has focus, and they keep an integer copy of each box in the textboxNValue
' fields, which the save handler reads instead of the box text. The clrcounter field links the
' clear handler with the digit and GotFocus handlers to give a two-press clear-all, and
' savecounter guards the save. Saving first calls CreateDatabase so that the database file and its
' table exist before the inserts run. The menu handlers open other forms through instances held in
' formTracker.
Option Explicit On 
''' <summary>
''' Form whose Shared Main can start the application with this sheet as its main window.
''' </summary>
Public Class Lying_Side_Lateral_Raises_Sheet

    ''' <summary>
    ''' InitializeComponent must run before anything else touches the controls, because every
    ''' handler below reads TextBox1 through TextBox9 directly.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Runs this sheet as the application's main form; Application.Run returns only when the form
    ''' closes, so hiding it after a save does not end the message loop.
    ''' </summary>
    Shared Sub Main()
        Application.Run(New Lying_Side_Lateral_Raises_Sheet)
    End Sub

#Region " General Declarations - frmLying_Side_Lateral_Raises_Sheet "
    'General Variable Declarations

    Dim textbox1Value As Integer
    ''' <summary>
    ''' With textbox1Value above, these nine fields hold the number in each box, in box order: 1, 2
    ''' and 3 are set, weight and reps of the first row, 4b, 5 and 6 the second row, and 7b, 8 and 9
    ''' the third. Only the keypad, clear and post-save reset code write them, and the save reads
    ''' them instead of the box text.
    ''' </summary>
    Dim textbox2Value As Integer
    Dim textbox3Value As Integer
    Dim textbox4bValue As Integer
    Dim textbox5Value As Integer
    Dim textbox6Value As Integer
    Dim textbox7bValue As Integer
    Dim textbox8Value As Integer
    Dim textbox9Value As Integer
    ''' <summary>
    ''' Clear-all flag: 1 means the last action was a clear of one box, so the next clear press
    ''' empties every box. Any digit press or any move of focus sets it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while the save handler runs and back to 0 when it finishes or fails; a save press
    ''' that comes while it is 1 does nothing.
    ''' </summary>
    Dim savecounter As Integer = 0

    ''' <summary>
    ''' Values shared by every row of one save: the fixed user name, today's date and the exercise
    ''' label.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As Date
    Dim thisexercise As String
    ''' <summary>
    ''' The three set/weight/reps triples, copied from the nine box fields at save time, one triple
    ''' for each inserted row.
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

#End Region
#Region " Menu Routines - frmLying_Side_Lateral_Raises_Sheet "

    ''' <summary>
    ''' Always opens a fresh wizard: an existing one is closed and replaced rather than shown again,
    ''' unlike the other menu handlers, which reuse the instance held in formTracker.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        Else
            ' Close comes before the new instance is made, so this handler never leaves two
            ' wizards open.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Like the handlers below it, this creates the form in formTracker only the first time; later
    ''' calls show the same instance, with whatever state it kept.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping()
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy()
        End If
        formTracker.frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts()
        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs()
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos()
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain()
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started()
        End If
        formTracker.frmGetting_Started.Show()
    End Sub
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs()
        End If
        formTracker.frmFaqs.Show()
    End Sub
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts()
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub
#End Region
#Region " Form Load Procedure - frmLying_Side_Lateral_Raises_Sheet "
    ''' <summary>
    ''' Puts focus in the first box so that keypad presses land there without a tap first; the digit
    ''' handlers change nothing when no box has focus.
    ''' </summary>
    Private Sub Lying_Side_Lateral_Raises_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub
#End Region


#Region " Create Database - frmLying_Side_Lateral_Raises_Sheet "

    ''' <summary>
    ''' Makes sure the database file and its Workout_ppc table exist before a save. The work happens
    ''' only when the file is absent; an existing file is used as it is, with no check of its
    ''' tables, so every call after the first costs only a file-exists test.
    ''' </summary>
    Private Sub CreateDatabase()

        ' Device path of the database; the two connection strings in this form spell the same path
        ' out again and must be changed along with it.
        Const strPath As String = "\My Documents\pww_dbase.sdf"

        Dim strSQLCE As String
        'In this code we are going to use SqlServerCe, so declare the following

        Dim conPath As String = "data source=" & strPath

        ' When the file already exists, the whole method is skipped.
        If Not System.IO.File.Exists(strPath) Then

            'Instantiate a sql compact engine object as en
            Dim en As New SqlServerCe.SqlCeEngine(conPath)

            'The create database method checks the path, if no database,
            'then the database is created.
            en.CreateDatabase()
            ' The engine is released before the connection below opens the newly made file.
            en.Dispose()

            Dim conn As SqlServerCe.SqlCeConnection
            ' Same path as strPath, written out in full.
            conn = New SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                conn.Open()

                ' Column layout that the save handler's inserts rely on. IDENTITY(0,1) numbers
                ' rows from 0 upward in steps of 1, so the first saved set gets exercise_id 0. The
                ' nchar columns are fixed width, so a 25-character exercise name is padded to 35.
                strSQLCE = "CREATE TABLE Workout_ppc " & _
                      "(exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
                      "user_name nchar(30)," & _
                      "date datetime," & _
                      "exercise nchar(35)," & _
                      "set_number int," & _
                      "weight int," & _
                      "reps int," & _
                      "comment nchar(255))"
                Dim Command As New SqlServerCe.SqlCeCommand(strSQLCE, conn)
                Command.CommandType = CommandType.Text
                ' If this throws, the Finally block still closes the connection and the exception
                ' goes to the caller; the file already exists by then, so later calls do not try
                ' the table again.
                Command.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try
        End If

    End Sub
#End Region

#Region " Help and Button Picture Boxes -frmLying_Side_Lateral_Raises_Sheet "
    '#######Button Picturess#######

    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Digit key 1. Each keypad handler appends its digit to the focused box, resets that box
        ' to the lone digit when the result is over 10000, and stores the number in the matching
        ' field. A digit press also cancels a pending clear-all, which is why clrcounter is zeroed
        ' first.
        clrcounter = 0
        ' Only one control holds focus, so at most one of these nine blocks runs, and the box must
        ' still have focus while the picture is clicked. If no box has focus, the press does
        ' nothing.
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "1"

            ' This comparison converts the box text to a number. Example: "1000" followed by 1 is
            ' 10001, which is over 10000, so the box restarts as "1".
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The text is converted to Integer implicitly. It is never empty at this point,
            ' because a digit was just appended, and the limit keeps it well inside Integer range.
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
        ' TextBox4b and TextBox7b start the second and third rows; the blocks follow the same box
        ' order as the hop key.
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
    ''' Digit key 2, with the same steps as key 1. Example: "9999" followed by 2 gives "99992",
    ''' which is over the limit, so the box becomes "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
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
    ''' Digit key 3, with the same steps. Digits build up left to right: "12" followed by 3 gives
    ''' "123", stored as 123.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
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
    ''' Digit key 4, with the same steps. A box that was cleared to "" becomes "4", and its field
    ''' becomes 4.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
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
    ''' Digit key 5, with the same steps. A leading zero stays in the text: "0" followed by 5 shows
    ''' "05", while the field holds 5.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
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
    ''' Digit key 6, with the same steps. "5000" followed by 6 gives 50006, so the box restarts as
    ''' "6".
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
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
    ''' Digit key 7, with the same steps. "999" followed by 7 gives 9997, which stays; "1000"
    ''' followed by 7 gives 10007, which resets to "7".
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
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
    ''' Digit key 8, with the same steps. "2500" followed by 8 gives 25008, so the box restarts as
    ''' "8".
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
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
    ''' Digit key 9, with the same steps. "45" followed by 9 gives "459", stored as 459.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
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
    ''' Digit key 0, with the same steps. "1000" followed by 0 gives exactly 10000, which is not
    ''' over the limit, so it stays and 10000 is the largest value a box keeps. "10000" followed by
    ''' 0 gives 100000, and the box resets to "0".
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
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

#End Region
#Region " Clear Picture Box - frmLying_Side_Lateral_Raises_Sheet"

    ''' <summary>
    ''' Clear key with two stages. The first press empties only the focused box and sets clrcounter
    ''' to 1. A second press, with no digit press or focus change in between, empties all nine boxes
    ''' and returns focus to the first. Example: with focus in TextBox5 holding "40", one press
    ''' leaves that box empty, and a second press empties every box.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        'Clear Picture Box 
        If clrcounter = 1 Then
            ' Second press: both the text and the stored field of every box are wiped, so a save
            ' now would see zeros.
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
            ' The flag drops to 0 here. Once TextBox1 holds focus, though, the TextBox1 block
            ' below also runs and sets it back to 1, so a further press clears everything again.
            clrcounter = 0
            ' Focus goes back to the first box so that the keypad starts a new entry there.
            TextBox1.Focus()
        End If
        ' The clear-all block runs before these per-box blocks, so it reads the flag before this
        ' press sets it. Swapping the order would make a single press clear every box.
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
#End Region
#Region " Clear Flag - frmLying_Side_Lateral_Raises_Sheet "
    ''' <summary>
    ''' Moving into any box cancels a pending clear-all, so the second clear press must come while
    ''' the same box still holds focus. These handlers also fire when the hop and clear keys move
    ''' focus in code.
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
#End Region

#Region " Left to Right Box Hop - frmLying_Side_Lateral_Raises_Sheet "

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Characters are compared by code: anything below '0' or above '9' is dropped unless it is
        ' a control character, so backspace still edits. Keys typed this way change the box text
        ' but not its textboxNValue field.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Next-box key: moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9, then
    ''' from TextBox9 back to TextBox1. The move raises the new box's GotFocus, which cancels a
    ''' pending clear-all.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Stops the chain after one move. Without it, moving from TextBox1 to TextBox2 would make
        ' the next check see TextBox2 focused and hop again, all the way to TextBox9 and round to
        ' TextBox1, so the press would end where it began.
        Dim hopCounter As Integer = 0
        If TextBox1.Focused And hopCounter = 0 Then
            TextBox2.Focus()
            hopCounter = 1
        End If
        If TextBox2.Focused And hopCounter = 0 Then
            TextBox3.Focus()
            hopCounter = 1
        End If
        If TextBox3.Focused And hopCounter = 0 Then
            TextBox4b.Focus()
            hopCounter = 1
        End If
        If TextBox4b.Focused And hopCounter = 0 Then
            TextBox5.Focus()
            hopCounter = 1
        End If
        If TextBox5.Focused And hopCounter = 0 Then
            TextBox6.Focus()
            hopCounter = 1
        End If
        If TextBox6.Focused And hopCounter = 0 Then
            TextBox7b.Focus()
            hopCounter = 1
        End If
        If TextBox7b.Focused And hopCounter = 0 Then
            TextBox8.Focus()
            hopCounter = 1
        End If
        If TextBox8.Focused And hopCounter = 0 Then
            TextBox9.Focus()
            hopCounter = 1
        End If
        ' This wrap back to the first box comes last, so it acts only on a TextBox9 focus that was
        ' there before the press.
        If TextBox9.Focused And hopCounter = 0 Then
            TextBox1.Focus()
            hopCounter = 1
        End If
    End Sub
#End Region

#Region " Save Record - frmLying_Side_Lateral_Raises_Sheet "

    '####### Save Picture Box ######

    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Ensures the file and table exist before the inserts; once the file exists, this call
        ' does nothing.
        CreateDatabase()
        ' The guard is set before any work, and both exits below clear it again.
        If savecounter = 0 Then
            savecounter = 1
            ' Boxes 1, 2 and 3 give the first row, 4b, 5 and 6 the second, and 7b, 8 and 9 the
            ' third. Boxes never filled hold 0, and all three rows are inserted regardless, so an
            ' empty sheet saves three rows of zeros.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' DateTime.Today carries the date with a midnight time, so every set saved on the same
            ' day gets the same date value.
            workout_date = DateTime.Today

            ' Fixed labels. The exercise label is 25 characters, inside its nchar(35) column, and
            ' the user name must stay within the 30 characters set for its parameter.
            user_name = "xxx"
            thisexercise = "Lying Side Lateral Raises"
            Dim mySqlConnection As SqlServerCe.SqlCeConnection
            ' Set to Nothing first so that the Finally block can refer to the variable.
            mySqlConnection = Nothing

            Try
                ' Same database path as CreateDatabase, written out again.
                mySqlConnection = New SqlServerCe.SqlCeConnection( _
                "Data Source =\My Documents\pww_dbase.sdf")
                Dim workoutCMD1 As SqlServerCe.SqlCeCommand = mySqlConnection.CreateCommand()
                Dim workoutCMD2 As SqlServerCe.SqlCeCommand = mySqlConnection.CreateCommand()
                Dim workoutCMD3 As SqlServerCe.SqlCeCommand = mySqlConnection.CreateCommand()
                ' The ? markers are positional, so the parameters must be added in the column
                ' order user_name, date, exercise, set_number, weight, reps. Their names serve
                ' only to look them up when the values are set below.
                workoutCMD1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The sizes 30 and 35 match the nchar widths in CreateDatabase's table.
                workoutCMD1.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                workoutCMD1.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                workoutCMD1.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                workoutCMD1.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                workoutCMD1.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                workoutCMD1.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))

                workoutCMD1.Parameters("user_name").Value = user_name
                workoutCMD1.Parameters("date").Value = workout_date
                workoutCMD1.Parameters("exercise").Value = thisexercise
                workoutCMD1.Parameters("set_number").Value = exSet1
                workoutCMD1.Parameters("weight").Value = exWeight1
                workoutCMD1.Parameters("reps").Value = exReps1
                ' The connection opens only after the first command is fully built, and it stays
                ' open for all three inserts.
                mySqlConnection.Open()
                ' Each insert runs by itself, with no transaction around the three, so if a later
                ' one fails, the rows already inserted stay in the table.
                workoutCMD1.ExecuteNonQuery()

                ' Second row: same statement and parameter order, filled from the 4b, 5 and 6
                ' values.
                workoutCMD2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                workoutCMD2.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                workoutCMD2.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                workoutCMD2.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                workoutCMD2.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                workoutCMD2.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                workoutCMD2.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))

                workoutCMD2.Parameters("user_name").Value = user_name
                workoutCMD2.Parameters("date").Value = workout_date
                workoutCMD2.Parameters("exercise").Value = thisexercise
                workoutCMD2.Parameters("set_number").Value = exSet2
                workoutCMD2.Parameters("weight").Value = exWeight2
                workoutCMD2.Parameters("reps").Value = exReps2
                workoutCMD2.ExecuteNonQuery()

                ' Third row, filled from the 7b, 8 and 9 values.
                workoutCMD3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                workoutCMD3.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                workoutCMD3.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                workoutCMD3.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                workoutCMD3.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                workoutCMD3.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                workoutCMD3.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))

                workoutCMD3.Parameters("user_name").Value = user_name
                workoutCMD3.Parameters("date").Value = workout_date
                workoutCMD3.Parameters("exercise").Value = thisexercise
                workoutCMD3.Parameters("set_number").Value = exSet3
                workoutCMD3.Parameters("weight").Value = exWeight3
                workoutCMD3.Parameters("reps").Value = exReps3
                workoutCMD3.ExecuteNonQuery()

            Catch ex As SqlServerCe.SqlCeException
                ' Only SqlCeException is caught here. The message names the exercise, and
                ' savecounter is cleared so that the save key works again.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, _
                    MsgBoxStyle.Critical, "Workout Wizard")
                savecounter = 0
                ' Exit Sub still runs the Finally block, so the connection is closed before the
                ' handler returns.
                Exit Sub
            Finally
                ' Closes the connection only if it was opened.
                If mySqlConnection.State = ConnectionState.Open Then
                    mySqlConnection.Close()
                End If
            End Try
            Dim message, title As String
            Dim myValue As MsgBoxResult

            ' Set prompt.
            message = "Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?"
            ' Set title.
            title = "Workout Wizard"

            ' Display message.
            myValue = MsgBox(message, _
                MsgBoxStyle.YesNoCancel, title)
            ' Yes empties the boxes and their fields and returns focus to the first box for the
            ' next three sets. No hides the form without closing it, so its fields and box text
            ' remain. Cancel leaves the boxes filled, and pressing save again would insert the
            ' same three rows, since nothing here checks for duplicates.
            If myValue = MsgBoxResult.Yes Then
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
            If myValue = MsgBoxResult.No Then
                ' Hiding keeps this instance, and its values, alive.
                Me.Hide()
            End If
            ' Reached after any of the three answers, so the save key is re-armed in every case.
            savecounter = 0
        End If
    End Sub

#End Region
End Class
