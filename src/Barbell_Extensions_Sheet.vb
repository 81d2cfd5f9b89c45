' Drives a data-entry sheet for three sets of one exercise, where on-screen picture-box keys type
' digits, clear boxes, move focus and save the sets into a local SQL Server Compact database. Each
' digit key appends to whichever of the nine boxes has focus and caches that box's number in a
' matching field, and the boxes form three rows of set number, weight and reps. The save key first
' makes sure the database file exists, then copies the cached fields into per-set fields and
' inserts one row per set, all dated today. A counter shared by the keys and the focus handlers
' makes the clear key empty one box on a first press and every box on a second press in a row. A
' second counter keeps a new save from starting while one is under way.
Imports System.Data.SqlServerCe
Imports System.Data.SqlClient
''' <summary>
''' The No answer after a save hides this form rather than closing it, so its boxes and fields keep
''' their values.
''' </summary>
Public Class Barbell_Extensions_Sheet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Set on each save to today's date with no time part, and written to every row of that save.
    ''' </summary>
    Private workout_date As Date
    ''' <summary>
    ''' Exercise name written into each saved row and shown in the save messages; the save handler
    ''' sets it before inserting.
    ''' </summary>
    Private thisexercise As String
    ''' <summary>
    ''' Snapshot of the first row of boxes (TextBox1, TextBox2, TextBox3) taken at save time; it
    ''' becomes the set_number, weight and reps of the first inserted row.
    ''' </summary>
    Private exSet1, exWeight1, exReps1 As Integer
    ''' <summary>
    ''' Snapshot of the second row of boxes (TextBox4b, TextBox5, TextBox6), saved as the second
    ''' inserted row.
    ''' </summary>
    Private exSet2, exWeight2, exReps2 As Integer
    ''' <summary>
    ''' Snapshot of the third row of boxes (TextBox7b, TextBox8, TextBox9), saved as the third
    ''' inserted row.
    ''' </summary>
    Private exSet3, exWeight3, exReps3 As Integer

    ''' <summary>
    ''' Any open wizard is closed and replaced by a fresh instance, so the wizard starts from its
    ''' initial state each time. The other menu handlers below instead create their form once and
    ''' show the same instance again.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        If (frmWorkoutWizard Is Nothing) Then
            frmWorkoutWizard = New WorkoutWizard()
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard()
        End If
        frmWorkoutWizard.Show()

    End Sub

    ''' <summary>
    ''' Creates the form only on the first call and reuses that instance later, so showing it again
    ''' brings back whatever state it kept.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (frmshaping Is Nothing) Then
            frmshaping = New shaping()
        End If
        frmshaping.Show()

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (frmanatomy Is Nothing) Then
            frmanatomy = New anatomy()
        End If
        frmanatomy.Show()

    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (frmwts Is Nothing) Then
            frmwts = New wts()
        End If
        frmwts.Show()

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (frmtraininglogs Is Nothing) Then
            frmtraininglogs = New traininglogs()
        End If
        frmtraininglogs.Show()

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (frmexDemos Is Nothing) Then
            frmexDemos = New exDemos()
        End If
        frmexDemos.Show()

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (frmMuscleGain Is Nothing) Then
            frmMuscleGain = New musclegain()
        End If
        frmMuscleGain.Show()

    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (frmGetting_Started Is Nothing) Then
            frmGetting_Started = New Getting_Started()
        End If
        frmGetting_Started.Show()

    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (frmFaqs Is Nothing) Then
            frmFaqs = New Faqs()
        End If
        frmFaqs.Show()

    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (frmSaving_and_Viewing_Workouts Is Nothing) Then
            frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts()
        End If
        frmSaving_and_Viewing_Workouts.Show()

    End Sub

    ''' <summary>
    ''' Arms the clear key. A value of 1 means the last action was a single-box clear, so the next
    ''' clear press empties every box. Digit keys and any box gaining focus put it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while a save runs and back to 0 when it ends or fails; a save press that finds it
    ''' at 1 does nothing.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' Filled in during save with a fixed value and written as user_name on each row.
    ''' </summary>
    Private user_name As String
    ''' <summary>
    ''' Numeric copies of the nine boxes, kept up to date by the keypad and clear handlers and read
    ''' by the save handler instead of the box text. Digits typed straight into a box through
    ''' KeyPress do not change these fields until a keypad key is next pressed in that box, when the
    ''' whole text is converted.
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
    ''' With no box focused, every digit handler does nothing, so focusing TextBox1 gives the first
    ''' keypad press a target.
    ''' </summary>
    Private Sub Barbell_Extensions_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Added @ Load to answer 1st tap problem
        TextBox1.Focus()

    End Sub
  
    ''' <summary>
    ''' Creates the database file and its single table only when the file is missing. When the file
    ''' already exists nothing is checked, so a file without the Workout_ppc table is left as it is
    ''' and the later inserts fail into the save handler's catch.
    ''' </summary>
    Private Sub CreateDatabase()
        If (Not IO.File.Exists("\My Documents\pww_dbase.sdf")) Then
            ' The engine builds the empty file and is disposed before a connection opens it.
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            engine.Dispose()

            ' Exceptions from opening or creating the table are not caught here. The Finally still
            ' closes the connection, and the exception passes up through the save handler, whose
            ' Try begins after this call.
            Dim conn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                conn.Open()

                ' Create_str for table "workout_ppc", a new table that includes primary peripheral components (ppc) in order to better store and display user data 
                Dim Create_str As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) " _
                & "Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number" _
                & " int,weight int,reps int,comment nchar(255))"

                ' exercise_id counts up from 0 by 1 for each inserted row. The save handler never
                ' fills the comment column, so it stays null in saved rows.
                Dim Cmd As SqlCeCommand = New SqlCeCommand(Create_str, conn)
                Cmd.CommandType = CommandType.Text
                Cmd.ExecuteNonQuery()

            Finally
                conn.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Digit key 1. It appends "1" to the focused box, and if the text now reads above 10000 the
    ''' box restarts at "1". For example, "1000" becomes "10001", which is over the limit and turns
    ''' into "1", while "999" becomes "9991" and stays. The box's number is then cached in its field
    ''' for saving.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick

        ' Any digit press disarms the clear key's second-press clear-all.
        clrcounter = 0

        ' Only a box that reports focus is changed; when none has focus, the press only resets
        ' clrcounter.
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "1"
            ' The string is converted to a number for this comparison, and the text always ends in
            ' the digit just appended, so it is never empty here.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The cached value is what the save key stores, so it is refreshed after every change
            ' the keypad makes to the text.
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "1"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "1"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "1"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "1"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "1"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "1"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub
    
    ''' <summary>
    ''' Digit key 2, with the same append-and-cap rule: "5000" becomes "50002", which is over 10000,
    ''' so the box restarts at "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick

        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "2"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "2"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "2"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "2"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "2"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "2"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "2"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub

    
    ''' <summary>
    ''' Digit key 3: "100" becomes "1003" and stays because it is under 10000. One more press gives
    ''' "10033", which resets to "3".
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick

        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "3"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "3"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "3"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "3"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "3"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "3"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "3"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = TextBox9.Text
        End If


    End Sub
    ''' <summary>
    ''' Digit key 4: "250" becomes "2504" and is kept. Any five-digit text worth more than 10000
    ''' resets, so 10000 is the only five-digit value that survives.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick

        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "4"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "4"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "4"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "4"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "4"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "4"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "4"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub
    ''' <summary>
    ''' Digit key 5: "1000" becomes "10005", just over the limit, so the box restarts at "5" instead
    ''' of keeping a five-digit number.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick

        clrcounter = 0


        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "5"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "5"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "5"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "5"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "5"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "5"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "5"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Digit key 6: from an empty box the text becomes "6", which is converted and cached as 6.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick

        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "6"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "6"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "6"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "6"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "6"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "6"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "6"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Digit key 7: "9999" becomes "99997", which is over the limit, so the box restarts at "7".
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "7"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "7"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "7"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "7"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "7"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "7"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "7"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit key 8. Leading zeros stay in the text but not in the cache, so "0" becomes "08" on
    ''' screen and 8 in the field.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick

        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "8"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "8"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "8"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "8"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "8"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "8"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "8"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Digit key 9: "1111" becomes "11119", which is over 10000, and the box restarts at "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick

        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "9"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "9"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "9"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "9"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "9"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "9"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "9"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Digit key 0. Its reset puts "0" in the box. "1000" becomes "10000", which is not above the
    ''' limit and is kept, while "2000" becomes "20000" and falls back to "0".
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick

        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "0"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "0"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "0"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "0"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "0"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "0"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "0"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub


    ''' <summary>
    ''' Clear key. When clrcounter is already 1, every box and cached value is emptied and focus
    ''' goes to TextBox1. Otherwise only the focused box is emptied and clrcounter is set to 1, so a
    ''' second press in a row clears all nine boxes.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick


        ' Checked before the single-box clears below, so a first press only arms the counter and
        ' the next press finds it set.
        If (clrcounter = 1) Then
            ' Each emptied text is paired with a zeroed cache, so a cleared box saves as 0 and not
            ' as its old value.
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
            ' If focus was elsewhere, moving it to TextBox1 fires that box's GotFocus handler. The
            ' single-box checks below still run after a full clear, and when TextBox1 holds focus
            ' they set clrcounter back to 1.
            TextBox1.Focus()
        End If

        ' Each single-box clear arms the clear-all for the next press. A digit key or a focus
        ' change in between disarms it again.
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
    ''' Moving focus to any box disarms the clear-all, so two clear presses only empty everything
    ''' when no other box was selected in between.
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
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next-field key. It moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and
    ''' wraps from TextBox9 back to TextBox1. With no box focused, no test matches and focus stays
    ''' where it is.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' right_hand stops the chain after one move. Without it, moving focus from TextBox1 to
        ' TextBox2 would make the next test true, and focus would keep stepping box by box until
        ' TextBox9 sent it back to TextBox1.
        Dim right_hand As Integer = 0
        If TextBox1.Focused And right_hand = 0 Then
            TextBox2.Focus()
            right_hand = 1
        End If
        If TextBox2.Focused And right_hand = 0 Then
            TextBox3.Focus()
            right_hand = 1
        End If
        If TextBox3.Focused And right_hand = 0 Then
            TextBox4b.Focus()
            right_hand = 1
        End If
        If TextBox4b.Focused And right_hand = 0 Then
            TextBox5.Focus()
            right_hand = 1
        End If
        If TextBox5.Focused And right_hand = 0 Then
            TextBox6.Focus()
            right_hand = 1
        End If
        If TextBox6.Focused And right_hand = 0 Then
            TextBox7b.Focus()
            right_hand = 1
        End If
        If TextBox7b.Focused And right_hand = 0 Then
            TextBox8.Focus()
            right_hand = 1
        End If
        If TextBox8.Focused And right_hand = 0 Then
            TextBox9.Focus()
            right_hand = 1
        End If
        ' The wrap to TextBox1 comes last, so a press from TextBox9 ends on TextBox1. Like every
        ' move here, it fires a GotFocus handler that resets clrcounter.
        If TextBox9.Focused And right_hand = 0 Then
            TextBox1.Focus()
            right_hand = 1
        End If

    End Sub

    ''' <summary>
    ''' Save key, handling Click only, unlike the keypad keys that also handle DoubleClick. It makes
    ''' sure the database exists, snapshots the nine cached values into the three per-set groups,
    ''' inserts one row per set and then asks whether more sets follow.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        ' Runs outside the Try below, so a failure creating the file or table skips the save
        ' message and propagates out of this handler before savecounter is touched.
        Call CreateDatabase()

        ' The whole save runs only when savecounter is 0. It stays 1 from here until the reset at
        ' the end or in the catch.
        If (savecounter = 0) Then
            savecounter = 1
            ' Boxes 1, 2 and 3 give the set number, weight and reps of the first row; 4b, 5 and 6
            ' give the second row; 7b, 8 and 9 give the third. Values come from the cached fields,
            ' so a box whose field was never set saves as 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' DateTime.Today has no time part, so every row saved on one day carries the same date
            ' value, midnight of that day.
            workout_date = DateTime.Today()
            Dim dr As MsgBoxResult
            Dim lworkout_date As Date = Me.workout_date
            user_name = "xxx"
            thisexercise = "Barbell Extensions"
            Dim cn As SqlCeConnection = Nothing
            Try
                cn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                Dim cmd_01 As SqlCeCommand = cn.CreateCommand
                Dim cmd_02 As SqlCeCommand = cn.CreateCommand
                Dim cmd_03 As SqlCeCommand = cn.CreateCommand
                ' The ? markers are positional, and parameters bind in the order they are added.
                ' Each Add must therefore follow the column order user_name, date, exercise,
                ' set_number, weight, reps. The names only serve the lookups that set the values
                ' below.
                cmd_01.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number," _
                & "weight,reps) Values (?,?,?,?,?,?)"
                ' The sizes 30 and 35 match the nchar column widths in the table that
                ' CreateDatabase creates.
                cmd_01.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd_01.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd_01.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd_01.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd_01.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd_01.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmd_01.Parameters("user_name").Value = user_name
                cmd_01.Parameters("date").Value = workout_date
                cmd_01.Parameters("exercise").Value = thisexercise
                cmd_01.Parameters("set_number").Value = exSet1
                cmd_01.Parameters("weight").Value = exWeight1
                cmd_01.Parameters("reps").Value = exReps1

                ' The connection opens after the first command is fully built and before any
                ' insert runs; the second and third commands run on the same open connection.
                cn.Open()
                ' Each insert commits on its own, with no transaction around the three. A failure
                ' on the second or third insert leaves the earlier rows in the table while the
                ' catch reports the sets as not saved.
                cmd_01.ExecuteNonQuery()
                ' Same statement and parameter layout as the first command, filled from the second
                ' set's fields.
                cmd_02.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number," _
                & "weight,reps) Values (?,?,?,?,?,?)"
                cmd_02.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd_02.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd_02.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd_02.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd_02.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd_02.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmd_02.Parameters("user_name").Value = user_name
                cmd_02.Parameters("date").Value = workout_date
                cmd_02.Parameters("exercise").Value = thisexercise
                cmd_02.Parameters("set_number").Value = exSet2
                cmd_02.Parameters("weight").Value = exWeight2
                cmd_02.Parameters("reps").Value = exReps2
                cmd_02.ExecuteNonQuery()
                ' Same statement and parameter layout again, filled from the third set's fields.
                cmd_03.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number," _
                & "weight,reps) Values (?,?,?,?,?,?)"
                cmd_03.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd_03.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd_03.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd_03.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd_03.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd_03.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmd_03.Parameters("user_name").Value = user_name
                cmd_03.Parameters("date").Value = workout_date
                cmd_03.Parameters("exercise").Value = thisexercise
                cmd_03.Parameters("set_number").Value = exSet3
                cmd_03.Parameters("weight").Value = exWeight3
                cmd_03.Parameters("reps").Value = exReps3
                cmd_03.ExecuteNonQuery()
            Catch ex As SqlCeException
                ' Only SqlCeException is caught here. It reports the error, allows saving again
                ' and leaves before the follow-up question, and the Finally still runs on this
                ' early exit.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, vbExclamation, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' The connection is closed on every path out of the Try, including the Exit Sub in
                ' the catch.
                If cn.State = ConnectionState.Open Then
                    cn.Close()

                End If
            End Try


            ' Reached only after all three inserts have succeeded.
            dr = MsgBox("Your " & thisexercise & " sets have been saved. " &
                     "Will you be adding more sets for this exercise?", vbYesNoCancel, "Workout Wizard")
            ' Yes empties all boxes and cached values and refocuses TextBox1 for the next three
            ' sets. No hides the form with its values kept. Cancel leaves the form and its values
            ' as they are.
            If dr = Microsoft.VisualBasic.MsgBoxResult.Yes Then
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
            If dr = Microsoft.VisualBasic.MsgBoxResult.No Then
                Me.Hide()
            End If
            ' Saving is allowed again after any answer. Pressing save again without changing the
            ' boxes inserts the same three sets as new rows.
            savecounter = 0
        End If

    End Sub
End Class
