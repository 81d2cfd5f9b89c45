' Collects three sets of an exercise, each a set number, weight and rep count, in nine text boxes
' and saves them as three rows in a SQL Server Compact database file. Ten keypad images append a
' digit to whichever box has focus and copy the result into that box's Integer field; a clear
' image and a next-box image erase values and move focus. The save handler makes sure the database
' file and table exist, then builds parameterised inserts from the Integer fields, not from the
' box text. The clrcounter and savecounter fields carry state between separate clicks.
Imports System.Data.SqlServerCe

''' <summary>
''' Form that is also its own program entry point through Main; the menu handlers open other forms
''' through the frm variables they read and assign, creating each form when its variable is Nothing.
''' </summary>
Public Class Dumbbell_Upright_Rows_Sheet

#Region " Declarations "
    ''' <summary>
    ''' Integer mirrors of the nine boxes. The save handler reads boxes 1 to 3 as set number, weight
    ''' and reps of the first set, 4b to 6 as the second set and 7b to 9 as the third. Only the
    ''' keypad and clear handlers keep these in step with the box text, so a value typed on a
    ''' keyboard is not seen by a save until a keypad digit is pressed in that box.
    ''' </summary>
    Private textbox1Value As Integer
    Private textbox2Value As Integer
    Private textbox3Value As Integer
    Private textbox4bValue As Integer
    Private textbox5Value As Integer
    Private textbox6Value As Integer
    Private textbox7bValue As Integer
    Private textbox8Value As Integer
    Private textbox9Value As Integer
    ''' <summary>
    ''' Holds 1 right after the clear image has emptied the focused box, 0 otherwise. Every keypad
    ''' digit and every GotFocus of a box puts it back to 0, so only two clear clicks with nothing
    ''' between them empty the whole sheet.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' Guard for the save handler: 1 while a save is in progress, 0 otherwise. It is set back to 0
    ''' both on the database failure path and at the normal end, so it blocks only a click handled
    ''' before the current save has finished.
    ''' </summary>
    Private savecounter As Integer = 0
    ''' <summary>
    ''' Filled by the save handler just before the inserts and bound to the user_name, date and
    ''' exercise columns of all three rows.
    ''' </summary>
    Private user_name As String
    Private workout_date As Date
    Private thisexercise As String
    ''' <summary>
    ''' Per-set copies of the box values taken at save time; set N is written from exSetN, exWeightN
    ''' and exRepsN.
    ''' </summary>
    Private exSet1 As Integer
    Private exWeight1 As Integer
    Private exReps1 As Integer
    Private exSet2 As Integer
    Private exWeight2 As Integer
    Private exReps2 As Integer
    Private exSet3 As Integer
    Private exWeight3 As Integer
    Private exReps3 As Integer
#End Region

    ''' <summary>
    ''' InitializeComponent creates the boxes, keypad images and menu; every handler below touches
    ''' those controls and needs it to have run first.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Entry point: Application.Run shows this worksheet and runs the message loop until this form
    ''' closes, so closing it ends the program.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Dumbbell_Upright_Rows_Sheet)
    End Sub

#Region " menu click procedures "
    'Home Button
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        'Workout Wizard
        If frmWorkoutWizard Is Nothing = True Then
            ' First use: no wizard form exists yet, so one is built.
            frmWorkoutWizard = New WorkoutWizard
        Else
            ' An existing wizard is closed and replaced, so each Home click shows a newly built
            ' wizard rather than the earlier instance with whatever it held.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        ' Show does not block, so this worksheet stays open behind the wizard.
        frmWorkoutWizard.Show()
    End Sub
    ''' <summary>
    ''' Opens the shaping form, building it only when frmshaping is Nothing and otherwise showing
    ''' the same instance again. Unlike the Home handler, this and the handlers after it never close
    ''' the old instance, so a form reopened from here keeps what it was showing.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Shaping Your Body
        If frmshaping Is Nothing = True Then
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub
    ''' <summary>
    ''' Same create-once pattern for the anatomy form held in frmanatomy.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Anatomy
        If frmanatomy Is Nothing = True Then
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()
    End Sub
    ''' <summary>
    ''' Same create-once pattern for the wts form held in frmwts.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Weight Lifting Tips
        If frmwts Is Nothing = True Then
            frmwts = New wts
        End If
        frmwts.Show()
    End Sub
    ''' <summary>
    ''' Same create-once pattern for the traininglogs form held in frmtraininglogs.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Training Logs
        If frmtraininglogs Is Nothing = True Then
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()
    End Sub
    ''' <summary>
    ''' Same create-once pattern for the exDemos form held in frmexDemos.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Exercise Demos
        If frmexDemos Is Nothing = True Then
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub
    ''' <summary>
    ''' Same create-once pattern; the variable is frmMuscleGain while the type it holds is
    ''' musclegain.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Muscle Gain
        If frmMuscleGain Is Nothing = True Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()
    End Sub
    ''' <summary>
    ''' Same create-once pattern for the Getting_Started form.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Getting Started
        If frmGetting_Started Is Nothing = True Then
            frmGetting_Started = New Getting_Started
        End If
        frmGetting_Started.Show()
    End Sub
    ''' <summary>
    ''' Same create-once pattern for the Faqs form.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Faqs
        If frmFaqs Is Nothing = True Then
            frmFaqs = New Faqs
        End If
        frmFaqs.Show()
    End Sub
    ''' <summary>
    ''' Same create-once pattern for the Saving_and_Viewing_Workouts form.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Saving and Viewing Workouts
        If frmSaving_and_Viewing_Workouts Is Nothing = True Then
            frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        frmSaving_and_Viewing_Workouts.Show()
    End Sub
