' Runs a data-entry sheet for one exercise. Three sets are each recorded as a set number, a weight
' and a rep count in nine text boxes, which are filled mostly through on-screen picture-box keys.
' Digit keys append to whichever box has focus and mirror its number into a matching integer
' field. The clear key empties one box, or all nine on a second tap in a row, and the next key
' moves focus around the boxes in a fixed cycle. The save key makes sure the SQL Server CE
' database file and its table exist, then writes the three sets as three rows from the integer
' fields rather than the box text. Menu handlers show other forms whose instances are kept in
' formTracker.
Imports System.Data.Common
Imports PocketWorkoutWizardv3.formTracker
Imports System.Math
Imports System.IO
Imports System.Data.SqlServerCe


''' <summary>
''' The boxes run in the order TextBox1, 2, 3, 4b, 5, 6, 7b, 8, 9, and each run of three holds the
''' set number, weight and reps for one set; the next key and the save mapping both follow this
''' order.
''' </summary>
Public Class Standing_Calf_Raises_Sheet

    ''' <summary>
    ''' InitializeComponent must run before any handler below, since every handler reads or writes
    ''' the designer's text boxes and picture boxes.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Integer copies of the nine boxes' contents, set by the digit and clear keys and by the Yes
    ''' branch after saving; the save reads these fields rather than the Text properties, and a box
    ''' never set holds 0.
    ''' </summary>
    Dim textbox1Value, textbox2Value, textbox3Value, textbox4bValue, textbox5Value As Integer
    Dim textbox6Value, textbox7bValue, textbox8Value, textbox9Value As Integer
    ''' <summary>
    ''' 1 means the last keypad action was a clear on a focused box, so the next clear tap empties
    ''' all nine; any digit key, or any box gaining focus, sets it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' 1 while a save is running, so further save taps are skipped until it finishes.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' Filled only when saving, as the user and exercise values written into every row.
    ''' </summary>
    Dim user_name, thisexercise As String
    Dim workout_date As Date
    ''' <summary>
    ''' Snapshot of the nine value fields taken at the start of a save, grouped as set number,
    ''' weight and reps for each of the three sets.
    ''' </summary>
    Dim exSet1, exWeight1, exReps1, exSet2, exWeight2, exReps2, exSet3, exWeight3, exReps3 As Integer

    ' The main entry point for the application.
    Public Shared Sub Main()
        ' Application.Run shows this form and runs the message loop until it closes; hiding it, as
        ' the No answer after saving does, does not end the loop.
        Application.Run(New Standing_Calf_Raises_Sheet())
    End Sub

    ''' <summary>
    ''' Opens the wizard form fresh each time, unlike the other menu handlers, which reuse an
    ''' existing instance.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
        Else
            ' Any earlier wizard is closed first, so only the new instance stays on screen.
            formTracker.frmWorkoutWizard.Close()
        End If

        ' The field is overwritten right after Close, so formTracker always points at the wizard
        ' that is about to be shown.
        formTracker.frmWorkoutWizard = New WorkoutWizard()

        formTracker.frmWorkoutWizard.Show()

    End Sub
    ''' <summary>
    ''' Shows the shaping form held in formTracker and creates it only when that field is Nothing,
    ''' so repeated selections bring back the same instance with its state.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()

    End Sub
    ''' <summary>
    ''' Same create-once-then-show pattern, for the anatomy form.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub
    ''' <summary>
    ''' Same create-once-then-show pattern, for the wts form.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub
    ''' <summary>
    ''' Same create-once-then-show pattern, for the training logs form.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub
    ''' <summary>
    ''' Same create-once-then-show pattern, for the exDemos form.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub
    ''' <summary>
    ''' Same create-once-then-show pattern, for the muscle gain form.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()

    End Sub
    ''' <summary>
    ''' Same create-once-then-show pattern, for the getting-started form.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started
        End If
        formTracker.frmGetting_Started.Show()

    End Sub
    ''' <summary>
    ''' Same create-once-then-show pattern, for the FAQ form.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs
        End If
        formTracker.frmFaqs.Show()

    End Sub
    ''' <summary>
    ''' Same create-once-then-show pattern, for the saving-and-viewing form.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

    Private Sub Standing_Calf_Raises_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Focus starts in TextBox1 because every keypad handler acts only on the box that
        ' currently has focus; when no box is focused, the digit and clear keys change nothing.
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Creates the database file and the Workout_ppc table the first time a save runs; when the
    ''' file already exists it is used as is, without checking that the table is there.
    ''' </summary>
    Private Sub CreateDatabase()
        ' The path is rooted on the device file system with no drive letter, and the same path
        ' appears in both connection strings here and in the save handler.
        If Not File.Exists("\My Documents\pww_dbase.sdf") Then
            ' create database
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            ' Writes a new, empty database file; the engine is disposed right after, as only the
            ' file is needed.
            engine.CreateDatabase()
            engine.Dispose()

            Dim cnPWWatis As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                ' The new file must be opened before the CREATE TABLE command can run; if Open
                ' fails, Finally still runs Close and the exception goes on to the caller.
                cnPWWatis.Open()
                ' exercise_id starts at 0 and rises by 1 per row. The nchar widths 30 and 35 are
                ' matched by the parameter sizes in the save handler, and the comment column is
                ' never filled by this form, so the rows it saves leave it null.
                Dim sqlCreateExerciseTable As String = "CREATE TABLE " _
                                                     & "Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL," _
                                                     & "user_name nchar(30)," _
                                                     & "date datetime," _
                                                     & "exercise nchar(35)," _
                                                     & "set_number int," _
                                                     & "weight int," _
                                                     & "reps int," _
                                                     & "comment nchar(255))"
                Dim cmdCreateExerciseTable As New SqlCeCommand(sqlCreateExerciseTable, cnPWWatis)
                cmdCreateExerciseTable.CommandType = CommandType.Text
                cmdCreateExerciseTable.ExecuteNonQuery()
            Finally
                ' Finally closes the connection whether or not the CREATE TABLE succeeded; any
                ' exception still propagates to the save handler.
                cnPWWatis.Close()
            End Try


        End If
    End Sub


    ''' <summary>
    ''' Digit key 1 appends its digit to the focused box. Only one box can have focus at a time, so
    ''' only one of the nine blocks below takes effect. Click and DoubleClick both run this handler,
    ''' and each run appends one digit.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Typing a digit cancels a pending clear-all, so a later clear tap starts again from a
        ' single box.
        clrcounter = 0
        If textbox1.Focused Then
            ' Appending first means the text is never empty when it is converted two lines down.
            textbox1.Text = textbox1.Text & "1"
            ' The string is compared as a number, so anything above 10000 restarts the box with
            ' just the new digit: "2000" plus "1" gives 20001, which is over the limit and becomes
            ' "1". The values kept therefore stay between 0 and 10000.
            If textbox1.Text > 10000 Then textbox1.Text = "1"
            ' Keeps the integer field in step with the box; a leading zero shows in the text but
            ' not here, since "01" converts to 1.
            textbox1Value = CInt(textbox1.Text)
        End If
        ' The same append, limit check and conversion repeat for each of the other eight boxes.
        If textbox2.Focused Then
            textbox2.Text = textbox2.Text & "1"
            If textbox2.Text > 10000 Then textbox2.Text = "1"
            textbox2Value = CInt(textbox2.Text)
        End If
        If textbox3.Focused Then
            textbox3.Text = textbox3.Text & "1"
            If textbox3.Text > 10000 Then textbox3.Text = "1"
            textbox3Value = CInt(textbox3.Text)
        End If
        If textbox4b.Focused Then
            textbox4b.Text = textbox4b.Text & "1"
            If textbox4b.Text > 10000 Then textbox4b.Text = "1"
            textbox4bValue = CInt(textbox4b.Text)
        End If
        If textbox5.Focused Then
            textbox5.Text = textbox5.Text & "1"
            If textbox5.Text > 10000 Then textbox5.Text = "1"
            textbox5Value = CInt(textbox5.Text)
        End If
        If textbox6.Focused Then
            textbox6.Text = textbox6.Text & "1"
            If textbox6.Text > 10000 Then textbox6.Text = "1"
            textbox6Value = CInt(textbox6.Text)
        End If
        If textbox7b.Focused Then
            textbox7b.Text = textbox7b.Text & "1"
            If textbox7b.Text > 10000 Then textbox7b.Text = "1"
            textbox7bValue = CInt(textbox7b.Text)
        End If
        If textbox8.Focused Then
            textbox8.Text = textbox8.Text & "1"
            If textbox8.Text > 10000 Then textbox8.Text = "1"
            textbox8Value = CInt(textbox8.Text)
        End If
        If textbox9.Focused Then
            textbox9.Text = textbox9.Text & "1"
            If textbox9.Text > 10000 Then textbox9.Text = "1"
            textbox9Value = CInt(textbox9.Text)
        End If
    End Sub


    ''' <summary>
    ''' Digit key 2 follows the same steps as key 1; for example "5000" plus "2" gives 50002, which
    ''' is over the limit, so the box becomes "2" and its field 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If textbox1.Focused Then
            textbox1.Text = textbox1.Text & "2"
            If textbox1.Text > 10000 Then textbox1.Text = "2"
            textbox1Value = CInt(textbox1.Text)
        End If
        If textbox2.Focused Then
            textbox2.Text = textbox2.Text & "2"
            If textbox2.Text > 10000 Then textbox2.Text = "2"
            textbox2Value = CInt(textbox2.Text)
        End If
        If textbox3.Focused Then
            textbox3.Text = textbox3.Text & "2"
            If textbox3.Text > 10000 Then textbox3.Text = "2"
            textbox3Value = CInt(textbox3.Text)
        End If
        If textbox4b.Focused Then
            textbox4b.Text = textbox4b.Text & "2"
            If textbox4b.Text > 10000 Then textbox4b.Text = "2"
            textbox4bValue = CInt(textbox4b.Text)
        End If
        If textbox5.Focused Then
            textbox5.Text = textbox5.Text & "2"
            If textbox5.Text > 10000 Then textbox5.Text = "2"
            textbox5Value = CInt(textbox5.Text)
        End If
        If textbox6.Focused Then
            textbox6.Text = textbox6.Text & "2"
            If textbox6.Text > 10000 Then textbox6.Text = "2"
            textbox6Value = CInt(textbox6.Text)
        End If
        If textbox7b.Focused Then
            textbox7b.Text = textbox7b.Text & "2"
            If textbox7b.Text > 10000 Then textbox7b.Text = "2"
            textbox7bValue = CInt(textbox7b.Text)
        End If
        If textbox8.Focused Then
            textbox8.Text = textbox8.Text & "2"
            If textbox8.Text > 10000 Then textbox8.Text = "2"
            textbox8Value = CInt(textbox8.Text)
        End If
        If textbox9.Focused Then
            textbox9.Text = textbox9.Text & "2"
            If textbox9.Text > 10000 Then textbox9.Text = "2"
            textbox9Value = CInt(textbox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 3, same steps; "999" plus "3" gives 9993, which is within the limit and is kept.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If textbox1.Focused Then
            textbox1.Text = textbox1.Text & "3"
            If textbox1.Text > 10000 Then textbox1.Text = "3"
            textbox1Value = CInt(textbox1.Text)
        End If
        If textbox2.Focused Then
            textbox2.Text = textbox2.Text & "3"
            If textbox2.Text > 10000 Then textbox2.Text = "3"
            textbox2Value = CInt(textbox2.Text)
        End If
        If textbox3.Focused Then
            textbox3.Text = textbox3.Text & "3"
            If textbox3.Text > 10000 Then textbox3.Text = "3"
            textbox3Value = CInt(textbox3.Text)
        End If
        If textbox4b.Focused Then
            textbox4b.Text = textbox4b.Text & "3"
            If textbox4b.Text > 10000 Then textbox4b.Text = "3"
            textbox4bValue = CInt(textbox4b.Text)
        End If
        If textbox5.Focused Then
            textbox5.Text = textbox5.Text & "3"
            If textbox5.Text > 10000 Then textbox5.Text = "3"
            textbox5Value = CInt(textbox5.Text)
        End If
        If textbox6.Focused Then
            textbox6.Text = textbox6.Text & "3"
            If textbox6.Text > 10000 Then textbox6.Text = "3"
            textbox6Value = CInt(textbox6.Text)
        End If
        If textbox7b.Focused Then
            textbox7b.Text = textbox7b.Text & "3"
            If textbox7b.Text > 10000 Then textbox7b.Text = "3"
            textbox7bValue = CInt(textbox7b.Text)
        End If
        If textbox8.Focused Then
            textbox8.Text = textbox8.Text & "3"
            If textbox8.Text > 10000 Then textbox8.Text = "3"
            textbox8Value = CInt(textbox8.Text)
        End If
        If textbox9.Focused Then
            textbox9.Text = textbox9.Text & "3"
            If textbox9.Text > 10000 Then textbox9.Text = "3"
            textbox9Value = CInt(textbox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 4, same steps; "3000" plus "4" gives 30004, so the box restarts as "4".
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If textbox1.Focused Then
            textbox1.Text = textbox1.Text & "4"
            If textbox1.Text > 10000 Then textbox1.Text = "4"
            textbox1Value = CInt(textbox1.Text)
        End If
        If textbox2.Focused Then
            textbox2.Text = textbox2.Text & "4"
            If textbox2.Text > 10000 Then textbox2.Text = "4"
            textbox2Value = CInt(textbox2.Text)
        End If
        If textbox3.Focused Then
            textbox3.Text = textbox3.Text & "4"
            If textbox3.Text > 10000 Then textbox3.Text = "4"
            textbox3Value = CInt(textbox3.Text)
        End If
        If textbox4b.Focused Then
            textbox4b.Text = textbox4b.Text & "4"
            If textbox4b.Text > 10000 Then textbox4b.Text = "4"
            textbox4bValue = CInt(textbox4b.Text)
        End If
        If textbox5.Focused Then
            textbox5.Text = textbox5.Text & "4"
            If textbox5.Text > 10000 Then textbox5.Text = "4"
            textbox5Value = CInt(textbox5.Text)
        End If
        If textbox6.Focused Then
            textbox6.Text = textbox6.Text & "4"
            If textbox6.Text > 10000 Then textbox6.Text = "4"
            textbox6Value = CInt(textbox6.Text)
        End If
        If textbox7b.Focused Then
            textbox7b.Text = textbox7b.Text & "4"
            If textbox7b.Text > 10000 Then textbox7b.Text = "4"
            textbox7bValue = CInt(textbox7b.Text)
        End If
        If textbox8.Focused Then
            textbox8.Text = textbox8.Text & "4"
            If textbox8.Text > 10000 Then textbox8.Text = "4"
            textbox8Value = CInt(textbox8.Text)
        End If
        If textbox9.Focused Then
            textbox9.Text = textbox9.Text & "4"
            If textbox9.Text > 10000 Then textbox9.Text = "4"
            textbox9Value = CInt(textbox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 5, same steps as the other digit keys.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If textbox1.Focused Then
            textbox1.Text = textbox1.Text & "5"
            If textbox1.Text > 10000 Then textbox1.Text = "5"
            textbox1Value = CInt(textbox1.Text)
        End If
        If textbox2.Focused Then
            textbox2.Text = textbox2.Text & "5"
            If textbox2.Text > 10000 Then textbox2.Text = "5"
            textbox2Value = CInt(textbox2.Text)
        End If
        If textbox3.Focused Then
            textbox3.Text = textbox3.Text & "5"
            If textbox3.Text > 10000 Then textbox3.Text = "5"
            textbox3Value = CInt(textbox3.Text)
        End If
        If textbox4b.Focused Then
            textbox4b.Text = textbox4b.Text & "5"
            If textbox4b.Text > 10000 Then textbox4b.Text = "5"
            textbox4bValue = CInt(textbox4b.Text)
        End If
        If textbox5.Focused Then
            textbox5.Text = textbox5.Text & "5"
            If textbox5.Text > 10000 Then textbox5.Text = "5"
            textbox5Value = CInt(textbox5.Text)
        End If
        If textbox6.Focused Then
            textbox6.Text = textbox6.Text & "5"
            If textbox6.Text > 10000 Then textbox6.Text = "5"
            textbox6Value = CInt(textbox6.Text)
        End If
        If textbox7b.Focused Then
            textbox7b.Text = textbox7b.Text & "5"
            If textbox7b.Text > 10000 Then textbox7b.Text = "5"
            textbox7bValue = CInt(textbox7b.Text)
        End If
        If textbox8.Focused Then
            textbox8.Text = textbox8.Text & "5"
            If textbox8.Text > 10000 Then textbox8.Text = "5"
            textbox8Value = CInt(textbox8.Text)
        End If
        If textbox9.Focused Then
            textbox9.Text = textbox9.Text & "5"
            If textbox9.Text > 10000 Then textbox9.Text = "5"
            textbox9Value = CInt(textbox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 6, same steps as the other digit keys.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If textbox1.Focused Then
            textbox1.Text = textbox1.Text & "6"
            If textbox1.Text > 10000 Then textbox1.Text = "6"
            textbox1Value = CInt(textbox1.Text)
        End If
        If textbox2.Focused Then
            textbox2.Text = textbox2.Text & "6"
            If textbox2.Text > 10000 Then textbox2.Text = "6"
            textbox2Value = CInt(textbox2.Text)
        End If
        If textbox3.Focused Then
            textbox3.Text = textbox3.Text & "6"
            If textbox3.Text > 10000 Then textbox3.Text = "6"
            textbox3Value = CInt(textbox3.Text)
        End If
        If textbox4b.Focused Then
            textbox4b.Text = textbox4b.Text & "6"
            If textbox4b.Text > 10000 Then textbox4b.Text = "6"
            textbox4bValue = CInt(textbox4b.Text)
        End If
        If textbox5.Focused Then
            textbox5.Text = textbox5.Text & "6"
            If textbox5.Text > 10000 Then textbox5.Text = "6"
            textbox5Value = CInt(textbox5.Text)
        End If
        If textbox6.Focused Then
            textbox6.Text = textbox6.Text & "6"
            If textbox6.Text > 10000 Then textbox6.Text = "6"
            textbox6Value = CInt(textbox6.Text)
        End If
        If textbox7b.Focused Then
            textbox7b.Text = textbox7b.Text & "6"
            If textbox7b.Text > 10000 Then textbox7b.Text = "6"
            textbox7bValue = CInt(textbox7b.Text)
        End If
        If textbox8.Focused Then
            textbox8.Text = textbox8.Text & "6"
            If textbox8.Text > 10000 Then textbox8.Text = "6"
            textbox8Value = CInt(textbox8.Text)
        End If
        If textbox9.Focused Then
            textbox9.Text = textbox9.Text & "6"
            If textbox9.Text > 10000 Then textbox9.Text = "6"
            textbox9Value = CInt(textbox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 7, same steps as the other digit keys.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If textbox1.Focused Then
            textbox1.Text = textbox1.Text & "7"
            If textbox1.Text > 10000 Then textbox1.Text = "7"
            textbox1Value = CInt(textbox1.Text)
        End If
        If textbox2.Focused Then
            textbox2.Text = textbox2.Text & "7"
            If textbox2.Text > 10000 Then textbox2.Text = "7"
            textbox2Value = CInt(textbox2.Text)
        End If
        If textbox3.Focused Then
            textbox3.Text = textbox3.Text & "7"
            If textbox3.Text > 10000 Then textbox3.Text = "7"
            textbox3Value = CInt(textbox3.Text)
        End If
        If textbox4b.Focused Then
            textbox4b.Text = textbox4b.Text & "7"
            If textbox4b.Text > 10000 Then textbox4b.Text = "7"
            textbox4bValue = CInt(textbox4b.Text)
        End If
        If textbox5.Focused Then
            textbox5.Text = textbox5.Text & "7"
            If textbox5.Text > 10000 Then textbox5.Text = "7"
            textbox5Value = CInt(textbox5.Text)
        End If
        If textbox6.Focused Then
            textbox6.Text = textbox6.Text & "7"
            If textbox6.Text > 10000 Then textbox6.Text = "7"
            textbox6Value = CInt(textbox6.Text)
        End If
        If textbox7b.Focused Then
            textbox7b.Text = textbox7b.Text & "7"
            If textbox7b.Text > 10000 Then textbox7b.Text = "7"
            textbox7bValue = CInt(textbox7b.Text)
        End If
        If textbox8.Focused Then
            textbox8.Text = textbox8.Text & "7"
            If textbox8.Text > 10000 Then textbox8.Text = "7"
            textbox8Value = CInt(textbox8.Text)
        End If
        If textbox9.Focused Then
            textbox9.Text = textbox9.Text & "7"
            If textbox9.Text > 10000 Then textbox9.Text = "7"
            textbox9Value = CInt(textbox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 8, same steps as the other digit keys.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If textbox1.Focused Then
            textbox1.Text = textbox1.Text & "8"
            If textbox1.Text > 10000 Then textbox1.Text = "8"
            textbox1Value = CInt(textbox1.Text)
        End If
        If textbox2.Focused Then
            textbox2.Text = textbox2.Text & "8"
            If textbox2.Text > 10000 Then textbox2.Text = "8"
            textbox2Value = CInt(textbox2.Text)
        End If
        If textbox3.Focused Then
            textbox3.Text = textbox3.Text & "8"
            If textbox3.Text > 10000 Then textbox3.Text = "8"
            textbox3Value = CInt(textbox3.Text)
        End If
        If textbox4b.Focused Then
            textbox4b.Text = textbox4b.Text & "8"
            If textbox4b.Text > 10000 Then textbox4b.Text = "8"
            textbox4bValue = CInt(textbox4b.Text)
        End If
        If textbox5.Focused Then
            textbox5.Text = textbox5.Text & "8"
            If textbox5.Text > 10000 Then textbox5.Text = "8"
            textbox5Value = CInt(textbox5.Text)
        End If
        If textbox6.Focused Then
            textbox6.Text = textbox6.Text & "8"
            If textbox6.Text > 10000 Then textbox6.Text = "8"
            textbox6Value = CInt(textbox6.Text)
        End If
        If textbox7b.Focused Then
            textbox7b.Text = textbox7b.Text & "8"
            If textbox7b.Text > 10000 Then textbox7b.Text = "8"
            textbox7bValue = CInt(textbox7b.Text)
        End If
        If textbox8.Focused Then
            textbox8.Text = textbox8.Text & "8"
            If textbox8.Text > 10000 Then textbox8.Text = "8"
            textbox8Value = CInt(textbox8.Text)
        End If
        If textbox9.Focused Then
            textbox9.Text = textbox9.Text & "8"
            If textbox9.Text > 10000 Then textbox9.Text = "8"
            textbox9Value = CInt(textbox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 9, same steps as the other digit keys.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If textbox1.Focused Then
            textbox1.Text = textbox1.Text & "9"
            If textbox1.Text > 10000 Then textbox1.Text = "9"
            textbox1Value = CInt(textbox1.Text)
        End If
        If textbox2.Focused Then
            textbox2.Text = textbox2.Text & "9"
            If textbox2.Text > 10000 Then textbox2.Text = "9"
            textbox2Value = CInt(textbox2.Text)
        End If
        If textbox3.Focused Then
            textbox3.Text = textbox3.Text & "9"
            If textbox3.Text > 10000 Then textbox3.Text = "9"
            textbox3Value = CInt(textbox3.Text)
        End If
        If textbox4b.Focused Then
            textbox4b.Text = textbox4b.Text & "9"
            If textbox4b.Text > 10000 Then textbox4b.Text = "9"
            textbox4bValue = CInt(textbox4b.Text)
        End If
        If textbox5.Focused Then
            textbox5.Text = textbox5.Text & "9"
            If textbox5.Text > 10000 Then textbox5.Text = "9"
            textbox5Value = CInt(textbox5.Text)
        End If
        If textbox6.Focused Then
            textbox6.Text = textbox6.Text & "9"
            If textbox6.Text > 10000 Then textbox6.Text = "9"
            textbox6Value = CInt(textbox6.Text)
        End If
        If textbox7b.Focused Then
            textbox7b.Text = textbox7b.Text & "9"
            If textbox7b.Text > 10000 Then textbox7b.Text = "9"
            textbox7bValue = CInt(textbox7b.Text)
        End If
        If textbox8.Focused Then
            textbox8.Text = textbox8.Text & "9"
            If textbox8.Text > 10000 Then textbox8.Text = "9"
            textbox8Value = CInt(textbox8.Text)
        End If
        If textbox9.Focused Then
            textbox9.Text = textbox9.Text & "9"
            If textbox9.Text > 10000 Then textbox9.Text = "9"
            textbox9Value = CInt(textbox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Digit key 0. "1000" plus "0" gives exactly 10000, which is not above the limit and is kept;
    ''' on an empty box it gives "0" with value 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If textbox1.Focused Then
            textbox1.Text = textbox1.Text & "0"
            ' Past the limit the box becomes "0" rather than keeping its earlier digits; "9999"
            ' plus "0" gives 99990 and so resets to "0".
            If textbox1.Text > 10000 Then textbox1.Text = "0"
            textbox1Value = CInt(textbox1.Text)
        End If
        If textbox2.Focused Then
            textbox2.Text = textbox2.Text & "0"
            If textbox2.Text > 10000 Then textbox2.Text = "0"
            textbox2Value = CInt(textbox2.Text)
        End If
        If textbox3.Focused Then
            textbox3.Text = textbox3.Text & "0"
            If textbox3.Text > 10000 Then textbox3.Text = "0"
            textbox3Value = CInt(textbox3.Text)
        End If
        If textbox4b.Focused Then
            textbox4b.Text = textbox4b.Text & "0"
            If textbox4b.Text > 10000 Then textbox4b.Text = "0"
            textbox4bValue = CInt(textbox4b.Text)
        End If
        If textbox5.Focused Then
            textbox5.Text = textbox5.Text & "0"
            If textbox5.Text > 10000 Then textbox5.Text = "0"
            textbox5Value = CInt(textbox5.Text)
        End If
        If textbox6.Focused Then
            textbox6.Text = textbox6.Text & "0"
            If textbox6.Text > 10000 Then textbox6.Text = "0"
            textbox6Value = CInt(textbox6.Text)
        End If
        If textbox7b.Focused Then
            textbox7b.Text = textbox7b.Text & "0"
            If textbox7b.Text > 10000 Then textbox7b.Text = "0"
            textbox7bValue = CInt(textbox7b.Text)
        End If
        If textbox8.Focused Then
            textbox8.Text = textbox8.Text & "0"
            If textbox8.Text > 10000 Then textbox8.Text = "0"
            textbox8Value = CInt(textbox8.Text)
        End If
        If textbox9.Focused Then
            textbox9.Text = textbox9.Text & "0"
            If textbox9.Text > 10000 Then textbox9.Text = "0"
            textbox9Value = CInt(textbox9.Text)
        End If
    End Sub


    ''' <summary>
    ''' Clear key. The first tap empties only the focused box and arms clrcounter. A second tap with
    ''' no digit key or focus change in between empties all nine boxes and their fields.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' Clear-all branch, taken only when the previous keypad action was a clear.
        If clrcounter = 1 Then
            textbox1.Text = ""
            textbox1Value = 0
            textbox2.Text = ""
            textbox2Value = 0
            textbox3.Text = ""
            textbox3Value = 0
            textbox4b.Text = ""
            textbox4bValue = 0
            textbox5.Text = ""
            textbox5Value = 0
            textbox6.Text = ""
            textbox6Value = 0
            textbox7b.Text = ""
            textbox7bValue = 0
            textbox8.Text = ""
            textbox8Value = 0
            textbox9.Text = ""
            textbox9Value = 0
            clrcounter = 0
            ' Moving focus to TextBox1 raises its GotFocus handler, which resets clrcounter. If
            ' TextBox1 reports focus once this returns, its block below also runs and sets
            ' clrcounter to 1 again, so a further tap clears all nine again.
            textbox1.Focus()
        End If
        ' Single-box clear: empties the focused box and sets clrcounter, so the next clear tap can
        ' clear everything.
        If textbox1.Focused Then
            textbox1.Text = ""
            textbox1Value = 0
            clrcounter = 1
        End If
        If textbox2.Focused Then
            textbox2.Text = ""
            textbox2Value = 0
            clrcounter = 1
        End If
        If textbox3.Focused Then
            textbox3.Text = ""
            textbox3Value = 0
            clrcounter = 1
        End If
        If textbox4b.Focused Then
            textbox4b.Text = ""
            textbox4bValue = 0
            clrcounter = 1
        End If
        If textbox5.Focused Then
            textbox5.Text = ""
            textbox5Value = 0
            clrcounter = 1
        End If
        If textbox6.Focused Then
            textbox6.Text = ""
            textbox6Value = 0
            clrcounter = 1
        End If
        If textbox7b.Focused Then
            textbox7b.Text = ""
            textbox7bValue = 0
            clrcounter = 1
        End If
        If textbox8.Focused Then
            textbox8.Text = ""
            textbox8Value = 0
            clrcounter = 1
        End If
        If textbox9.Focused Then
            textbox9.Text = ""
            textbox9Value = 0
            clrcounter = 1
        End If
    End Sub

    ''' <summary>
    ''' Each GotFocus handler here resets clrcounter, so moving to another box, by tapping it or
    ''' with the next key, cancels a pending clear-all.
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
        ' Characters are compared by code, so only the ASCII digits 0 to 9 pass; a minus sign or
        ' decimal point is dropped, which keeps every entry a whole number the conversions can
        ' read.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next key: moves focus to the following box in the class's box order and wraps from TextBox9
    ''' back to TextBox1; with no box focused it does nothing.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' focuscounter stops the checks after the first move. Once TextBox1 hands focus to
        ' TextBox2, the TextBox2 test would also be true, and if focus moves at once every later
        ' test would fire in turn, ending on TextBox1 whatever box started.
        Dim focuscounter As Integer = 0
        If textbox1.Focused And focuscounter = 0 Then
            textbox2.Focus()
            focuscounter = 1
        End If
        If textbox2.Focused And focuscounter = 0 Then
            textbox3.Focus()
            focuscounter = 1
        End If
        If textbox3.Focused And focuscounter = 0 Then
            textbox4b.Focus()
            focuscounter = 1
        End If
        If textbox4b.Focused And focuscounter = 0 Then
            textbox5.Focus()
            focuscounter = 1
        End If
        If textbox5.Focused And focuscounter = 0 Then
            textbox6.Focus()
            focuscounter = 1
        End If
        If textbox6.Focused And focuscounter = 0 Then
            textbox7b.Focus()
            focuscounter = 1
        End If
        If textbox7b.Focused And focuscounter = 0 Then
            textbox8.Focus()
            focuscounter = 1
        End If
        If textbox8.Focused And focuscounter = 0 Then
            textbox9.Focus()
            focuscounter = 1
        End If
        If textbox9.Focused And focuscounter = 0 Then
            textbox1.Focus()
            focuscounter = 1
        End If
    End Sub

    ''' <summary>
    ''' Save key: writes the three sets as three Workout_ppc rows dated today, then asks whether
    ''' more sets will follow.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        Dim msgAnswer As New MsgBoxResult
        ' Runs on every tap, before the savecounter check. An exception from it is not caught in
        ' this handler and ends it before savecounter is set.
        CreateDatabase()
        ' savecounter is set here and reset at the end or when a SqlCeException is caught. Any exception other than
        ' SqlCeException leaves it at 1, so later save taps are skipped for the life of this form.
        If savecounter = 0 Then
            savecounter = 1
            ' Each set takes its set number, weight and reps from three boxes in a row: TextBox1
            ' to 3, TextBox4b to 6 and TextBox7b to 9. A box that was cleared or never filled by
            ' the keypad holds 0 in its field, and 0 is what gets saved.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today carries midnight as its time, so every row saved on one day has the same
            ' date value.
            workout_date = Date.Today
            ' The same user and exercise values go into all three rows.
            user_name = "xxx"
            thisexercise = "Standing Calf Raises"
            ' Instantiate connection to database 
            Dim cn As SqlCeConnection = Nothing
            Try
                cn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' Command object to insert record into table 
                Dim sqlInsertCommand As SqlCeCommand = cn.CreateCommand()
                ' Three separate commands, one per set, all bound to the same connection.
                Dim sqlInsertCommand2 As SqlCeCommand = cn.CreateCommand()
                Dim sqlInsertCommand3 As SqlCeCommand = cn.CreateCommand()
                ' The ? placeholders are bound by position, so the parameters must be added in the
                ' same order as the column list; the names only serve to look them up when the
                ' values are set.
                sqlInsertCommand.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' Sizes 30 and 35 match the nchar widths of user_name and exercise in the table
                ' built by CreateDatabase.
                sqlInsertCommand.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NVarChar, 30))
                sqlInsertCommand.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                sqlInsertCommand.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NVarChar, 35))
                sqlInsertCommand.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                sqlInsertCommand.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                sqlInsertCommand.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                ' Set parameter info for insert command 
                sqlInsertCommand.Parameters("user_name").Value = user_name
                sqlInsertCommand.Parameters("date").Value = workout_date
                sqlInsertCommand.Parameters("exercise").Value = thisexercise
                sqlInsertCommand.Parameters("set_number").Value = exSet1
                sqlInsertCommand.Parameters("weight").Value = exWeight1
                sqlInsertCommand.Parameters("reps").Value = exReps1
                ' The connection opens here, after the first command is prepared, and stays open
                ' for all three inserts.
                cn.Open()
                ' Insert record into database 
                sqlInsertCommand.ExecuteNonQuery()

                ' Second row, for the middle set, built the same way as the first.
                sqlInsertCommand2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                sqlInsertCommand2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NVarChar, 30))
                sqlInsertCommand2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                sqlInsertCommand2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NVarChar, 35))
                sqlInsertCommand2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                sqlInsertCommand2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                sqlInsertCommand2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                ' Set parameter info for insert command 
                sqlInsertCommand2.Parameters("user_name").Value = user_name
                sqlInsertCommand2.Parameters("date").Value = workout_date
                sqlInsertCommand2.Parameters("exercise").Value = thisexercise
                sqlInsertCommand2.Parameters("set_number").Value = exSet2
                sqlInsertCommand2.Parameters("weight").Value = exWeight2
                sqlInsertCommand2.Parameters("reps").Value = exReps2
                ' Insert record into database 
                sqlInsertCommand2.ExecuteNonQuery()

                ' Third row, for the last set, built the same way.
                sqlInsertCommand3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                sqlInsertCommand3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NVarChar, 30))
                sqlInsertCommand3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                sqlInsertCommand3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NVarChar, 35))
                sqlInsertCommand3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                sqlInsertCommand3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                sqlInsertCommand3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                ' Set parameter info for insert command 
                sqlInsertCommand3.Parameters("user_name").Value = user_name
                sqlInsertCommand3.Parameters("date").Value = workout_date
                sqlInsertCommand3.Parameters("exercise").Value = thisexercise
                sqlInsertCommand3.Parameters("set_number").Value = exSet3
                sqlInsertCommand3.Parameters("weight").Value = exWeight3
                sqlInsertCommand3.Parameters("reps").Value = exReps3
                ' Insert record into database 
                sqlInsertCommand3.ExecuteNonQuery()


            Catch exceptionObject As SqlCeException
                ' The message includes the engine's error text. The three inserts are not wrapped
                ' in a transaction, so rows inserted before the failing one stay in the table.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & exceptionObject.Message, MsgBoxStyle.Critical, "Workout Wizard")
                ' Reset so the user can tap save again after the error.
                savecounter = 0
                ' Exit Sub still runs the Finally block below, so the connection is closed before
                ' the handler returns.
                Exit Sub

            Finally
                ' The state check skips Close for a connection that never opened, as when an error
                ' occurs before cn.Open runs.
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
            End Try
            ' A SqlCeException during the inserts shows an error and leaves the handler, so this
            ' message appears only after all rows were written. Yes is the default button.
            msgAnswer = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton1, "Workout Wizard")

            ' Yes empties every box and its field and puts focus back in TextBox1, ready for the
            ' next three sets; Cancel matches neither branch and leaves the entries as they are.
            If msgAnswer = MsgBoxResult.Yes Then
                textbox1.Text = ""
                textbox1Value = 0
                textbox2.Text = ""
                textbox2Value = 0
                textbox3.Text = ""
                textbox3Value = 0
                textbox4b.Text = ""
                textbox4bValue = 0
                textbox5.Text = ""
                textbox5Value = 0
                textbox6.Text = ""
                textbox6Value = 0
                textbox7b.Text = ""
                textbox7bValue = 0
                textbox8.Text = ""
                textbox8Value = 0
                textbox9.Text = ""
                textbox9Value = 0
                textbox1.Focus()
            End If
            ' No hides the form rather than closing it, so its fields and box text are still there
            ' if it is shown again.
            If msgAnswer = MsgBoxResult.No Then
                Me.Hide()
            End If
            ' Reset only after the dialog returns, so the guard also covers the time the message
            ' box is open.
            savecounter = 0
        End If
    End Sub
End Class
