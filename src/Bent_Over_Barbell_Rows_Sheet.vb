' Records three sets of one exercise (set number, weight and reps for each) and stores them as
' rows in a local SQL Server Compact database file. Nine text boxes are filled from on-screen
' digit pictures, a clear picture, and a return picture that steps focus through the boxes. Each
' digit handler updates both the box text and a matching integer field. The save picture first
' makes sure the database file and its table exist. It then copies the integer fields into three
' sets and inserts one row per set over a single connection. Menu handlers open other forms
' through references held on formTracker, and Main runs this form as the application's main
' window.
Imports System.Data.SqlServerCe

''' <summary>
''' Focus is the form's only cursor. Every keypad handler checks each box's Focused property in
''' turn, so the code relies on a text box keeping focus while a picture is tapped.
''' </summary>
Public Class Bent_Over_Barbell_Rows_Sheet

    ''' <summary>
    ''' The designer-built boxes and pictures exist only after InitializeComponent, so no code may
    ''' touch them before this call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Integer copy of each box's text, set by the digit, clear and post-save handlers. The save
    ''' reads these fields, not the boxes' Text. Boxes 1, 4b and 7b hold set numbers, 2, 5 and 8
    ''' hold weights, and 3, 6 and 9 hold rep counts, as the save mapping shows.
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
    ''' Arms the two-press clear. It is 1 after a clear has emptied the focused box, so the next
    ''' clear empties all nine. Any digit press, or any box gaining focus, puts it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while a save is running and back to 0 on both the failure and success paths. A save
    ''' tap that arrives while it is 1 does nothing.
    ''' </summary>
    Dim savecounter As Integer = 0

    ' initialize variables for dbase
    Dim user_name As String
    ''' <summary>
    ''' Set just before the inserts from DateTime.Today, which has a zero time of day. Every row
    ''' saved on the same day therefore carries the same timestamp.
    ''' </summary>
    Dim workout_date As DateTime
    ''' <summary>
    ''' Exercise name written into every row; it also appears in both result messages.
    ''' </summary>
    Dim thisexercise As String
    ''' <summary>
    ''' Values for the three rows, copied from the box fields at save time. The parameters below
    ''' read this snapshot, not the boxes.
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
    ''' Unlike the other menu handlers, any existing wizard is closed and replaced, so this handler
    ''' opens a new wizard instance with fresh state each time.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        End If
        ' Show runs after either branch, once formTracker holds the new instance.
        formTracker.frmWorkoutWizard.Show()

    End Sub
    ''' <summary>
    ''' Creates the shaping form on the first call and reuses the instance held in formTracker
    ''' afterward, so it reappears with whatever state it had. The handlers that follow use the same
    ''' pattern for their own forms.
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

    ''' <summary>
    ''' Focus goes to the first box at load, so the keypad writes into it without the user tapping a
    ''' box first.
    ''' </summary>
    Private Sub Bent_Over_Barbell_Rows_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub


    ''' <summary>
    ''' Creates the database file and its table on first use. It only tests whether the file exists,
    ''' so an existing file is taken as already holding the table and is left untouched. It is
    ''' called at the start of every save.
    ''' </summary>
    Private Sub CreateDatabase()
        ' The same absolute device path appears in this check, in both connection strings here,
        ' and in the save's connection string. Moving the file means changing it in all four
        ' places.
        Dim retVal As Boolean = System.IO.File.Exists("\My Documents\pww_dbase.sdf")
        If retVal = False Then
            ' The engine creates an empty database file at the path. The table is added afterward
            ' over a separate connection, since a new file has no tables.
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            ' The engine is disposed before a connection opens the new file.
            engine.Dispose()

            ' the line below creates a string containing SQL command to do the work (to create the table) that we need...
            Dim conn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            ' Finally closes the connection whether the CREATE TABLE succeeds or throws. The
            ' exception itself is not caught in this method.
            Try
                conn.Open()
                ' exercise_id is an identity that starts at 0 and steps by 1, so the first row
                ' gets 0 and the next gets 1. The nchar columns are fixed length: a user or
                ' exercise name is padded with spaces to 30 or 35 characters. The comment column
                ' is never written by this form and stays null.
                Dim command1 As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                ' Create the SqlCeCommand object and pass in the SQL string and connection
                Dim cmd As New SqlCeCommand(command1, conn)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Digit key 1. Each of the ten digit handlers follows one pattern. It appends its digit to
    ''' whichever box is focused, resets the box to just that digit if the number now exceeds 10000,
    ''' then stores the integer in that box's field. Only one control holds focus at a time, so at
    ''' most one of the nine blocks acts.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit press disarms a pending full clear, so a clear tapped after typing empties only
        ' the focused box again.
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The whole appended string is parsed as Double for the limit check. Example: a box
            ' showing 1000 followed by 1 gives 10001, which is over 10000, so the box restarts at
            ' 1. A box showing 1000 followed by 0 keeps 10000. The largest value a box can hold is
            ' therefore 10000.
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "1"
            End If
            ' After the limit check the text is at most 10000, so CInt yields an Integer in range.
            ' A leading zero, as in 05, converts to 5.
            textbox1Value = CInt(TextBox1.Text)
        End If
        ' Adding a box means adding a block to each of the ten digit handlers, to the clear and
        ' return handlers, and a matching field that the save reads.
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "1"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "1"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "1"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "1"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "1"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "1"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Digit key 2, same steps as key 1. The reset keeps the digit just pressed, so 5000 followed
    ''' by 2 gives 50002 and the box restarts at 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "2"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "2"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "2"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "2"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "2"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "2"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "2"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Digit key 3, same steps. Example: 999 followed by 3 gives 9993, which is under the limit, so
    ''' 9993 is stored in the field.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "3"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "3"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "3"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "3"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "3"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "3"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "3"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Digit key 4, same steps as key 1. Example: 1 followed by 4 gives 14.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "4"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "4"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "4"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "4"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "4"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "4"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "4"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Digit key 5, same steps. Example: 10 followed by 5 gives 105, which is stored as is.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "5"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "5"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "5"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "5"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "5"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "5"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "5"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Digit key 6, same steps. Example: 2000 followed by 6 gives 20006, which is over the limit,
    ''' so the box shows 6.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "6"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "6"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "6"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "6"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "6"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "6"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "6"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If


    End Sub
    ''' <summary>
    ''' Digit key 7, same steps. The field takes the new value only after the limit check has run.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "7"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "7"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "7"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "7"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "7"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "7"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "7"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If


    End Sub
    ''' <summary>
    ''' Digit key 8, same steps as the other digit keys.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "8"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "8"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "8"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "8"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "8"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "8"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "8"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If


    End Sub
    ''' <summary>
    ''' Digit key 9, same steps. Example: 9999 followed by 9 gives 99999, so the box resets to 9.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "9"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "9"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "9"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "9"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "9"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "9"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "9"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If


    End Sub
    ''' <summary>
    ''' Digit key 0, same steps. Appending 0 multiplies the value by ten, so 1000 becomes 10000 and
    ''' stays. 1001 becomes 10010, and the box resets to 0. On an empty box it gives 0, and later
    ''' digits follow that leading zero in the text.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "0"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "0"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "0"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "0"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "0"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "0"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "0"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If


    End Sub

    ''' <summary>
    ''' Clear key, in two presses. On the first press the focused-box blocks at the end empty that
    ''' box, zero its field and arm clrcounter. A second press with no digit or focus change in
    ''' between finds clrcounter at 1 and empties all nine boxes first.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' clear key...
        If clrcounter = 1 Then
            ' Each field is zeroed alongside its text, so a later save does not write an old value
            ' for a blank box.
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

            ' Focus returns to the first box for fresh entry. The focused-box checks below still
            ' run afterward. If TextBox1 reports Focused after this call, its block empties it
            ' again and sets clrcounter back to 1.
            TextBox1.Focus()
        End If
        If TextBox1.Focused Then
            TextBox1.Text = ""
            textbox1Value = 0
            ' Arms the full clear for the next press of this key.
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
    ''' Moving to any box, by tap or by the return key, disarms the full clear. The second clear
    ''' press therefore has to come while the same box keeps focus.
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
        ' The comparison uses character codes. Backspace is a control character and passes. A
        ' letter such as a, or a decimal point, is blocked.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            ' Handled makes the text box drop the character, so it never reaches Text.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Return key. It moves focus to the next box in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9, and
    ''' wraps from 9 back to 1.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        Dim returncounter As Integer
        ' returncounter stops the chain after one move. Once TextBox2 takes focus, the next check
        ' would otherwise see it focused and move on to TextBox3, and so on down the list.
        ' Example: with TextBox1 focused, one tap leaves focus on TextBox2.
        returncounter = 0
        If TextBox1.Focused And returncounter = 0 Then
            TextBox2.Focus()
            returncounter = 1
        End If
        If TextBox2.Focused And returncounter = 0 Then
            TextBox3.Focus()
            returncounter = 1
        End If
        If TextBox3.Focused And returncounter = 0 Then
            TextBox4b.Focus()
            returncounter = 1
        End If
        If TextBox4b.Focused And returncounter = 0 Then
            TextBox5.Focus()
            returncounter = 1
        End If
        If TextBox5.Focused And returncounter = 0 Then
            TextBox6.Focus()
            returncounter = 1
        End If
        If TextBox6.Focused And returncounter = 0 Then
            TextBox7b.Focus()
            returncounter = 1
        End If
        If TextBox7b.Focused And returncounter = 0 Then
            TextBox8.Focus()
            returncounter = 1
        End If
        If TextBox8.Focused And returncounter = 0 Then
            TextBox9.Focus()
            returncounter = 1
        End If
        ' The wrap to the first box is the last check. With returncounter still 0, it is reached
        ' only when TextBox9 was the focused box at the start.
        If TextBox9.Focused And returncounter = 0 Then
            TextBox1.Focus()
            returncounter = 1
        End If
    End Sub
    ''' <summary>
    ''' Save key. It makes sure the database exists, writes the three sets as three rows, then asks
    ''' whether more sets follow. Only Click is handled here, while the keypad pictures also handle
    ''' DoubleClick.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' This call runs before the savecounter check and outside the Try below, so an error while
        ' creating the file or table does not reach the SqlCeException handler.
        CreateDatabase()
        If savecounter = 0 Then
            savecounter = 1
            ' Boxes 1, 2 and 3 form the first set, 4b, 5 and 6 the second, and 7b, 8 and 9 the
            ' third. Each triple is set number, weight and reps. A field never touched by the
            ' keypad is still 0 and is saved as 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            workout_date = System.DateTime.Today

            ' Every row gets this fixed user name and the exercise name below. Their lengths are
            ' bounded by the nchar(30) and nchar(35) columns.
            user_name = "xxx"
            thisexercise = "Bent-Over Barbell Rows"
            Dim response As MsgBoxResult
            ' Declared before Try so that Finally can check its state.
            Dim Conn As SqlCeConnection = Nothing
            Try
                ' Names the same file that CreateDatabase checked and created.
                Conn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                Dim set1Command As SqlCeCommand = Conn.CreateCommand()
                Dim set2Command As SqlCeCommand = Conn.CreateCommand()
                Dim set3Command As SqlCeCommand = Conn.CreateCommand()

                ' SQL Server Compact matches ? placeholders by position, so the six parameters
                ' must be added in the same order as the column list. The names serve to look each
                ' parameter up when its value is set below.
                set1Command.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
                                        "Values (?,?,?,?,?,?)"
                ' Types and sizes mirror the CREATE TABLE columns: nchar(30), datetime, nchar(35),
                ' and three int columns.
                set1Command.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                set1Command.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                set1Command.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                set1Command.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                set1Command.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                set1Command.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                set1Command.Parameters("user_name").Value = user_name
                set1Command.Parameters("date").Value = workout_date
                set1Command.Parameters("exercise").Value = thisexercise
                set1Command.Parameters("set_number").Value = exSet1
                set1Command.Parameters("weight").Value = exWeight1
                set1Command.Parameters("reps").Value = exReps1

                ' The connection opens once, just before the first insert, and stays open for all
                ' three.
                Conn.Open()
                ' Each ExecuteNonQuery writes one row by itself, with no transaction around the
                ' three. If the second or third insert throws, rows already written stay in the
                ' table while the message below reports the sets as not saved.
                set1Command.ExecuteNonQuery()

                ' The second and third commands repeat the same text and parameter list on
                ' separate command objects; only the set values differ.
                set2Command.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
                                        "Values (?,?,?,?,?,?)"
                set2Command.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                set2Command.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                set2Command.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                set2Command.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                set2Command.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                set2Command.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                set2Command.Parameters("user_name").Value = user_name
                set2Command.Parameters("date").Value = workout_date
                set2Command.Parameters("exercise").Value = thisexercise
                set2Command.Parameters("set_number").Value = exSet2
                set2Command.Parameters("weight").Value = exWeight2
                set2Command.Parameters("reps").Value = exReps2

                ' Runs on the connection opened for the first insert.
                set2Command.ExecuteNonQuery()

                set3Command.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
                                        "Values (?,?,?,?,?,?)"
                set3Command.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                set3Command.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                set3Command.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                set3Command.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                set3Command.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                set3Command.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                set3Command.Parameters("user_name").Value = user_name
                set3Command.Parameters("date").Value = workout_date
                set3Command.Parameters("exercise").Value = thisexercise
                set3Command.Parameters("set_number").Value = exSet3
                set3Command.Parameters("weight").Value = exWeight3
                set3Command.Parameters("reps").Value = exReps3

                ' Third row written. Control then passes through Finally to the prompt.
                set3Command.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' Only SqlCeException is caught here, and the message includes the provider's own
                ' text.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Critical, "Workout Wizard")
                ' Resetting savecounter before leaving lets the user tap save again. Finally still
                ' runs on Exit Sub and closes the connection.
                savecounter = 0
                Exit Sub
            Finally
                ' Closes only an open connection. If Open failed, the state is not Open and
                ' nothing is closed.
                If Conn.State = ConnectionState.Open Then
                    Conn.Close()
                End If
            End Try

            ' Three-way prompt. Yes clears the boxes for the next sets, No hides this form, and
            ' Cancel leaves the entered values on screen.
            response = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")

            ' Clearing both text and fields means the next save starts from zero values instead of
            ' repeating these sets.
            If response = MsgBoxResult.Yes Then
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
            If response = MsgBoxResult.No Then
                ' Hide keeps the instance and its values; the form is not closed.
                Me.Hide()
            End If
            ' Reached after every successful save, whichever answer was chosen, so the save key
            ' works again.
            savecounter = 0
        End If
    End Sub

    ''' <summary>
    ''' Entry point that runs this sheet as the application's main form; Application.Run returns
    ''' when that form closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Bent_Over_Barbell_Rows_Sheet)
    End Sub ' Main

End Class
