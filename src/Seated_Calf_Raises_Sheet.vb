' Records three sets of seated calf raises. A keypad of picture boxes types digits into whichever
' of nine number boxes has focus, a clear key empties one box or, on a second press, all of them,
' and a next key moves focus round the boxes in a fixed ring. The keypad and clear handlers keep
' nine Integer fields in step with the boxes, and the save handler reads those fields, not the box
' text, into three rows of set number, weight and reps. Saving first makes sure the SQL Server
' Compact database file and its Workout_ppc table exist, then inserts one row per set with today's
' date and asks whether more sets will follow. Two counters hold shared state: clrcounter records
' whether the last action was a single-box clear, and savecounter blocks a second save while one
' is running.
Imports System
Imports System.IO
Imports System.Data.SqlServerCe
Imports System.Drawing.Text
Public Class Seated_Calf_Raises_Sheet

    ''' <summary>
    ''' Each of these nine fields holds the Integer form of the text box with the matching name.
    ''' They are written only by the keypad handlers, the clear handler and the save handler's
    ''' reset. The save reads these fields rather than the box text, so a number typed straight from
    ''' the keyboard is picked up only when a later keypad digit copies the whole box text into the
    ''' field.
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
    ''' Set to 1 by a clear that empties one box, and a second clear while it is still 1 empties all
    ''' nine. Any digit press or a box gaining focus sets it back to 0. clrCounter and clrcounter
    ''' elsewhere in this class are this same field, because Visual Basic names are not
    ''' case-sensitive.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Holds 1 while a save is running so a click that arrives before it finishes is skipped. It
    ''' returns to 0 when the save reaches its end or when a SqlCeException is caught.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' These three values are copied into every row a save writes, and the save handler assigns
    ''' them just before the inserts.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As DateTime
    Dim thisexercise As String
    ''' <summary>
    ''' The nine boxes map to three sets in order: TextBox1, TextBox2 and TextBox3 give the set
    ''' number, weight and reps of the first row, TextBox4b to TextBox6 give the second, and
    ''' TextBox7b to TextBox9 give the third.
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
    ''' InitializeComponent builds the designer-made controls, so the text boxes and picture boxes
    ''' the handlers use exist only after this call.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Starts a message loop with a new sheet as its main form, so this sheet can also serve as the
    ''' program's entry point; the loop ends when that form closes.
    ''' </summary>
    Shared Sub Main()
        Application.Run(New Seated_Calf_Raises_Sheet())
    End Sub 'Main

    ''' <summary>
    ''' Unlike the other menu handlers, this one closes any wizard already open and shows a new
    ''' instance on every click, so the old wizard object is replaced each time.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If (formTracker.frmWorkoutWizard Is Nothing) Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else 'form exists
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Each of these menu handlers creates its form only the first time and keeps it on
    ''' formTracker, so later calls show that same instance with whatever state it still holds.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmshaping Is Nothing) Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmanatomy Is Nothing) Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmwts Is Nothing) Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmtraininglogs Is Nothing) Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmexDemos Is Nothing) Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmMuscleGain Is Nothing) Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
    End Sub
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmGetting_Started Is Nothing) Then
            formTracker.frmGetting_Started = New Getting_Started
        End If
        formTracker.frmGetting_Started.Show()
    End Sub
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmFaqs Is Nothing) Then
            formTracker.frmFaqs = New Faqs
        End If
        formTracker.frmFaqs.Show()
    End Sub
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (formTracker.frmSaving_and_Viewing_Workouts Is Nothing) Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

    ''' <summary>
    ''' Putting focus in the first box on load lets keypad presses go to TextBox1 at once, because
    ''' the keypad handlers write only to a focused box.
    ''' </summary>
    Private Sub Seated_Calf_Raises_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub


    ''' <summary>
    ''' Called at the start of every save. Only the file's existence is checked: when the file is
    ''' missing, it creates the database and the Workout_ppc table, and when the file is already
    ''' there, it does nothing.
    ''' </summary>
    Private Sub CreateDatabase()
        If Not System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then
            ' Create the CE database
            Dim db As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            ' SqlCeEngine creates the empty file and is disposed before a separate connection
            ' opens that file to add the table.
            db.CreateDatabase()
            db.Dispose()
            Dim conn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                conn.Open()
                ' exercise_id is IDENTITY(0,1), so the first row gets 0 and each later row one
                ' more. The nchar sizes 30 and 35 match the sizes the save handler gives its
                ' user_name and exercise parameters. The save never writes comment, so that column
                ' stays NULL.
                Dim cmdText As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim cmd As New SqlCeCommand(cmdText, conn)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()
            Finally
                ' Closing here releases the connection whether or not CREATE TABLE succeeds.
                ' Nothing in this method catches, so any exception still leaves CreateDatabase.
                conn.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Keypad key for the digit 1. It is wired to both Click and DoubleClick, so a quick second tap
    ''' that arrives as a double-click still adds a digit. The keys PictureBox2 to PictureBox10
    ''' follow the same steps with their own digit, and PictureBox10 gives 0.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit press cancels a pending all-clear, so the next clear press empties only the
        ' focused box.
        clrCounter = 0
        'If it has focused
        If TextBox1.Focused Then
            ' Appending builds the number left to right: a box holding "12" becomes "125" after
            ' the 5 key.
            TextBox1.Text = TextBox1.Text & "1"
            ' The text is compared with the number 10000 by converting it to a Double. Once the
            ' value would pass 10000, the box restarts at the digit just pressed: "1000" becomes
            ' "10001", which is over the limit, so the box shows "1".
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The text is converted to Integer here. A leading zero is dropped in the field but
            ' stays in the box, so "05" is stored as 5.
            textbox1Value = TextBox1.Text
        End If

        ' These are separate Ifs rather than ElseIf, but only one control can hold focus, so a
        ' single box changes per press.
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

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrCounter = 0
        'If it has focused
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "2"
            ' With "5000" in the box, pressing 2 gives "50002", which is over 10000, so the box
            ' restarts as "2".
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

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrCounter = 0
        'If it has focused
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

    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrCounter = 0
        'If it has focused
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

    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrCounter = 0
        'If it has focused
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

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrCounter = 0
        'If it has focused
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

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrCounter = 0
        'If it has focused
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


    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrCounter = 0
        'If it has focused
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

    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrCounter = 0
        'If it has focused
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
    ''' "1000" followed by 0 gives "10000", which is not greater than 10000 and is kept, so 10000 is
    ''' the largest value the keypad can build. Another 0 gives "100000", and the box resets to "0".
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrCounter = 0
        'If it has focused
        If TextBox1.Focused Then
            ' Pressing 0 in an empty box gives "0", and the field becomes 0.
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
    ''' Clear key. The first press empties only the focused box and sets clrCounter to 1, and a
    ''' second press with no digit or focus change in between empties all nine. Example: with "120"
    ''' in TextBox5, one press leaves TextBox5 empty, and a second press blanks every box and moves
    ''' focus to TextBox1.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' The all-clear branch runs before the single-box checks below, so it sees the counter
        ' left by the previous press rather than one set in this call.
        If (clrCounter = 1) Then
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
            clrCounter = 0
            ' If TextBox1 now has focus, the TextBox1 check below also runs in this same call and
            ' sets the counter back to 1, so a further press empties all boxes again.
            TextBox1.Focus()
        End If
        ' Each single-box branch blanks the text and zeroes the field together, so the save
        ' handler, which reads the fields, sees the cleared value.
        If TextBox1.Focused Then
            TextBox1.Text = ""
            textbox1Value = 0
            clrCounter = 1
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
    ''' Moving to another box cancels a pending all-clear, so a clear press after a focus change
    ''' empties only the newly focused box. The other eight GotFocus handlers do the same for their
    ''' boxes.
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
        ' Characters compare by their code, so any character outside "0" to "9" that is not a
        ' control character is dropped by setting Handled before the box inserts it.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next key. It moves focus one step along the ring TextBox1, 2, 3, 4b, 5, 6, 7b, 8, 9 and back
    ''' to TextBox1. If none of the nine boxes has focus, nothing moves.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' nextTextbox stops a cascade. Without it, once TextBox1 hands focus to TextBox2, the next
        ' If would find TextBox2 focused and move on again, and one press would run through the
        ' later boxes.
        Dim nextTextbox As Integer = 0
        If TextBox1.Focused And nextTextbox = 0 Then
            TextBox2.Focus()
            nextTextbox = 1
        End If
        If TextBox2.Focused And nextTextbox = 0 Then
            TextBox3.Focus()
            nextTextbox = 1
        End If
        If TextBox3.Focused And nextTextbox = 0 Then
            TextBox4b.Focus()
            nextTextbox = 1
        End If
        If TextBox4b.Focused And nextTextbox = 0 Then
            TextBox5.Focus()
            nextTextbox = 1
        End If
        If TextBox5.Focused And nextTextbox = 0 Then
            TextBox6.Focus()
            nextTextbox = 1
        End If
        If TextBox6.Focused And nextTextbox = 0 Then
            TextBox7b.Focus()
            nextTextbox = 1
        End If
        If TextBox7b.Focused And nextTextbox = 0 Then
            TextBox8.Focus()
            nextTextbox = 1
        End If
        If TextBox8.Focused And nextTextbox = 0 Then
            TextBox9.Focus()
            nextTextbox = 1
        End If
        ' The last box wraps round to the first, so repeated presses cycle through all nine.
        If TextBox9.Focused And nextTextbox = 0 Then
            TextBox1.Focus()
            nextTextbox = 1
        End If
    End Sub

    ''' <summary>
    ''' Save key, wired to Click only. It writes the three sets as three rows and then asks whether
    ''' more sets will follow: Yes empties the boxes for another round, No hides the form, and
    ''' Cancel leaves the entries in place.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' The file and table are ensured before the inserts run. This call sits outside the Try
        ' below, so an exception it raises is not handled by the Catch there.
        CreateDatabase()
        ' The guard is checked and set before any other work, so a second click while this save is
        ' still running does nothing.
        If savecounter = 0 Then
            savecounter = 1
            Dim question As MsgBoxResult
            ' Values come from the Integer fields, not from the box text, so a box left empty
            ' saves as 0. Every successful save inserts all three rows, including sets left blank.
            exset1 = CInt(textbox1Value)
            exWeight1 = CInt(textbox2Value)
            exReps1 = CInt(textbox3Value)
            exSet2 = CInt(textbox4bValue)
            exWeight2 = CInt(textbox5Value)
            exReps2 = CInt(textbox6Value)
            exSet3 = CInt(textbox7bValue)
            exWeight3 = CInt(textbox8Value)
            exReps3 = CInt(textbox9Value)
            ' Date.Today carries the date with the time at midnight, so every row saved on one day
            ' has the same date value.
            workout_date = Date.Today
            ' The user name is a fixed string, so all rows saved from this sheet share it.
            user_name = "xxx"
            ' This name goes into each row and into both the success and the failure message.
            thisexercise = "Seated Calf Raises"

            ' Declared outside the Try so the Finally block can reach the connection.
            Dim sqlConn As SqlCeConnection = Nothing
            Try
                sqlConn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")


                ' All three commands are made from the same connection before it opens, and they
                ' run on it one after another once Open is called.
                Dim sqlCmd_set1 As SqlCeCommand = sqlConn.CreateCommand()
                Dim sqlCmd_set2 As SqlCeCommand = sqlConn.CreateCommand()
                Dim sqlCmd_set3 As SqlCeCommand = sqlConn.CreateCommand()
                ' SQL Server Compact binds the ? markers by position, so the six parameters must
                ' be added in the same order as the column list. The names serve only to look
                ' parameters up when their values are set.
                sqlCmd_set1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The lengths 30 and 35 match the nchar sizes in the table that CreateDatabase
                ' creates.
                sqlCmd_set1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                sqlCmd_set1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                sqlCmd_set1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                sqlCmd_set1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                sqlCmd_set1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                sqlCmd_set1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                sqlCmd_set1.Parameters("user_name").Value = user_name
                sqlCmd_set1.Parameters("date").Value = workout_date
                sqlCmd_set1.Parameters("exercise").Value = thisexercise
                sqlCmd_set1.Parameters("set_number").Value = exSet1
                sqlCmd_set1.Parameters("weight").Value = exWeight1
                sqlCmd_set1.Parameters("reps").Value = exReps1
                ' The connection opens only here, after the first command is filled, and stays
                ' open for all three inserts.
                sqlConn.Open()
                ' No transaction wraps the inserts, so each row is committed as it runs. If a
                ' later insert fails, the rows written before it stay in the table.
                sqlCmd_set1.ExecuteNonQuery()

                ' The second and third commands repeat the first with the second and third rows'
                ' values; only set_number, weight and reps differ between them.
                sqlCmd_set2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                sqlCmd_set2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                sqlCmd_set2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                sqlCmd_set2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                sqlCmd_set2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                sqlCmd_set2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                sqlCmd_set2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                sqlCmd_set2.Parameters("user_name").Value = user_name
                sqlCmd_set2.Parameters("date").Value = workout_date
                sqlCmd_set2.Parameters("exercise").Value = thisexercise
                sqlCmd_set2.Parameters("set_number").Value = exSet2
                sqlCmd_set2.Parameters("weight").Value = exWeight2
                sqlCmd_set2.Parameters("reps").Value = exReps2
                sqlCmd_set2.ExecuteNonQuery()

                sqlCmd_set3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                sqlCmd_set3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                sqlCmd_set3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                sqlCmd_set3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                sqlCmd_set3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                sqlCmd_set3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                sqlCmd_set3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                sqlCmd_set3.Parameters("user_name").Value = user_name
                sqlCmd_set3.Parameters("date").Value = workout_date
                sqlCmd_set3.Parameters("exercise").Value = thisexercise
                sqlCmd_set3.Parameters("set_number").Value = exSet3
                sqlCmd_set3.Parameters("weight").Value = exWeight3
                sqlCmd_set3.Parameters("reps").Value = exReps3
                sqlCmd_set3.ExecuteNonQuery()
            Catch sqlE As SqlCeException
                ' The message includes the exception text so the user sees the reason the database
                ' gave. The guard is then released so the save can be tried again, and Return
                ' skips the follow-up question, with Finally still closing the connection on the
                ' way out.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & sqlE.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Return
            Finally
                ' The state check calls Close only when the connection actually opened.
                If sqlConn.State = ConnectionState.Open Then
                    sqlConn.Close()
                End If
            End Try
            ' Reached only when all three inserts succeeded. Cancel matches neither test below and
            ' leaves the boxes and fields as they are.
            question = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            ' Yes empties all nine boxes and fields and puts focus back in TextBox1, so the next
            ' sets can be keyed in at once.
            If question = MsgBoxResult.Yes Then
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
            If question = MsgBoxResult.No Then
                ' Hide keeps the form object, so its entries and fields are still there if the
                ' same instance is shown again.
                Me.Hide()
            End If
            ' Released on every path that reaches this point, whatever the answer to the question.
            savecounter = 0
        End If
    End Sub
End Class