#End Region

    ''' <summary>
    ''' The focus matters because every keypad and clear handler acts only on the box that has
    ''' focus; with no box focused, keypad clicks change nothing.
    ''' </summary>
    Private Sub Dumbbell_Upright_Rows_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'upon loading of worksheet, set focus on textbox1 so that user can enter data by clicking on keypad
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Called at the start of every save. The only check is whether the file exists: when it does,
    ''' neither the database nor the table is created, so the table is only ever made together with
    ''' a new file.
    ''' </summary>
    Private Sub CreateDatabase()
        'Create a new pww_dbase database and a workout table within that database if it has not already been done
        Dim dbcheck As String = "\My Documents\pww_dbase.sdf"
        ' The same path appears in the engine, both connection strings and the save handler's
        ' connection; all of them must name the same file for the check and the inserts to agree.
        If Not System.IO.File.Exists(dbcheck) Then
            'create a database named pww_dbase and put it in My Documents
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            ' CreateDatabase writes the empty database file; the engine is disposed straight after
            ' because only a connection is needed for the table.
            engine.CreateDatabase()
            engine.Dispose()
            'create the workout table for that database, name it Workout_ppc
            Dim cnn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                cnn.Open()
                ' exercise_id is numbered by the database starting at 0 and rising by 1, so
                ' inserts never supply it. The nchar columns are fixed length and padded with
                ' spaces, so text read back carries trailing blanks, and stored text must fit
                ' within 30, 35 and 255 characters. The comment column is never written by the
                ' save handler and stays null.
                Dim tsql As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim cmd As New SqlCeCommand(tsql, cnn)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()
            Finally
                ' The connection is closed even when Open or the command throws. The exception
                ' itself is not caught here, and CreateDatabase is called outside the save
                ' handler's Try, so a failure here is not handled by that Catch either.
                cnn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 1. Appends to the focused box, replaces the text with the lone digit when the
    ''' number would go above 10000, and copies the result to that box's Integer field. Handling
    ''' DoubleClick as well as Click makes a quick second tap count as a second digit.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit ends a run of clear clicks, so the next clear click empties only the focused
        ' box.
        clrcounter = 0
        ' The checks are separate Ifs rather than ElseIf; only one box can hold focus at a time,
        ' so at most one block does any work.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The comparison is made as Double before any Integer conversion. Example: 999
            ' followed by 1 gives 9991, which is kept; 1000 followed by 1 gives 10001, above the
            ' limit, so the box restarts at 1.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "1"
            End If
            ' After the check the value is at most 10000, so CInt fits; this field, not the box
            ' text, is what a save reads.
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "1"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "1"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "1"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "1"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "1"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "1"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 2, with the same steps as digit 1 for each box. Example: an empty weight box
    ''' followed by taps on 2 and then 5 reads 25, and textbox2Value becomes 25.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
            ' Example of the limit: 5000 followed by 2 gives 50002, above 10000, so the box shows
            ' just 2.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "2"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "2"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "2"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "2"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "2"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "2"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 3, with the same append, limit and copy steps for each box.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
            ' Example: 999 followed by 3 gives 9993, within the limit, so it is kept as typed.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "3"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "3"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "3"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "3"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "3"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "3"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 4, with the same append, limit and copy steps for each box.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "4"
            ' Example: 1000 followed by 4 gives 10004, so the box restarts at 4 and the next digit
            ' builds a new number from there.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "4"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "4"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "4"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "4"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "4"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "4"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 5, with the same append, limit and copy steps for each box.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "5"
            ' A leading zero stays in the text: 0 followed by 5 shows 05, while the Integer field
            ' holds 5.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "5"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "5"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "5"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "5"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "5"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "5"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 6, with the same append, limit and copy steps for each box.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "6"
            ' With the reset in place the stored value stays within 0 to 10000: 9999 followed by 6
            ' gives 99996, so the box restarts at 6.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "6"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "6"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "6"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "6"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "6"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "6"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 7, with the same append, limit and copy steps for each box.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "7"
            ' Only the focused box changes; the other eight boxes and their fields keep their
            ' values.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "7"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "7"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "7"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "7"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "7"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "7"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 8, with the same append, limit and copy steps for each box.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "8"
            ' Example: 800 followed by 8 gives 8008, under the limit, so the field becomes 8008.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "8"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "8"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "8"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "8"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "8"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "8"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 9, with the same append, limit and copy steps for each box.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "9"
            ' Example: 1234 followed by 9 gives 12349, so the box restarts at 9.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "9"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "9"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "9"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "9"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "9"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "9"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 0. An empty box followed by 0 reads 0 with a field value of 0, and a reset here
    ''' leaves the box showing 0 rather than empty.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "0"
            ' The only way to store exactly 10000 from the keypad: 1000 followed by 0 gives 10000,
            ' which is not above the limit and is kept; another 0 gives 100000, so the box falls
            ' back to 0.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "0"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "0"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "0"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "0"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "0"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "0"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Clear image. The full-sheet branch runs first and the per-box checks after it, so once a
    ''' full clear has moved focus to TextBox1, the TextBox1 check below also runs and leaves
    ''' clrcounter at 1; a further clear click then empties the sheet again.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        'The following code activates when the user clicks the clear button
        'The purpose of the code is to clear the value in the textbox that has the cursor focus
        'In the event that the user wants to clear the entire worksheet and start fresh,
        '  the code checkes to see if the clear button has been clicked twice in a row
        'The reason for this is that the user also needs to be able to clear a textbox and then enter a new
        '  value in that textbox.  This process requires two mouse clicks (one to clear the number in the textbox,
        '  a second time to transfer the cursor to the textbox and be able to enter a number)
        If clrcounter = 1 Then
            ' Both the box text and its Integer field are reset, so a later save stores 0 for a
            ' cleared box rather than its earlier value.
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
            ' Focus returns to the first box so the keypad has a target once the sheet is empty.
            TextBox1.Focus()
        End If
        ' Clearing one box arms the full clear by setting clrcounter to 1; when no box has focus,
        ' nothing is cleared and clrcounter keeps its value.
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
    ''' All nine GotFocus handlers share one rule: moving focus into a box disarms the full clear. A
    ''' box that already has focus raises no GotFocus, so tapping it again leaves clrcounter as it
    ''' was.
    ''' </summary>
    Private Sub TextBox1_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        'this code sets the clrcounter to zero whenever the cursor is in one of the text boxes
        'this prevents the clear textbox code from activating on the second click of the clear button
        clrcounter = 0
    End Sub
    Private Sub TextBox2_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        'this code sets the clrcounter to zero whenever the cursor is in one of the text boxes
        'this prevents the clear textbox code from activating on the second click of the clear button
        clrcounter = 0
    End Sub
    Private Sub TextBox3_focued(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
        'this code sets the clrcounter to zero whenever the cursor is in one of the text boxes
        'this prevents the clear textbox code from activating on the second click of the clear button
        clrcounter = 0
    End Sub
    Private Sub TextBox4b_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4b.GotFocus
        'this code sets the clrcounter to zero whenever the cursor is in one of the text boxes
        'this prevents the clear textbox code from activating on the second click of the clear button
        clrcounter = 0
    End Sub
    Private Sub TextBox5_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.GotFocus
        'this code sets the clrcounter to zero whenever the cursor is in one of the text boxes
        'this prevents the clear textbox code from activating on the second click of the clear button
        clrcounter = 0
    End Sub
    Private Sub TextBox6_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.GotFocus
        'this code sets the clrcounter to zero whenever the cursor is in one of the text boxes
        'this prevents the clear textbox code from activating on the second click of the clear button
        clrcounter = 0
    End Sub
    Private Sub TextBox7b_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7b.GotFocus
        'this code sets the clrcounter to zero whenever the cursor is in one of the text boxes
        'this prevents the clear textbox code from activating on the second click of the clear button
        clrcounter = 0
    End Sub
    Private Sub TextBox8_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.GotFocus
        'this code sets the clrcounter to zero whenever the cursor is in one of the text boxes
        'this prevents the clear textbox code from activating on the second click of the clear button
        clrcounter = 0
    End Sub
    Private Sub TextBox9_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus
        'this code sets the clrcounter to zero whenever the cursor is in one of the text boxes
        'this prevents the clear textbox code from activating on the second click of the clear button
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Characters are compared by code, so only 0 to 9 pass the range test, and control
        ' characters such as backspace pass the second test. Example: a letter fails both and is
        ' dropped, while backspace goes through and can leave the box empty.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            ' Handled set to True stops the character from reaching the box. Typed digits change
            ' only the text: typing 12 and then tapping keypad 3 shows 123, and only then does the
            ' Integer field become 123.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next-box image. The boxes form a cycle from TextBox1 through TextBox9 and back to TextBox1,
    ''' in the same set-by-set order the save uses.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        'When the user clicks the changebox button, change the cursor directly to the next textbox in the worksheet
        'The order is basically left to right, top to bottom
        Dim clicklimiter As Integer = 0
        ' The limiter is needed because the Ifs run in sequence: after TextBox1 passes focus to
        ' TextBox2, the TextBox2 check would otherwise see it focused and move on, cascading all
        ' the way round. With it, one click moves exactly one box.
        If TextBox1.Focused = True And clicklimiter = 0 Then
            TextBox2.Focus()
            clicklimiter = 1
        End If
        If TextBox2.Focused = True And clicklimiter = 0 Then
            TextBox3.Focus()
            clicklimiter = 1
        End If
        If TextBox3.Focused = True And clicklimiter = 0 Then
            TextBox4b.Focus()
            clicklimiter = 1
        End If
        If TextBox4b.Focused = True And clicklimiter = 0 Then
            TextBox5.Focus()
            clicklimiter = 1
        End If
        If TextBox5.Focused = True And clicklimiter = 0 Then
            TextBox6.Focus()
            clicklimiter = 1
        End If
        If TextBox6.Focused = True And clicklimiter = 0 Then
            TextBox7b.Focus()
            clicklimiter = 1
        End If
        If TextBox7b.Focused = True And clicklimiter = 0 Then
            TextBox8.Focus()
            clicklimiter = 1
        End If
        If TextBox8.Focused = True And clicklimiter = 0 Then
            TextBox9.Focus()
            clicklimiter = 1
        End If
        ' Wraps from the last box back to the first; with no box focused, no branch runs and the
        ' click does nothing.
        If TextBox9.Focused = True And clicklimiter = 0 Then
            TextBox1.Focus()
            clicklimiter = 1
        End If
    End Sub

    ''' <summary>
    ''' Save image. Unlike the keypad images, only Click is handled, so a quick double tap raises
    ''' this handler once rather than twice.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        'The code in this event test to see  if a db has already been created.  If not, it creates one
        CreateDatabase()
        'The purpose is sending data to the database (and saving the workout) starts here
        'The code checks a counter called savecounter to make sure that the same workout is not saved to the db twice
        If savecounter = 0 Then
            'This initializes the save counter to equal the value of 1
            savecounter = 1
            'The set number, weight and reps of each of the three sets on the worksheet are placed into their own variables
            'All of this numerical data is then placed in the corresponding table field
            exSet1 = textbox1Value
            ' The values come from the Integer fields, not from the box text; a box never filled
            ' from the keypad, or emptied by the clear image, saves as 0.
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today has no time part, so every row saved on the same day carries the same
            ' date value at midnight.
            workout_date = Date.Today   'the current date is used as the date of the workout
            ' The same fixed text goes into user_name for every row; it must fit the nchar(30)
            ' column.
            user_name = "xxx" 'username is not currently part of the app.
            ' This text names the exercise in every row and in the messages below; it must fit the
            ' nchar(35) column.
            thisexercise = "Dumbbell Upright Rows" 'the initial variable that identifies the exercise name
            Dim thisdate As Date = workout_date
            ' Declared before the Try so the Finally block can reach it.
            Dim cnn As SqlCeConnection = Nothing
            Try
                'The following code creates a command to insert data into the workout_ppc table
                'The command below inserts 3 sets
                'The user may need to enter more sets.  The code the next time the user enters this exercise will do that
                cnn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' All three commands come from the same connection, so one Open serves all three
                ' inserts.
                Dim insert As SqlCeCommand = cnn.CreateCommand()
                Dim insert2 As SqlCeCommand = cnn.CreateCommand()
                Dim insert3 As SqlCeCommand = cnn.CreateCommand()
                ' The ? markers are positional: values are matched by the order in which
                ' parameters are added, not by their names, so the Add calls must follow the
                ' column list user_name, date, exercise, set_number, weight, reps.
                insert.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' Sizes 30 and 35 match the nchar lengths in the table definition.
                insert.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                insert.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insert.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                insert.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insert.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insert.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                ' The names serve only to look parameters up in this collection when assigning
                ' values.
                insert.Parameters("user_name").Value = user_name
                insert.Parameters("date").Value = workout_date
                insert.Parameters("exercise").Value = thisexercise
                insert.Parameters("set_number").Value = exSet1
                insert.Parameters("weight").Value = exWeight1
                insert.Parameters("reps").Value = exReps1
                ' Opened only after the first command is fully built and just before it runs;
                ' insert2 and insert3 then run on the same open connection.
                cnn.Open()
                'the code after the command sends the insert command (created above) to the database
                insert.ExecuteNonQuery()
                ' Second row: same shape as the first, carrying the second set's values.
                insert2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                insert2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                insert2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insert2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                insert2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insert2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insert2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                insert2.Parameters("user_name").Value = user_name
                insert2.Parameters("date").Value = workout_date
                insert2.Parameters("exercise").Value = thisexercise
                insert2.Parameters("set_number").Value = exSet2
                insert2.Parameters("weight").Value = exWeight2
                insert2.Parameters("reps").Value = exReps2
                ' Each insert takes effect as it runs, with no transaction around the three; if a
                ' later insert fails, rows already written stay in the table.
                insert2.ExecuteNonQuery()
                ' Third row: same shape again, carrying the third set's values.
                insert3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                insert3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                insert3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insert3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                insert3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insert3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insert3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                insert3.Parameters("user_name").Value = user_name
                insert3.Parameters("date").Value = workout_date
                insert3.Parameters("exercise").Value = thisexercise
                insert3.Parameters("set_number").Value = exSet3
                insert3.Parameters("weight").Value = exWeight3
                insert3.Parameters("reps").Value = exReps3
                insert3.ExecuteNonQuery()
            Catch ex As SqlCeException
                ' Only SqlCeException is caught here. The message names the exercise and adds the
                ' database's own error text.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                ' Resetting the guard here lets the user try the save again after the failure.
                savecounter = 0
                ' Exit Sub still runs the Finally block, so the connection is closed before
                ' leaving, and the follow-up question below is skipped.
                Exit Sub
            Finally
                ' The state check avoids closing a connection that never opened, as when the
                ' failure came before Open.
                If cnn.State = ConnectionState.Open Then
                    cnn.Close()
                End If
            End Try
            Dim answer As MsgBoxResult
            ' Three answers: Yes empties the sheet for more sets, No hides the worksheet, and
            ' Cancel leaves the saved values on screen.
            answer = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If answer = MsgBoxResult.Yes Then
                'if they select yes
                'then clear the exercise worksheet
                TextBox1.Text = ""
                ' Fields are zeroed along with the text so the next save starts from 0 values
                ' rather than the ones just written.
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
                ' Focus goes back to the first box so the keypad can be used at once for the next
                ' sets.
                TextBox1.Focus()
            End If
            If answer = MsgBoxResult.No Then
                ' Hide keeps the form object and its box contents; when this instance was started
                ' by Main, hiding it does not end Application.Run.
                Me.Hide()
            End If
            'The save counter is reset to zero (soe that it can be used again in the future if necessary)
            savecounter = 0
        End If
    End Sub
End Class
