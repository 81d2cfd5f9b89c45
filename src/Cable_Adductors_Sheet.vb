' Collects one exercise's three sets on a touch form: nine boxes hold set number, weight and reps
' for each set, and picture-box keypad keys append a digit to whichever box has focus. Each box's
' number is mirrored in an Integer field. The save key copies those fields into three rows of the
' Workout_ppc table in a SQL Server Compact file, and it creates the file and table first when the
' file is missing. Clear and next keys act on the focused box, and after saving a prompt decides
' whether the boxes are emptied for more sets.
Imports System.Windows.Forms
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

Partial Public Class Cable_Adductors_Sheet

    '  variable instanciation
    Dim textbox1Value As Integer
    ''' <summary>
    ''' Like textbox1Value, each of these holds the number shown in its matching box. The keypad and
    ''' clear handlers keep them in step, and the save handler reads these fields instead of parsing
    ''' the text again, so typing straight into a box changes only its text and not its field.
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
    ''' The clear key sets this to 1 after emptying the focused box, and a second clear press while
    ''' it is still 1 empties all nine boxes. Any digit key and any box gaining focus put it back to
    ''' 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Held at 1 while a save is in progress, so a further save click in that time only runs the
    ''' database check. It returns to 0 after the closing prompt or after a database error.
    ''' </summary>
    Dim savecounter As Integer = 0

    ' database variable instanciation
    Dim user_name As String
    ''' <summary>
    ''' Set to Date.Today at save time, so every row of one save carries the same date with no time
    ''' part.
    ''' </summary>
    Dim workout_date As Date
    Dim thisexercise As String
    ''' <summary>
    ''' exSet, exWeight and exReps 1 to 3 are the values handed to the three inserts, one triple per
    ''' row. They are copied from the box fields just before saving.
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
        InitializeComponent()
    End Sub

