' Data-entry form for three sets of one exercise, each set being a set number, a weight and a reps
' count; the user enters them with a keypad of tapped picture boxes, and the form saves them as
' three rows in a local SQL Server CE database file. Each digit tap appends to whichever of the
' nine text boxes has focus, then copies the result into a matching Integer field. The clear,
' next-field and save taps act on that same focus and those same fields. Saving reads only the
' Integer fields, first making sure the database file and its table exist, then inserts one row
' per set. Two counters carry state between taps: clrcounter turns a repeated clear into
' clear-all, and savecounter stops a save from starting while another is under way; Option Strict
' Off is what lets the handlers compare Text with numbers and assign it to Integers directly.
Option Strict Off
Option Explicit On 

Imports System.Data.SqlServerCe
Public Class Barbell_Press_Sheet
    ''' <summary>
    ''' Integer copy of TextBox1, rewritten by every keypad tap, clear and post-save reset that
    ''' touches that box. The save copies these fields, not the box text, into the database, and the
    ''' eight fields below do the same for their own boxes.
    ''' </summary>
    Private textbox1Value As Integer
    Private textbox2Value As Integer
    Private textbox3Value As Integer
    ''' <summary>
    ''' Boxes 4b, 5 and 6 hold the second set's number, weight and reps, in the same way that 7b, 8
    ''' and 9 hold the third set's.
    ''' </summary>
    Private textbox4bValue As Integer
    Private textbox5Value As Integer
    Private textbox6Value As Integer
    Private textbox7bValue As Integer
    Private textbox8Value As Integer
    Private textbox9Value As Integer
    ''' <summary>
    ''' Set to 1 when a clear tap empties a single box; a second clear tap while it is still 1
    ''' empties all nine boxes. Any digit tap, or any box gaining focus, puts it back to 0.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' Holds 1 from the start of a save until its dialog is answered, and a save tap that finds 1
    ''' does nothing. It goes back to 0 on a failed insert and after the dialog.
    ''' </summary>
    Private savecounter As Integer = 0
    ''' <summary>
    ''' Filled at save time with the same fixed literal for every row.
    ''' </summary>
    Private user_name As String
    ''' <summary>
    ''' Today's date with no time part, stamped on all three rows of one save.
    ''' </summary>
    Private workout_date As Date
    Private thisexercise As String
    ''' <summary>
    ''' Snapshots of the nine entry fields, taken at the start of a save, giving one set number,
    ''' weight and reps per row; the insert parameters read these and not the boxes.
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

    ''' <summary>
    ''' InitializeComponent creates the boxes and picture boxes that every handler here reads, so it
    ''' has to run before the form is shown.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, this one never reuses an existing wizard: it closes any open
    ''' one and shows a fresh instance, so the wizard always starts from its initial state.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Creates the form on first use and shows that same instance afterwards, so whatever the form
    ''' holds survives between openings. The menu handlers down to MenuItem14_Click follow the same
    ''' pattern for their own forms.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then
            frmwts = New wts
        End If
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmGetting_Started Is Nothing Then
            frmGetting_Started = New Getting_Started
        End If
        frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmFaqs Is Nothing Then
            frmFaqs = New Faqs
        End If
        frmFaqs.Show()
    End Sub

    ''' <summary>
    ''' Same create-once-then-show pattern as the menu handlers above.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If frmSaving_and_Viewing_Workouts Is Nothing Then
            frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        frmSaving_and_Viewing_Workouts.Show()

    End Sub

    ''' <summary>
    ''' The keypad writes only into the focused box, so focusing TextBox1 here gives the first taps
    ''' a target; while no box is focused, digit taps change nothing.
    ''' </summary>
    Private Sub Barbell_Press_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Builds the database file and its one table on first run only. When the file already exists,
    ''' it returns at once without looking inside the file, and each save calls it before inserting.
    ''' </summary>
    Private Sub CreateDatabase()
        If Not System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then
            ' SqlCeEngine creates the empty file and is disposed before a separate connection
            ' opens that file to add the table.
            Dim DB As New Data.SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            DB.CreateDatabase()
            DB.Dispose()
            Dim connection As New Data.SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                connection.Open()
                ' The engine fills exercise_id itself, counting up from 0 by 1, which is why the
                ' inserts leave it out of their column lists; this form never writes the comment
                ' column, so its rows hold NULL there.
                Dim sqlString As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim dbcommand As New SqlCeCommand(sqlString, connection)
                dbcommand.CommandType = Data.CommandType.Text
                dbcommand.ExecuteNonQuery()
                ' Nothing here catches an exception, so it escapes to the caller once the connection is
                ' closed. In PictureBox13_Clicked this call sits before the save's Try block.
            Finally
                connection.Close()
            End Try
        End If
        
    End Sub


    ''' <summary>
    ''' Keypad key 1. The code relies on a tapped picture box leaving focus where it was, so the
    ''' text box that is still Focused receives the digit, and since only one box can hold focus, at
    ''' most one branch runs. Handling DoubleClick as well lets a quick second tap, which may arrive
    ''' as DoubleClick, still add its digit.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit tap ends any pending clear-all, so the next clear tap empties just one box
        ' again.
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "1"
            ' With Option Strict Off, the text is compared as a number. Once the appended digit
            ' takes the value past 10000, the box restarts at just that digit: 1000 followed by 1
            ' gives 10001, which becomes 1. So the keypad never leaves more than 10000 in a box,
            ' and oversize typed text is replaced before the Integer conversion below.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The Integer field is what gets saved, and leading zeros vanish at this conversion,
            ' so text 05 stores 5.
            textbox1Value = TextBox1.Text
        End If

        ' The same three steps follow for each of the other eight boxes, differing only in which
        ' box and field they touch.
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "1"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "1"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "1"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "1"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "1"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "1"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Key 2 works exactly like PictureBox1_Clicked except for the digit, so any change to the
    ''' limit or restart rule has to be repeated in all ten digit handlers.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
            ' Example: 9999 followed by 2 gives 99992, which is over the limit, so the box shows
            ' just 2 and its field becomes 2.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "2"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "2"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "2"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "2"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "2"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "2"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Key 3, same pattern. Typed digits change only the text, so a box's field catches up with
    ''' typed text at that box's next keypad tap, because that tap converts the whole text: typed 12
    ''' followed by key 3 stores 123.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "3"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "3"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "3"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "3"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "3"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "3"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Key 4, same pattern. Starting from an empty box, taps of 4, 4 and 0 build 440 one digit at a
    ''' time, and the field follows after each tap.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "4"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "4"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "4"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "4"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "4"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "4"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "4"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Key 5, same pattern. Example: 1000 followed by 5 gives 10005, which is over the limit, so
    ''' the box restarts at 5.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "5"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "5"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "5"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "5"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "5"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "5"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "5"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Key 6, same pattern, with the same 10000 ceiling and restart at the single tapped digit.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "6"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "6"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "6"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "6"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "6"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "6"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "6"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Key 7, same pattern; every branch runs only for the box that currently holds focus.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "7"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "7"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "7"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "7"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "7"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "7"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "7"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Key 8, same pattern; like every digit key, it clears clrcounter first so that clearing
    ''' starts over at one box.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "8"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "8"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "8"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "8"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "8"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "8"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "8"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Key 9, same pattern. Example: 9999 followed by 9 gives 99999, so the box restarts at 9.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "9"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "9"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "9"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "9"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "9"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "9"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "9"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Key 0. The limit test is strictly greater than 10000, so 1000 followed by 0 gives exactly
    ''' 10000 and is kept, while 10000 followed by 0 gives 100000 and the box restarts at 0. A 0
    ''' tapped into an empty box shows as 0 and stores 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "0"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "0"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "0"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "0"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "0"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "0"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "0"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Clear key, working in two stages tracked by clrcounter. The first tap, with the counter at
    ''' 0, empties only the focused box and sets the counter to 1; a second tap with no digit tap or
    ''' focus change in between finds 1 and empties all nine boxes.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' Clear-all branch. It moves focus to TextBox1, and once that takes effect the TextBox1
        ' branch below runs too, leaving clrcounter at 1 again, so a third tap repeats the
        ' clear-all.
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
        ' Single-box branch, which sets the counter for a possible clear-all on the next tap. If
        ' no box is focused, none of these branches run and the counter keeps its value.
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
    ''' Moving into any box cancels a pending clear-all, so the two-tap clear only works while focus
    ''' stays in one box. The next-field key triggers this as well, because it moves focus.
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
        ' Setting Handled drops the character before it reaches the box. Chars compare by code, so
        ' among printable characters only 0 to 9 pass, and these typed digits update the text but
        ' not the Integer field.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next-field key: moves focus one box forward through 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and wraps
    ''' from TextBox9 back to TextBox1.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Focus() makes the next box Focused straight away, so without this flag every later test
        ' would match in turn. Example: starting in TextBox1, focus would run through every box
        ' and land back on TextBox1; with the flag, each tap moves exactly one box.
        Dim moved As Integer = 0
        If TextBox1.Focused And moved = 0 Then
            TextBox2.Focus()
            moved = 1
        End If
        If TextBox2.Focused And moved = 0 Then
            TextBox3.Focus()
            moved = 1
        End If
        If TextBox3.Focused And moved = 0 Then
            TextBox4b.Focus()
            moved = 1
        End If
        If TextBox4b.Focused And moved = 0 Then
            TextBox5.Focus()
            moved = 1
        End If
        If TextBox5.Focused And moved = 0 Then
            TextBox6.Focus()
            moved = 1
        End If
        If TextBox6.Focused And moved = 0 Then
            TextBox7b.Focus()
            moved = 1
        End If
        If TextBox7b.Focused And moved = 0 Then
            TextBox8.Focus()
            moved = 1
        End If
        If TextBox8.Focused And moved = 0 Then
            TextBox9.Focus()
            moved = 1
        End If
        ' Wraps around to the first box. Because this is the last test, only focus that started in
        ' TextBox9 can reach it.
        If TextBox9.Focused And moved = 0 Then
            TextBox1.Focus()
            moved = 1
        End If
    End Sub

    ''' <summary>
    ''' Save key. It copies the nine Integer fields into the row fields, inserts one row per set
    ''' through a single connection, then asks whether more sets will follow.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Runs on every save tap, even one the guard below ignores; it does real work only when
        ' the database file is missing.
        Call CreateDatabase()
        If savecounter = 0 Then
            savecounter = 1
            ' Boxes 1, 2 and 3 give the first row's set, weight and reps; 4b, 5 and 6 give the
            ' second row; 7b, 8 and 9 give the third. An empty box's field is 0, so all three rows
            ' are written even when a set was left blank, with zeros in its columns.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today carries a midnight time part, so every row saved on the same day has an
            ' identical date value.
            workout_date = Date.Today
            user_name = "xxx"
            thisexercise = "Barbell Press"
            Dim connection As SqlCeConnection
            connection = Nothing
            Try
                ' The connection opens only just before the first insert and stays open for the
                ' other two; the Finally below closes it however the block ends.
                connection = New Data.SqlServerCe.SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                Dim dbcommand1 As SqlCeCommand
                dbcommand1 = connection.CreateCommand
                Dim dbcommand2 As SqlCeCommand
                dbcommand2 = connection.CreateCommand
                Dim dbcommand3 As SqlCeCommand
                dbcommand3 = connection.CreateCommand
                ' The ? markers bind by position, so the Add calls must keep the column-list
                ' order; the names only serve to look the parameters up when their values are set.
                dbcommand1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The NChar sizes of 30 and 35 match the user_name and exercise column widths set
                ' in CreateDatabase.
                dbcommand1.Parameters.Add(New SqlCeParameter("user_name", Data.SqlDbType.NChar, 30))
                dbcommand1.Parameters.Add(New SqlCeParameter("date", Data.SqlDbType.DateTime))
                dbcommand1.Parameters.Add(New SqlCeParameter("exercise", Data.SqlDbType.NChar, 35))
                dbcommand1.Parameters.Add(New SqlCeParameter("set_number", Data.SqlDbType.Int))
                dbcommand1.Parameters.Add(New SqlCeParameter("weight", Data.SqlDbType.Int))
                dbcommand1.Parameters.Add(New SqlCeParameter("reps", Data.SqlDbType.Int))

                dbcommand1.Parameters("user_name").Value = user_name
                dbcommand1.Parameters("date").Value = workout_date
                dbcommand1.Parameters("exercise").Value = thisexercise
                dbcommand1.Parameters("set_number").Value = exSet1
                dbcommand1.Parameters("weight").Value = exWeight1
                dbcommand1.Parameters("reps").Value = exReps1
                connection.Open()
                ' Each insert commits on its own, with no transaction, so if a later insert fails,
                ' the rows already written stay in the table, and a retry writes them again.
                dbcommand1.ExecuteNonQuery()

                ' The second set uses the same statement and parameter layout, fed from the
                ' second-row fields over the connection that is already open.
                dbcommand2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                dbcommand2.Parameters.Add(New SqlCeParameter("user_name", Data.SqlDbType.NChar, 30))
                dbcommand2.Parameters.Add(New SqlCeParameter("date", Data.SqlDbType.DateTime))
                dbcommand2.Parameters.Add(New SqlCeParameter("exercise", Data.SqlDbType.NChar, 35))
                dbcommand2.Parameters.Add(New SqlCeParameter("set_number", Data.SqlDbType.Int))
                dbcommand2.Parameters.Add(New SqlCeParameter("weight", Data.SqlDbType.Int))
                dbcommand2.Parameters.Add(New SqlCeParameter("reps", Data.SqlDbType.Int))

                dbcommand2.Parameters("user_name").Value = user_name
                dbcommand2.Parameters("date").Value = workout_date
                dbcommand2.Parameters("exercise").Value = thisexercise
                dbcommand2.Parameters("set_number").Value = exSet2
                dbcommand2.Parameters("weight").Value = exWeight2
                dbcommand2.Parameters("reps").Value = exReps2
                dbcommand2.ExecuteNonQuery()

                ' The third set follows the same layout, fed from the third-row fields.
                dbcommand3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                dbcommand3.Parameters.Add(New SqlCeParameter("user_name", Data.SqlDbType.NChar, 30))
                dbcommand3.Parameters.Add(New SqlCeParameter("date", Data.SqlDbType.DateTime))
                dbcommand3.Parameters.Add(New SqlCeParameter("exercise", Data.SqlDbType.NChar, 35))
                dbcommand3.Parameters.Add(New SqlCeParameter("set_number", Data.SqlDbType.Int))
                dbcommand3.Parameters.Add(New SqlCeParameter("weight", Data.SqlDbType.Int))
                dbcommand3.Parameters.Add(New SqlCeParameter("reps", Data.SqlDbType.Int))

                dbcommand3.Parameters("user_name").Value = user_name
                dbcommand3.Parameters("date").Value = workout_date
                dbcommand3.Parameters("exercise").Value = thisexercise
                dbcommand3.Parameters("set_number").Value = exSet3
                dbcommand3.Parameters("weight").Value = exWeight3
                dbcommand3.Parameters("reps").Value = exReps3
                dbcommand3.ExecuteNonQuery()

            Catch ex As Data.SqlServerCe.SqlCeException
                ' Only SqlCeException is caught here. The dialog shows the engine's message, the
                ' guard is reopened so the user can tap save again, and Exit Sub skips the dialog
                ' below while the Finally still runs; other exception types leave the handler
                ' after the Finally.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' The state check covers a failure that happens before connection.Open(), when
                ' there is no open connection to close.
                If connection.State = Data.ConnectionState.Open Then
                    connection.Close()
                End If
            End Try


            ' Reached only after all three inserts succeed. Yes clears every box and field for the
            ' next three sets, No hides the form, and Cancel leaves everything as it was.
            Dim reply As Microsoft.VisualBasic.MsgBoxResult = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", Microsoft.VisualBasic.MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If reply = Microsoft.VisualBasic.MsgBoxResult.Yes Then
                ' Same reset as the clear-all branch of PictureBox12_Clicked, except that
                ' clrcounter is not set here.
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
            If reply = Microsoft.VisualBasic.MsgBoxResult.No Then
                ' Hide keeps the form object alive along with its entries. The boxes are not
                ' cleared on this path, so the values are still there if this instance is shown
                ' again.
                Me.Hide()
            End If
            ' Reopens the guard after every answer, including Cancel, where the boxes still hold
            ' the saved values and a further save tap would insert them again.
            savecounter = 0
        End If
    End Sub
    
End Class
