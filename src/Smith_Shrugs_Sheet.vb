' A workout sheet for one exercise with nine numeric boxes, three rows of set number, weight and
' reps, filled through an on-screen keypad of picture boxes, and a save button that stores each
' row in a local SQL Server Compact database. Each digit picture box appends its digit to
' whichever box has focus, caps the text, and mirrors the parsed number into a matching integer
' field. The save handler reads those nine fields, not the box text, and inserts one row per
' triplet. A clear key empties the focused box on the first press and all boxes on a second press
' in a row, tracked by a shared counter that digit presses and focus changes reset. Menu handlers
' open other forms, creating each one on first use.
Imports System.Data.SqlServerCe
Imports System.IO
Public Class Smith_Shrugs_Sheet
    Inherits System.Windows.Forms.Form

#Region "declarations"
    ''' <summary>
    ''' Integer copies of the nine boxes, in on-screen order: 1-3, 4b-6 and 7b-9 are the three
    ''' set/weight/reps triplets. Only the keypad digit handlers, the clear key and the post-save
    ''' reset change them, so text typed into a box from a keyboard is not reflected here until a
    ''' keypad digit is pressed in that box.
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
    ''' Two-step clear state. 1 means the last clear press emptied the focused box, so the next
    ''' clear press empties every box. Every digit press and every box GotFocus sets it back to 0,
    ''' so only two clear presses with nothing in between clear the whole sheet.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' 1 while a save is in progress; the save handler does nothing unless it is 0, and sets it
    ''' back to 0 on failure and once the closing dialog is answered.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' Values written to every row of a single save: the user name, today's date and the exercise
    ''' title are the same for all three inserts.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As Date
    Dim thisexercise As String
    ''' <summary>
    ''' Snapshot of the nine box values taken at the start of a save; each group of three becomes
    ''' the set_number, weight and reps of one inserted row.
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

    ''' <summary>
    ''' Builds the designer controls; Load then puts focus on the first box.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Entry point that runs this form as the application's main window, so closing it ends the
    ''' message loop.
    ''' </summary>
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Smith_Shrugs_Sheet)
    End Sub

    ''' <summary>
    ''' Always shows a fresh wizard: an existing instance is closed and replaced rather than reused,
    ''' so the wizard starts over on each menu pick.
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
    ''' Opens the shared form on first use and reuses the same instance afterwards; Show on an
    ''' instance that is already visible just keeps it shown. The handlers that follow use the same
    ''' create-once pattern for their own forms.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmshaping Is Nothing Then
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub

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
    ''' Focusing the first box on load means the first keypad press lands in the set-number box of
    ''' row one without a tap.
    ''' </summary>
    Private Sub Smith_Shrugs_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Makes sure the database file and the Workout_ppc table exist before a save. Only the file is
    ''' tested, so a file that exists without the table is left as it is. Nothing here catches a
    ''' failure, and the save handler calls this before its own Try block.
    ''' </summary>
    Private Sub CreateDatabase()
        ' An existing file means the database is assumed ready, and no table check follows.
        If File.Exists("\My Documents\pww_dbase.sdf") Then
            'Do Nothing
        Else
            'database does not exist, create a new one, both file and table
            Dim engine As New SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            ' Creates an empty database file at the same path the connections below use.
            engine.CreateDatabase()
            ' The engine is released before the connection opens the new file.
            engine.Dispose()

            'create new table
            Dim conn As New SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            ' Try/Finally closes the connection even when the CREATE TABLE fails; the exception
            ' still goes on to the caller.
            Try
                conn.Open()

                ' exercise_id is an identity that starts at 0 and steps by 1, so the first row
                ' saved gets id 0. The nchar columns are fixed width: a 12-character exercise name
                ' is stored padded out to 35 characters. The comment column is never filled by
                ' this form's inserts.
                Dim createTableSql As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"

                Dim createTableCmd As SqlCeCommand = New SqlCeCommand(createTableSql, conn)

                createTableCmd.CommandType = Data.CommandType.Text
                ' Runs the DDL once; it is only reached on the branch where the file was just
                ' created.
                createTableCmd.ExecuteNonQuery()
            Finally
                ' Close runs whether or not the table was created.
                conn.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 1. Both Click and DoubleClick are handled so a fast second tap still adds a
    ''' digit. The digit goes only into the box that reports focus; if none does, the press only
    ''' resets the clear state.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit press cancels a pending second clear press, so clear, digit, clear empties only
        ' the focused box.
        clrcounter = 0
        ' Each box is checked in turn; at most one has focus, so at most one block runs.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "1"
            ' Keeps each value at five digits or fewer: "999" becomes "9991" and stays, but "1000"
            ' becomes "10001", which is over 10000, so the text restarts as just "1". An empty box
            ' gives "1".
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The capped text is converted to Integer and stored; this field, not the text, is
            ' what a save reads.
            textbox1Value = TextBox1.Text
        End If
        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "1"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "1"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "1"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "1"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "1"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "1"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 2, the same append, cap and mirror steps as digit 1. Example: "5000" becomes
    ''' "50002", over 10000, so the box restarts at "2"; "45" becomes "452" and is stored as 452.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "2"
            ' Compared as a Double so the five-digit text is tested before it goes into the
            ' Integer field.
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "2"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "2"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "2"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "2"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "2"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "2"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 3 with the same steps. Example: "10" becomes "103" and is stored as 103; "9999"
    ''' becomes "99993", which exceeds 10000 and is replaced by "3".
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "3"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "3"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "3"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "3"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "3"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "3"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "3"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 4 with the same steps. Example: an empty weight box becomes "4", then "40",
    ''' then "400"; only a fifth digit that pushes the value past 10000 restarts it.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "4"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "4"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "4"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "4"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "4"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "4"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "4"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 5 with the same steps. Leading zeros are kept in the text: "0" becomes "05",
    ''' which converts to 5, so the field holds 5 while the box shows "05".
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "5"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "5"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "5"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "5"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "5"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "5"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "5"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 6 with the same steps. Example: "1234" becomes "12346", over 10000, so the box
    ''' restarts at "6" and the field becomes 6.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "6"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "6"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "6"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "6"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "6"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "6"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "6"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 7 with the same steps. Example: "12" becomes "127" and the field becomes 127
    ''' immediately, so a save right after sees 127.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "7"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "7"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "7"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "7"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "7"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "7"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "7"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 8 with the same steps. Example: "8000" becomes "80008", over 10000, and
    ''' restarts at "8".
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "8"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "8"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "8"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "8"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "8"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "8"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "8"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 9 with the same steps. Example: "999" becomes "9999", which is under the cap
    ''' and stays, stored as 9999.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "9"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "9"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "9"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "9"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "9"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "9"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "9"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 0 with the same steps. The cap is a strict greater-than, so "1000" becomes
    ''' "10000" and stays, the largest value a box can hold; "10000" then becomes "100000" and
    ''' restarts at "0".
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused = True) Then
            TextBox1.Text = TextBox1.Text & "0"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If (TextBox2.Focused = True) Then
            TextBox2.Text = TextBox2.Text & "0"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If (TextBox3.Focused = True) Then
            TextBox3.Text = TextBox3.Text & "0"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = TextBox5.Text & "0"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = TextBox6.Text & "0"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = TextBox8.Text & "0"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = TextBox9.Text & "0"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Clear key, two-step. The all-boxes branch is tested first, so that it uses the state left by
    ''' the previous press before this press marks a single clear.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' Second clear press in a row: empties all nine boxes and fields and returns focus to the
        ' first box.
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
            ' The single-box checks below still run on this same press, so if the first box now
            ' reports focus it is cleared again (already empty) and the counter goes back to 1.
            TextBox1.Focus()
        End If
        ' First clear press: empties only the focused box and arms the all-boxes clear for the
        ' next press.
        If (TextBox1.Focused = True) Then
            TextBox1.Text = ""
            textbox1Value = 0
            clrcounter = 1
        End If
        If (TextBox2.Focused = True) Then
            TextBox2.Text = ""
            textbox2Value = 0
            clrcounter = 1
        End If
        If (TextBox3.Focused = True) Then
            TextBox3.Text = ""
            textbox3Value = 0
            clrcounter = 1
        End If
        If (TextBox4b.Focused = True) Then
            TextBox4b.Text = ""
            textbox4bValue = 0
            clrcounter = 1
        End If
        If (TextBox5.Focused = True) Then
            TextBox5.Text = ""
            textbox5Value = 0
            clrcounter = 1
        End If
        If (TextBox6.Focused = True) Then
            TextBox6.Text = ""
            textbox6Value = 0
            clrcounter = 1
        End If
        If (TextBox7b.Focused = True) Then
            TextBox7b.Text = ""
            textbox7bValue = 0
            clrcounter = 1
        End If
        If (TextBox8.Focused = True) Then
            TextBox8.Text = ""
            textbox8Value = 0
            clrcounter = 1
        End If
        If (TextBox9.Focused = True) Then
            TextBox9.Text = ""
            textbox9Value = 0
            clrcounter = 1
        End If
    End Sub
    ''' <summary>
    ''' Moving focus to any box, by tap or by the forward key, cancels an armed all-boxes clear, so
    ''' a second clear press after a focus change empties only the newly focused box.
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
        ' Rejects anything outside '0' to '9' unless it is a control character. Example: '5'
        ' passes, backspace passes because it is a control character, and '.' or '-' is marked
        ' handled and never reaches the text.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Forward key: moves focus to the next box in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and back
    ''' to 1.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Stops the chain after one move. Without it, focusing TextBox2 from TextBox1 would make
        ' the next test true and move on again, sliding focus through every later box in one
        ' press.
        Dim forwardflag As Integer = 0
        If (TextBox1.Focused = True And forwardflag = 0) Then
            TextBox2.Focus()
            forwardflag = 1
        End If
        If (TextBox2.Focused = True And forwardflag = 0) Then
            TextBox3.Focus()
            forwardflag = 1
        End If
        If (TextBox3.Focused = True And forwardflag = 0) Then
            TextBox4b.Focus()
            forwardflag = 1
        End If
        If (TextBox4b.Focused = True And forwardflag = 0) Then
            TextBox5.Focus()
            forwardflag = 1
        End If
        If (TextBox5.Focused = True And forwardflag = 0) Then
            TextBox6.Focus()
            forwardflag = 1
        End If
        If (TextBox6.Focused = True And forwardflag = 0) Then
            TextBox7b.Focus()
            forwardflag = 1
        End If
        If (TextBox7b.Focused = True And forwardflag = 0) Then
            TextBox8.Focus()
            forwardflag = 1
        End If
        If (TextBox8.Focused = True And forwardflag = 0) Then
            TextBox9.Focus()
            forwardflag = 1
        End If
        ' Tested last, so the wrap to the first box happens only when the ninth box had focus at
        ' the start of the press.
        If (TextBox9.Focused = True And forwardflag = 0) Then
            TextBox1.Focus()
            forwardflag = 1
        End If
    End Sub
    ''' <summary>
    ''' Save key: snapshots the nine field values and inserts three rows, one per set, then asks
    ''' whether more sets follow. Click only, not DoubleClick, so one tap saves once.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Runs before the guard on every press, so the first save on a device creates the database
        ' file and table.
        CreateDatabase()

        ' The whole save is skipped while the counter is 1; every path that finishes sets it back
        ' to 0.
        If savecounter = 0 Then
            savecounter = 1

            'Read data to be stored
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value

            ' Boxes 4b, 5 and 6 become the second row, in the same set/weight/reps order as the
            ' first.
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value

            ' Boxes 7b, 8 and 9 become the third row.
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value


            ' Date only; Today has a midnight time, so every row saved on one day carries the same
            ' datetime.
            workout_date = Date.Today
            ' The same fixed user name goes into every row.
            user_name = "xxx"
            thisexercise = "Smith Shrugs"

            ' Declared before the Try so the Finally block can reach it.
            Dim conn As SqlCeConnection = Nothing
            Try

                'create the connection
                conn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                'create the command object for ins, set, wghts and sets
                Dim cmdSet1 As SqlCeCommand = conn.CreateCommand
                ' All three commands come from the same connection, so they run on the one Open
                ' below.
                Dim cmdSet2 As SqlCeCommand = conn.CreateCommand
                Dim cmdSet3 As SqlCeCommand = conn.CreateCommand

                'command text for ins, set, wghts, settimes
                cmdSet1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                'name the parameters, data type, data length
                cmdSet1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                ' Parameters are added in the same order as the column list and the ? markers,
                ' which bind by position; the names only serve the value lookups that follow, so
                ' reordering one list without the other would put values in the wrong columns.
                cmdSet1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmdSet1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdSet1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdSet1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdSet1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                'parameter assignment, add user input t each parameter
                cmdSet1.Parameters("user_name").Value = user_name
                ' Field values go through parameters with the declared types, so the nchar lengths
                ' of 30 and 35 match the table columns.
                cmdSet1.Parameters("date").Value = workout_date
                cmdSet1.Parameters("exercise").Value = thisexercise
                cmdSet1.Parameters("set_number").Value = exSet1
                cmdSet1.Parameters("weight").Value = exWeight1
                cmdSet1.Parameters("reps").Value = exReps1

                ' The connection opens only once the first command is built; the second and third
                ' commands reuse it while it stays open.
                conn.Open()

                ' Inserts row one. No transaction wraps the three inserts, so a failure on a later
                ' insert leaves this row stored.
                cmdSet1.ExecuteNonQuery()

                'command text for ins, set, wghts, settimes
                cmdSet2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                'name the parameters, data type, data length
                cmdSet2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmdSet2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmdSet2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdSet2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdSet2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdSet2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                'parameter assignment, add user input t each parameter
                cmdSet2.Parameters("user_name").Value = user_name
                cmdSet2.Parameters("date").Value = workout_date
                cmdSet2.Parameters("exercise").Value = thisexercise
                cmdSet2.Parameters("set_number").Value = exSet2
                cmdSet2.Parameters("weight").Value = exWeight2
                cmdSet2.Parameters("reps").Value = exReps2

                ' Inserts row two on the same open connection.
                cmdSet2.ExecuteNonQuery()

                'command text for ins, set, wghts, settimes
                cmdSet3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                'name the parameters, data type, data length
                cmdSet3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmdSet3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmdSet3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdSet3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdSet3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdSet3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                'parameter assignment, add user input t each parameter
                cmdSet3.Parameters("user_name").Value = user_name
                cmdSet3.Parameters("date").Value = workout_date
                cmdSet3.Parameters("exercise").Value = thisexercise
                cmdSet3.Parameters("set_number").Value = exSet3
                cmdSet3.Parameters("weight").Value = exWeight3
                cmdSet3.Parameters("reps").Value = exReps3

                ' Inserts row three; empty boxes save as 0 because their fields were reset to 0.
                cmdSet3.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' On a database error the user sees the message, the guard is released so the save
                ' can be retried, and the method returns before the question dialog. Exit Sub
                ' still runs the Finally block first.
                MsgBox("Your " + thisexercise + " sets could not be saved. " + ex.Message, MsgBoxStyle.Critical, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' Closes only a connection that actually opened, since the error may come before
                ' Open.
                If conn.State = System.Data.ConnectionState.Open Then
                    conn.Close()
                End If
            End Try

            ' Asks about more sets only after a successful save; the answer decides what happens
            ' to the form.
            Dim B As Microsoft.VisualBasic.MsgBoxResult
            B = MsgBox("Your " + thisexercise + " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            ' Yes: empties every box and field and returns focus to the first box, ready for the
            ' next three sets of the same exercise.
            If (B = MsgBoxResult.Yes) Then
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
            ' No: hides the form instead of closing it, so the instance and its field values
            ' remain.
            If (B = MsgBoxResult.No) Then
                Me.Hide()
            End If
            ' Cancel leaves the boxes as they are; on every answer the guard is released so the
            ' save key works again.
            savecounter = 0
        End If
    End Sub

End Class