#Region " run main "
    ''' <summary>
    ''' Application.Run shows this form and runs its message loop until the form closes. Hiding the
    ''' form with Me.Hide does not end the loop.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Cable_Adductors_Sheet)
    End Sub
#End Region

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' This handler never reuses an open wizard. An existing one is closed and a fresh
        ' WorkoutWizard is created, so the wizard shown always starts from a new instance.
        If (frmWorkoutWizard Is Nothing) Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard

        End If
        frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' As in each handler below, the form is created only while its reference is Nothing. Later
    ''' clicks show that same instance again, with whatever state it was left in.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '  click event - Menus the shaping form.

        If (frmshaping Is Nothing) Then
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '  click event - Menus the anatomy form.

        If (frmanatomy Is Nothing) Then
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '  click event - Menus the weight training system form.  

        If (frmwts Is Nothing) Then
            frmwts = New wts
        End If
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '  click event - Menus the training logs form.

        If (frmtraininglogs Is Nothing) Then
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '  click event - Menus the exercise demos form.

        If (frmexDemos Is Nothing) Then
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '  click event - Menus the muscle gain demo form.

        If (frmMuscleGain Is Nothing) Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '  click event - Menus the getting started form.

        If (frmGetting_Started Is Nothing) Then
            frmGetting_Started = New Getting_Started
        End If
        frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '  click event - Menus the FAQs form.

        If (frmFaqs Is Nothing) Then
            frmFaqs = New Faqs
        End If
        frmFaqs.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '  click event - Menus the save and view demos form.

        If (frmSaving_and_Viewing_Workouts Is Nothing) Then
            frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        frmSaving_and_Viewing_Workouts.Show()
    End Sub
    Private Sub Cable_Adductors_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Focus starts in TextBox1 because every keypad key acts only on the focused box. With no
        ' box focused, digit, clear and next presses change nothing.
        TextBox1.Focus()
    End Sub
    ' startup subroutine to instanciate database objects.
    Private Sub CreateDatabase()
        ' The path is rooted in the device's My Documents folder. The save handler opens the same
        ' file through its own literal, so the two strings must name the same file.
        Dim filename As String = "\My Documents\pww_dbase.sdf"

        ' An existing file is left untouched, so the table is created only together with a new
        ' file. Every save click passes through this check before inserting.
        If File.Exists(filename) = False Then
            ' SqlCeEngine.CreateDatabase writes an empty database file. The engine is disposed
            ' before a separate connection opens that file to add the table.
            Dim ceEngine As New SqlCeEngine("data source=" & filename)
            ceEngine.CreateDatabase()
            ceEngine.Dispose()
            Dim thisConnection As SqlCeConnection
            thisConnection = New SqlCeConnection("Data Source=" & filename)
            ' The Finally block closes the connection even if CREATE TABLE fails. The new file is
            ' already on disk at that point, so later calls skip this whole branch.
            Try
                thisConnection.Open()
                ' exercise_id is an identity that starts at 0 and rises by 1 per row, so the first
                ' set ever stored gets id 0. The nchar widths of 30 and 35 match the parameter
                ' sizes the save handler declares, and nchar values are fixed length, so shorter
                ' text is padded with spaces.
                Dim createTableSql As String = "CREATE TABLE Workout_ppc " & _
                    "(exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
                    "user_name nchar(30)," & _
                    "date datetime," & _
                    "exercise nchar(35)," & _
                    "set_number int," & _
                    "weight int," & _
                    "reps int," & _
                    "comment nchar(255))"

                Dim createTableCmd As New SqlCeCommand(createTableSql, thisConnection)
                createTableCmd.CommandType = CommandType.Text
                ' The DDL returns no rows, and the row count that ExecuteNonQuery returns is not
                ' used.
                createTableCmd.ExecuteNonQuery()

            Finally
                thisConnection.Close()
            End Try
        End If
    End Sub
    '  numeric buttons click event code sections.  These start the subroutines that determine
    '  how many digits are allowed in the text boxes, which of the text boxes has the focus,
    ' and finally inserts clicked text in to string which is displayed in the text box.
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Click and DoubleClick both run this handler, so each raised event appends one digit. Any
        ' digit press also cancels a pending clear-all, so the next clear press again empties only
        ' the focused box.
        clrcounter = 0
        ' Only one control can hold focus at a time, so at most one of the nine blocks below runs.
        ' Every block follows the same three steps: append the digit, cap the value, and refresh
        ' the field.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The text is converted to a number for this comparison, which caps each box at 10000.
            ' For example, "1000" plus "1" gives "10001", which is over 10000, so the box restarts
            ' as just "1". "999" plus "1" gives "9991" and is kept.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' After the cap check the text is at most 10000, so it converts into an Integer. This
            ' field, not the text, is the value the save handler stores.
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "1"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "1"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "1"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "1"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "1"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "1"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' This is the digit 2 key, with the same steps as the 1 key. For example, "5000" in the
    ''' focused box becomes "50002", which is over 10000, so the box becomes "2" and its field
    ''' becomes 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "2"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "2"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "2"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "2"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "2"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "2"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' This is the digit 3 key. For example, "12" becomes "123" and the field becomes 123, while
    ''' "3000" would become "30003" and reset to "3".
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "3"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "3"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "3"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "3"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "3"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "3"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' This is the digit 4 key. Starting from an empty box, presses give "4", "44", "444" and
    ''' "4444". The fifth press makes "44444", which exceeds 10000, so the box resets to "4".
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "4"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "4"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "4"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "4"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "4"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "4"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "4"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' This is the digit 5 key. For example, "1000" plus 5 gives "10005", just over the cap, so the
    ''' box restarts at "5". "100" plus 5 gives "1005" and is kept.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "5"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "5"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "5"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "5"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "5"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "5"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "5"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' This is the digit 6 key. For example, "25" becomes "256" and the field becomes 256. "2500"
    ''' becomes "25006" and resets to "6", with the field also set to 6.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "6"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "6"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "6"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "6"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "6"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "6"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "6"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' This is the digit 7 key. After a reset the box holds a single digit again, and entry
    ''' continues from there: "9999" plus 7 gives "99997", which resets to "7", and a later 5 key
    ''' press makes "75".
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "7"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "7"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "7"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "7"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "7"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "7"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "7"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' This is the digit 8 key. For example, "0" plus 8 gives "08". The cap check reads this as 8
    ''' and the field becomes 8, while the box keeps showing the leading zero.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "8"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "8"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "8"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "8"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "8"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "8"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "8"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' This is the digit 9 key. For example, "999" plus 9 gives "9999", which is still under the
    ''' cap, so the field becomes 9999.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "9"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "9"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "9"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "9"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "9"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "9"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "9"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' This is the digit 0 key, the only key that can reach the cap exactly. "1000" plus 0 gives
    ''' "10000", which is not over 10000 and is kept. A further 0 gives "100000", which resets the
    ''' box to "0" and its field to 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "0"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "0"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "0"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "0"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "0"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "0"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "0"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' The clear key works in two stages tracked by clrcounter. The first press empties only the
    ''' focused box and arms clear-all. A second press, with no digit press or focus change in
    ''' between, empties all nine boxes.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' The clear-all branch runs before the per-box checks so that those checks see the new
        ' focus. TextBox1.Focus raises its GotFocus handler, which zeroes clrcounter. The TextBox1
        ' block below then empties that box again and sets clrcounter back to 1, so one more press
        ' clears everything again.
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

        ' Each focused-box block empties only its own box and zeroes its field, so a save made now
        ' stores 0 for that box instead of the old number.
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
    ''' Moving to another box disarms clear-all, so the next clear press empties only the newly
    ''' focused box. Every GotFocus handler below does the same.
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
        ' Characters compare by code, so only '0' through '9' pass the range test. Control
        ' characters such as backspace pass as well. Letters, signs and the decimal point are
        ' swallowed by setting Handled.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The next-field key moves focus one box forward, from TextBox1 through TextBox9, and wraps
    ''' from TextBox9 back to TextBox1. If no box is focused, nothing moves.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' focuscounter stops the chain after the first move. Without it, once TextBox2 took focus
        ' the next check would see TextBox2 focused and advance again, running focus through every
        ' later box. For example, from TextBox3 the press lands on TextBox4b and stops there.
        Dim focuscounter As Integer = 0

        If TextBox1.Focused = True And focuscounter = 0 Then
            TextBox2.Focus()
            focuscounter = 1
        End If
        If TextBox2.Focused = True And focuscounter = 0 Then
            TextBox3.Focus()
            focuscounter = 1
        End If
        If TextBox3.Focused = True And focuscounter = 0 Then
            TextBox4b.Focus()
            focuscounter = 1
        End If
        If TextBox4b.Focused = True And focuscounter = 0 Then
            TextBox5.Focus()
            focuscounter = 1
        End If
        If TextBox5.Focused = True And focuscounter = 0 Then
            TextBox6.Focus()
            focuscounter = 1
        End If
        If TextBox6.Focused = True And focuscounter = 0 Then
            TextBox7b.Focus()
            focuscounter = 1
        End If
        If TextBox7b.Focused = True And focuscounter = 0 Then
            TextBox8.Focus()
            focuscounter = 1
        End If
        If TextBox8.Focused = True And focuscounter = 0 Then
            TextBox9.Focus()
            focuscounter = 1
        End If
        If TextBox9.Focused = True And focuscounter = 0 Then
            TextBox1.Focus()
            focuscounter = 1
        End If
    End Sub

    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' This runs before the savecounter check on every click, so the database file and table
        ' exist before any insert is prepared.
        CreateDatabase()
        ' savecounter is set before any other work in this block. It keeps a second save from
        ' starting while the prompt at the end of the handler is still open.
        If savecounter = 0 Then
            savecounter = 1
            ' store values in table columns
            exSet1 = textbox1Value
            ' Boxes map to rows in order. TextBox1 to TextBox3 give the set, weight and reps of
            ' the first row, TextBox4b to TextBox6 the second, and TextBox7b to TextBox9 the
            ' third. A box that was never filled, or was cleared, saves as 0.
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' Date.Today has no time part, so all three rows of one save share exactly the same
            ' date value.
            workout_date = Date.Today
            Dim selection As MsgBoxResult

            Dim thisConnection As SqlCeConnection
            user_name = "xxx"
            ' Every row is stored under the same fixed user name and this exercise label. Both
            ' strings are shorter than their nchar widths of 30 and 35.
            thisexercise = "Cable Adductors"
            thisConnection = Nothing

            ' A SqlCeException from opening or from any insert skips the remaining inserts, shows
            ' a message and leaves before the prompt below. Other exception types leave this
            ' handler before the prompt and before savecounter is reset.
            Try
                ' This literal names the same file as CreateDatabase and must be kept in step with
                ' it.
                thisConnection = New SqlCeConnection( _
                            "Data Source =\My Documents\pww_dbase.sdf")
                ' All three commands share one connection. It is opened once before the first
                ' insert and then serves the second and third inserts as well.
                Dim thisCommand As SqlCeCommand = thisConnection.CreateCommand()
                Dim thisCommand2 As SqlCeCommand = thisConnection.CreateCommand()
                Dim thisCommand3 As SqlCeCommand = thisConnection.CreateCommand()

                ' The question marks are positional, so values bind in the order the parameters
                ' are added. The six Add calls must therefore follow the column list: user_name,
                ' date, exercise, set_number, weight, reps. The names serve to look each parameter
                ' up when its value is set.
                thisCommand.CommandText = _
                     "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps)" & _
                      " Values (?,?,?,?,?,?)"
                thisCommand.Parameters.Add(New SqlCeParameter( _
                            "user_name", SqlDbType.NChar, 30))
                thisCommand.Parameters.Add(New SqlCeParameter( _
                            "date", SqlDbType.DateTime))
                thisCommand.Parameters.Add(New SqlCeParameter( _
                            "exercise", SqlDbType.NChar, 35))
                thisCommand.Parameters.Add(New SqlCeParameter( _
                             "set_number", SqlDbType.Int))
                thisCommand.Parameters.Add(New SqlCeParameter( _
                             "weight", SqlDbType.Int))
                thisCommand.Parameters.Add(New SqlCeParameter( _
                              "reps", SqlDbType.Int))
                thisCommand.Parameters("user_name").Value = user_name
                thisCommand.Parameters("date").Value = workout_date
                thisCommand.Parameters("exercise").Value = thisexercise
                thisCommand.Parameters("set_number").Value = exSet1
                thisCommand.Parameters("weight").Value = exWeight1
                thisCommand.Parameters("reps").Value = exReps1

                ' The connection is opened after the first command is built but before it
                ' executes. No transaction wraps the three inserts, so a row already inserted
                ' stays stored even if a later insert fails.
                thisConnection.Open()
                thisCommand.ExecuteNonQuery()

                ' The second command repeats the same statement and parameter list, filled with
                ' the second set's values. It is a separate command object rather than the first
                ' one with new values.
                thisCommand2.CommandText = _
                    "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps)" & _
                     " Values (?,?,?,?,?,?)"
                thisCommand2.Parameters.Add(New SqlCeParameter( _
                             "user_name", SqlDbType.NChar, 30))
                thisCommand2.Parameters.Add(New SqlCeParameter( _
                             "date", SqlDbType.DateTime))
                thisCommand2.Parameters.Add(New SqlCeParameter( _
                             "exercise", SqlDbType.NChar, 35))
                thisCommand2.Parameters.Add(New SqlCeParameter( _
                             "set_number", SqlDbType.Int))
                thisCommand2.Parameters.Add(New SqlCeParameter( _
                             "weight", SqlDbType.Int))
                thisCommand2.Parameters.Add(New SqlCeParameter( _
                             "reps", SqlDbType.Int))
                thisCommand2.Parameters("user_name").Value = user_name
                thisCommand2.Parameters("date").Value = workout_date
                thisCommand2.Parameters("exercise").Value = thisexercise
                thisCommand2.Parameters("set_number").Value = exSet2
                thisCommand2.Parameters("weight").Value = exWeight2
                thisCommand2.Parameters("reps").Value = exReps2

                thisCommand2.ExecuteNonQuery()

                ' The third row uses the same layout, with values taken from TextBox7b to
                ' TextBox9.
                thisCommand3.CommandText = _
                    "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps)" & _
                     " Values (?,?,?,?,?,?)"
                thisCommand3.Parameters.Add(New SqlCeParameter( _
                             "user_name", SqlDbType.NChar, 30))
                thisCommand3.Parameters.Add(New SqlCeParameter( _
                             "date", SqlDbType.DateTime))
                thisCommand3.Parameters.Add(New SqlCeParameter( _
                             "exercise", SqlDbType.NChar, 35))
                thisCommand3.Parameters.Add(New SqlCeParameter( _
                             "set_number", SqlDbType.Int))
                thisCommand3.Parameters.Add(New SqlCeParameter( _
                             "weight", SqlDbType.Int))
                thisCommand3.Parameters.Add(New SqlCeParameter( _
                             "reps", SqlDbType.Int))
                thisCommand3.Parameters("user_name").Value = user_name
                thisCommand3.Parameters("date").Value = workout_date
                thisCommand3.Parameters("exercise").Value = thisexercise
                thisCommand3.Parameters("set_number").Value = exSet3
                thisCommand3.Parameters("weight").Value = exWeight3
                thisCommand3.Parameters("reps").Value = exReps3
                thisCommand3.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' savecounter is released and the handler leaves before the prompt, so the boxes
                ' keep their numbers. Another save click would insert all three rows again,
                ' including any rows stored before the error.
                MsgBox("Your " & thisexercise & " sets were not all saved. " & ex.Message, _
                       MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' The connection is closed only if it is open. When Open itself failed, the
                ' connection never reached the open state and needs no close call.
                If thisConnection.State = ConnectionState.Open Then
                    thisConnection.Close()
                End If
            End Try

            ' This prompt is reached only after all three inserts have run without a
            ' SqlCeException.
            selection = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding" & _
                      " more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")

            ' Yes empties all nine boxes and their fields and returns focus to TextBox1, ready for
            ' the next sets of the same exercise.
            If selection = MsgBoxResult.Yes Then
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

            ' No hides the form without closing it, so the instance and its box contents remain.
            ' Cancel matches neither test and leaves the form and its values as they are.
            If selection = MsgBoxResult.No Then
                Me.Hide()
            End If
            ' savecounter is released on every path that reaches the prompt, whichever button was
            ' chosen.
            savecounter = 0
        End If

    End Sub

End Class
