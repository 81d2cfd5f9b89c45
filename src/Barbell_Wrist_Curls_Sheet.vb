''' <summary>
''' Runs a keypad-driven entry sheet that records up to three sets of barbell wrist curls and stores
''' them as rows in a local SQL Server Compact database. Each set is a set number, a weight and a
''' rep count. Nine text boxes hold these values. On-screen picture buttons append digits to
''' whichever box has focus, clear one box or all of them, step focus to the next box, and save.
''' After every keypad edit, each box's text is copied into a matching integer field, and the save
''' handler reads those fields rather than the text. The clrcounter flag ties the clear button's
''' two-press behaviour to the digit and focus handlers that reset it. CreateDatabase runs before
''' any insert. Menu handlers open other forms through instances kept in formTracker.
''' </summary>
Public Class Barbell_Wrist_Curls_Sheet

    ''' <summary>
    ''' Builds the designer-created controls; no other setup is done here, so every field starts at
    ''' its declared default.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Integer copies of the nine boxes, kept in step by the keypad and clear handlers. The save
    ''' handler maps boxes 1-3 to the set, weight and reps of the first row, 4b-6 to the second row
    ''' and 7b-9 to the third. A box the keypad never touched leaves 0 here, and 0 is what gets
    ''' stored for it.
    ''' </summary>
    Private textbox1Value As Int32
    Private textbox2Value As Int32
    Private textbox3Value As Int32
    Private textbox4bValue As Int32
    Private textbox5Value As Int32
    Private textbox6Value As Int32
    Private textbox7bValue As Int32
    Private textbox8Value As Int32
    Private textbox9Value As Int32

    ''' <summary>
    ''' Holds 1 just after the clear button emptied a single box, and 0 otherwise. A digit press, or
    ''' any box gaining focus, sets it back to 0. So the whole sheet is wiped only by two clear
    ''' presses in a row on the same box.
    ''' </summary>
    Private clrcounter As Int32 = 0
    ''' <summary>
    ''' Set to 1 while a save runs and back to 0 when it ends or fails; the save handler skips all
    ''' of its work while this is 1.
    ''' </summary>
    Private savecounter As Int32 = 0
    Private user_name As String
    ''' <summary>
    ''' Filled from Date.Today at save time, so stored rows carry the current date with a midnight
    ''' time part.
    ''' </summary>
    Private workout_date As Date
    Private thisexercise As String
    ''' <summary>
    ''' Snapshot of the nine integer fields taken when a save starts; exSetN, exWeightN and exRepsN
    ''' become the set_number, weight and reps of the Nth inserted row.
    ''' </summary>
    Private exSet1, exWeight1, exReps1, exSet2, exWeight2, exReps2, exSet3, exWeight3, exReps3 As Integer


    ''' <summary>
    ''' Entry point: Application.Run shows a new sheet as the main form and processes its messages
    ''' until that form closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Barbell_Wrist_Curls_Sheet)

    End Sub



    ''' <summary>
    ''' Unlike the other menu handlers, this one closes any existing wizard and stores a fresh
    ''' instance, so the wizard always reopens in its initial state.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard()
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Opens a reference form, creating it the first time and showing the same instance afterwards.
    ''' The handlers below repeat this create-once pattern, each with its own formTracker slot.
    ''' Whatever state those forms hold therefore survives between openings.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then  'Only build if it doesn't exist yet
            formTracker.frmshaping = New shaping()
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then  'Only build if it doesn't exist yet
            formTracker.frmanatomy = New anatomy()
        End If
        formTracker.frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then  'Only build if it doesn't exist yet
            formTracker.frmwts = New wts()
        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then  'Only build if it doesn't exist yet
            formTracker.frmtraininglogs = New traininglogs()
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then  'Only build if it doesn't exist yet
            formTracker.frmexDemos = New exDemos()
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then  'Only build if it doesn't exist yet
            formTracker.frmMuscleGain = New musclegain()
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then  'Only build if it doesn't exist yet
            formTracker.frmGetting_Started = New Getting_Started()
        End If
        formTracker.frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then  'Only build if it doesn't exist yet
            formTracker.frmFaqs = New Faqs()
        End If
        formTracker.frmFaqs.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then  'Only build if it doesn't exist yet
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts()
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()

    End Sub

    ''' <summary>
    ''' Puts the cursor in the first row's set box so keypad presses have a target as soon as the
    ''' sheet opens; every keypad handler acts only on the focused box.
    ''' </summary>
    Private Sub Barbell_Wrist_Curls_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()

    End Sub
    ''' <summary>
    ''' Makes sure the database file and its Workout_ppc table exist. The save button calls this on
    ''' every save, but it does any work only when the file is missing. When the file already exists
    ''' nothing is checked or created, so the table must already be in it.
    ''' </summary>
    Private Sub CreateDatabase()

        If Not System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then
            ' SqlCeEngine creates the empty database file and is disposed before a separate
            ' connection opens the new file to add the table.
            Dim engine As New System.Data.SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            engine.Dispose()
            Dim prog_cn As New System.Data.SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                prog_cn.Open()
                ' exercise_id starts at 0 and rises by 1 per row. The nchar columns are fixed
                ' length, so stored names are padded with spaces to 30 or 35 characters. This
                ' form's inserts never write the comment column, so it stays null.
                Dim prog_cmdstr As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim prog_cmd As New System.Data.SqlServerCe.SqlCeCommand(prog_cmdstr, prog_cn)

                prog_cmd.CommandType = CommandType.Text
                prog_cmd.ExecuteNonQuery()
            Finally
                ' Closing in Finally releases the connection even when CREATE TABLE fails; the
                ' exception still propagates out of CreateDatabase to its caller.
                prog_cn.Close()
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 1: appends the digit to whichever of the nine boxes has focus and refreshes
    ''' that box's integer copy. Each box is tested on its own, but only one box can hold focus, so
    ''' at most one box changes. The keypad depends on the text box keeping focus while the picture
    ''' is clicked. A double-click runs this handler as well as a click.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick

        ' Any digit press cancels a pending clear-all, so the next clear press again empties only
        ' the focused box.
        clrcounter = 0

        ' If focus is on no text box, the press changes no text but still resets clrcounter above.
        If TextBox1.Focused = True Then

            TextBox1.Text = TextBox1.Text & "1"
            ' The text is compared as a number. If appending pushed it past 10000, the box
            ' restarts with just the new digit: "1234" plus 1 gives "12341", which exceeds 10000
            ' and becomes "1". Values up to 10000 inclusive are kept, which keeps the Int32
            ' conversion below well in range.
            If TextBox1.Text > 10000 Then TextBox1.Text = "1"
            ' Implicit conversion of the digit-only text to Int32; this field, not the text, is
            ' what a later save writes.
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then

            TextBox2.Text = TextBox2.Text & "1"
            If TextBox2.Text > 10000 Then TextBox2.Text = "1"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then

            TextBox3.Text = TextBox3.Text & "1"
            If TextBox3.Text > 10000 Then TextBox3.Text = "1"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "1"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "1"
            If TextBox5.Text > 10000 Then TextBox5.Text = "1"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "1"
            If TextBox6.Text > 10000 Then TextBox6.Text = "1"
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "1"
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "1"
            If TextBox8.Text > 10000 Then TextBox8.Text = "1"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "1"
            If TextBox9.Text > 10000 Then TextBox9.Text = "1"
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Digit 2 uses the same steps as digit 1: append to the focused box, restart at "2" if the
    ''' number would exceed 10000, then update the integer copy.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then

            TextBox1.Text = TextBox1.Text & "2"
            ' For example "999" becomes "9992" and stays, while "5000" becomes "50002" and
            ' restarts as "2".
            If TextBox1.Text > 10000 Then TextBox1.Text = "2"
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then

            TextBox2.Text = TextBox2.Text & "2"
            If TextBox2.Text > 10000 Then TextBox2.Text = "2"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then

            TextBox3.Text = TextBox3.Text & "2"
            If TextBox3.Text > 10000 Then TextBox3.Text = "2"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then

            TextBox4b.Text = TextBox4b.Text & "2"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "2"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then

            TextBox5.Text = TextBox5.Text & "2"
            If TextBox5.Text > 10000 Then TextBox5.Text = "2"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then

            TextBox6.Text = TextBox6.Text & "2"
            If TextBox6.Text > 10000 Then TextBox6.Text = "2"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then

            TextBox7b.Text = TextBox7b.Text & "2"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "2"
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then

            TextBox8.Text = TextBox8.Text & "2"
            If TextBox8.Text > 10000 Then TextBox8.Text = "2"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then

            TextBox9.Text = TextBox9.Text & "2"
            If TextBox9.Text > 10000 Then TextBox9.Text = "2"
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Digit 3 follows the same pattern: append, restart from "3" when the number passes 10000,
    ''' refresh the integer copy.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then

            TextBox1.Text = TextBox1.Text & "3"
            If TextBox1.Text > 10000 Then TextBox1.Text = "3"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then

            TextBox2.Text = TextBox2.Text & "3"
            If TextBox2.Text > 10000 Then TextBox2.Text = "3"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then

            TextBox3.Text = TextBox3.Text & "3"
            If TextBox3.Text > 10000 Then TextBox3.Text = "3"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then

            TextBox4b.Text = TextBox4b.Text & "3"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "3"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then

            TextBox5.Text = TextBox5.Text & "3"
            If TextBox5.Text > 10000 Then TextBox5.Text = "3"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then

            TextBox6.Text = TextBox6.Text & "3"
            If TextBox6.Text > 10000 Then TextBox6.Text = "3"
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then

            TextBox7b.Text = TextBox7b.Text & "3"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "3"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then

            TextBox8.Text = TextBox8.Text & "3"
            If TextBox8.Text > 10000 Then TextBox8.Text = "3"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then

            TextBox9.Text = TextBox9.Text & "3"
            If TextBox9.Text > 10000 Then TextBox9.Text = "3"
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Digit 4 follows the same pattern; "2500" becomes "25004", which is above 10000, so the box
    ''' restarts as "4".
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then

            TextBox1.Text = TextBox1.Text & "4"
            If TextBox1.Text > 10000 Then TextBox1.Text = "4"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then

            TextBox2.Text = TextBox2.Text & "4"
            If TextBox2.Text > 10000 Then TextBox2.Text = "4"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then

            TextBox3.Text = TextBox3.Text & "4"
            If TextBox3.Text > 10000 Then TextBox3.Text = "4"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then

            TextBox4b.Text = TextBox4b.Text & "4"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "4"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then

            TextBox5.Text = TextBox5.Text & "4"
            If TextBox5.Text > 10000 Then TextBox5.Text = "4"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then

            TextBox6.Text = TextBox6.Text & "4"
            If TextBox6.Text > 10000 Then TextBox6.Text = "4"
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then

            TextBox7b.Text = TextBox7b.Text & "4"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "4"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then

            TextBox8.Text = TextBox8.Text & "4"
            If TextBox8.Text > 10000 Then TextBox8.Text = "4"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then

            TextBox9.Text = TextBox9.Text & "4"
            If TextBox9.Text > 10000 Then TextBox9.Text = "4"
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Digit 5 follows the same pattern; pressed on an empty box, the text becomes "5" and the
    ''' integer copy 5.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then

            TextBox1.Text = TextBox1.Text & "5"
            If TextBox1.Text > 10000 Then TextBox1.Text = "5"
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then

            TextBox2.Text = TextBox2.Text & "5"
            If TextBox2.Text > 10000 Then TextBox2.Text = "5"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then

            TextBox3.Text = TextBox3.Text & "5"
            If TextBox3.Text > 10000 Then TextBox3.Text = "5"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then

            TextBox4b.Text = TextBox4b.Text & "5"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "5"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then

            TextBox5.Text = TextBox5.Text & "5"
            If TextBox5.Text > 10000 Then TextBox5.Text = "5"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then

            TextBox6.Text = TextBox6.Text & "5"
            If TextBox6.Text > 10000 Then TextBox6.Text = "5"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then

            TextBox7b.Text = TextBox7b.Text & "5"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "5"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then

            TextBox8.Text = TextBox8.Text & "5"
            If TextBox8.Text > 10000 Then TextBox8.Text = "5"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then

            TextBox9.Text = TextBox9.Text & "5"
            If TextBox9.Text > 10000 Then TextBox9.Text = "5"
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Digit 6 follows the same pattern, so a box never holds more than 10000 and each press either
    ''' extends the number or starts it over.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then

            TextBox1.Text = TextBox1.Text & "6"
            If TextBox1.Text > 10000 Then TextBox1.Text = "6"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then

            TextBox2.Text = TextBox2.Text & "6"
            If TextBox2.Text > 10000 Then TextBox2.Text = "6"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then

            TextBox3.Text = TextBox3.Text & "6"
            If TextBox3.Text > 10000 Then TextBox3.Text = "6"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then

            TextBox4b.Text = TextBox4b.Text & "6"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "6"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then

            TextBox5.Text = TextBox5.Text & "6"
            If TextBox5.Text > 10000 Then TextBox5.Text = "6"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then

            TextBox6.Text = TextBox6.Text & "6"
            If TextBox6.Text > 10000 Then TextBox6.Text = "6"
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then

            TextBox7b.Text = TextBox7b.Text & "6"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "6"
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then

            TextBox8.Text = TextBox8.Text & "6"
            If TextBox8.Text > 10000 Then TextBox8.Text = "6"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then

            TextBox9.Text = TextBox9.Text & "6"
            If TextBox9.Text > 10000 Then TextBox9.Text = "6"
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Digit 7 follows the same pattern; "999" plus 7 gives "9997", which is under the limit and is
    ''' kept.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then

            TextBox1.Text = TextBox1.Text & "7"
            If TextBox1.Text > 10000 Then TextBox1.Text = "7"
            textbox1Value = TextBox1.Text

        End If
        If TextBox2.Focused = True Then

            TextBox2.Text = TextBox2.Text & "7"
            If TextBox2.Text > 10000 Then TextBox2.Text = "7"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then

            TextBox3.Text = TextBox3.Text & "7"
            If TextBox3.Text > 10000 Then TextBox3.Text = "7"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then

            TextBox4b.Text = TextBox4b.Text & "7"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "7"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then

            TextBox5.Text = TextBox5.Text & "7"
            If TextBox5.Text > 10000 Then TextBox5.Text = "7"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then

            TextBox6.Text = TextBox6.Text & "7"
            If TextBox6.Text > 10000 Then TextBox6.Text = "7"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then

            TextBox7b.Text = TextBox7b.Text & "7"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "7"
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then

            TextBox8.Text = TextBox8.Text & "7"
            If TextBox8.Text > 10000 Then TextBox8.Text = "7"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then

            TextBox9.Text = TextBox9.Text & "7"
            If TextBox9.Text > 10000 Then TextBox9.Text = "7"
            textbox9Value = TextBox9.Text

        End If
    End Sub

    ''' <summary>
    ''' Digit 8 follows the same pattern; "8000" plus 8 gives "80008", which restarts the box as
    ''' "8".
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then

            TextBox1.Text = TextBox1.Text & "8"
            If TextBox1.Text > 10000 Then TextBox1.Text = "8"

            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then

            TextBox2.Text = TextBox2.Text & "8"
            If TextBox2.Text > 10000 Then TextBox2.Text = "8"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then

            TextBox3.Text = TextBox3.Text & "8"
            If TextBox3.Text > 10000 Then TextBox3.Text = "8"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then

            TextBox4b.Text = TextBox4b.Text & "8"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "8"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "8"
            If TextBox5.Text > 10000 Then TextBox5.Text = "8"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "8"
            If TextBox6.Text > 10000 Then TextBox6.Text = "8"
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "8"
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then

            TextBox8.Text = TextBox8.Text & "8"
            If TextBox8.Text > 10000 Then TextBox8.Text = "8"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then

            TextBox9.Text = TextBox9.Text & "8"
            If TextBox9.Text > 10000 Then TextBox9.Text = "8"
            textbox9Value = TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Digit 9 follows the same pattern; "1000" becomes "10009", just past the limit, and restarts
    ''' as "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then

            TextBox1.Text = TextBox1.Text & "9"
            If TextBox1.Text > 10000 Then TextBox1.Text = "9"
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then

            TextBox2.Text = TextBox2.Text & "9"
            If TextBox2.Text > 10000 Then TextBox2.Text = "9"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused = True Then

            TextBox3.Text = TextBox3.Text & "9"
            If TextBox3.Text > 10000 Then TextBox3.Text = "9"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then

            TextBox4b.Text = TextBox4b.Text & "9"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "9"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused = True Then

            TextBox5.Text = TextBox5.Text & "9"
            If TextBox5.Text > 10000 Then TextBox5.Text = "9"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then

            TextBox6.Text = TextBox6.Text & "9"
            If TextBox6.Text > 10000 Then TextBox6.Text = "9"
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then

            TextBox7b.Text = TextBox7b.Text & "9"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "9"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then

            TextBox8.Text = TextBox8.Text & "9"
            If TextBox8.Text > 10000 Then TextBox8.Text = "9"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then

            TextBox9.Text = TextBox9.Text & "9"
            If TextBox9.Text > 10000 Then TextBox9.Text = "9"
            textbox9Value = TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Digit 0 follows the same pattern. Appending 0 multiplies the value by ten, so "1000" becomes
    ''' "10000", which is not above the limit and stays. "1001" becomes "10010" and restarts as "0".
    ''' Leading zeros remain in the text, so "0" then "5" shows "05" while the integer copy is 5.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then

            TextBox1.Text = TextBox1.Text & "0"
            If TextBox1.Text > 10000 Then TextBox1.Text = "0"
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then

            TextBox2.Text = TextBox2.Text & "0"
            If TextBox2.Text > 10000 Then TextBox2.Text = "0"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then

            TextBox3.Text = TextBox3.Text & "0"
            If TextBox3.Text > 10000 Then TextBox3.Text = "0"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused = True Then

            TextBox4b.Text = TextBox4b.Text & "0"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "0"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then

            TextBox5.Text = TextBox5.Text & "0"
            If TextBox5.Text > 10000 Then TextBox5.Text = "0"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused = True Then

            TextBox6.Text = TextBox6.Text & "0"
            If TextBox6.Text > 10000 Then TextBox6.Text = "0"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused = True Then

            TextBox7b.Text = TextBox7b.Text & "0"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "0"
            textbox7bValue = TextBox7b.Text
        End If


        If TextBox8.Focused = True Then

            TextBox8.Text = TextBox8.Text & "0"
            If TextBox8.Text > 10000 Then TextBox8.Text = "0"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused = True Then

            TextBox9.Text = TextBox9.Text & "0"
            If TextBox9.Text > 10000 Then TextBox9.Text = "0"
            textbox9Value = TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Clear button with two levels. One press empties the focused box, zeroes its integer copy and
    ''' sets clrcounter to 1. A second press, with no digit press or focus change in between,
    ''' empties all nine boxes and their copies and returns focus to the first box.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' The clear-all test runs before the single-box tests, so it sees the flag left by the
        ' previous press rather than the one this press is about to set.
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
            ' After this Focus call the first box has focus, so the TextBox1 check below also
            ' runs. It empties the already empty box and sets clrcounter back to 1, overriding any
            ' reset done by that box's GotFocus handler. A further clear press therefore wipes the
            ' sheet again.
            TextBox1.Focus()

        End If
        ' Single-box clear: empties the focused box and arms clrcounter so that the next press, if
        ' nothing intervenes, clears everything.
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
    ''' Moving focus to a box cancels a pending clear-all, so clear presses on two different boxes
    ''' each empty only their own box.
    ''' </summary>
    Private Sub TextBox1_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        clrcounter = 0

    End Sub

    Private Sub TextBox2_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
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

    ''' <summary>
    ''' All nine boxes have this same GotFocus reset, so clrcounter stays 1 only while focus remains
    ''' on the box that was just cleared.
    ''' </summary>
    Private Sub TextBox9_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus
        clrcounter = 0

    End Sub


    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Setting Handled drops the key before the box inserts it, so a rejected character never
        ' appears in the text.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next button: moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and wraps
    ''' from the last box to the first; if no box has focus, nothing moves.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Focus() moves focus at once, so without this flag each later check would also see its
        ' box focused and pass. Starting at TextBox1, focus would run 2, 3, … 9 and back to 1 in a
        ' single press. The flag lets only the first matching check act.
        Dim already_flag As Integer = 0
        If TextBox1.Focused And already_flag = 0 Then
            TextBox2.Focus()
            already_flag = 1
        End If
        If TextBox2.Focused And already_flag = 0 Then
            TextBox3.Focus()
            already_flag = 1
        End If
        If TextBox3.Focused And already_flag = 0 Then
            TextBox4b.Focus()
            already_flag = 1
        End If

        If TextBox4b.Focused And already_flag = 0 Then
            TextBox5.Focus()
            already_flag = 1
        End If
        If TextBox5.Focused And already_flag = 0 Then
            TextBox6.Focus()
            already_flag = 1
        End If
        If TextBox6.Focused And already_flag = 0 Then
            TextBox7b.Focus()
            already_flag = 1
        End If

        If TextBox7b.Focused And already_flag = 0 Then
            TextBox8.Focus()
            already_flag = 1
        End If
        If TextBox8.Focused And already_flag = 0 Then
            TextBox9.Focus()
            already_flag = 1
        End If
        ' Wraps from the third row's reps box back to the first box; the flag stops this from
        ' firing when TextBox8's check has just moved focus here in the same press.
        If TextBox9.Focused And already_flag = 0 Then
            TextBox1.Focus()
            already_flag = 1
        End If

    End Sub


    ''' <summary>
    ''' Save button: ensures the database exists and writes the three sets as three rows that share
    ''' the user name, today's date and the exercise name. It then asks whether more sets follow.
    ''' Only Click is handled here, not DoubleClick as on the keypad buttons.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click


        ' Runs before the savecounter guard and outside the Try below, so a failure while creating
        ' the database propagates out of this handler without the save message.
        CreateDatabase()

        ' Re-entry guard: savecounter stays 1 until the inserts and the follow-up prompt are done,
        ' and returns to 0 on both the failure path and the normal path.
        If savecounter = 0 Then
            savecounter = 1
            ' Rows are read from the integer copies, not the box text. Boxes 1-3 form the first
            ' row, 4b-6 the second and 7b-9 the third, and any box not filled by the keypad
            ' contributes 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            workout_date = Date.Today
            Dim response As MsgBoxResult

            Dim prog_dateString As Date
            prog_dateString = workout_date
            ' Every row this sheet saves is stored under this fixed user name.
            user_name = "xxx"

            ' Written to the exercise column of all three rows and shown in both message boxes.
            thisexercise = "Barbell Wrist Curls"

            ' Declared outside the Try so the Finally block can reach it.
            Dim insertconnection As System.Data.SqlServerCe.SqlCeConnection = Nothing
            Try
                insertconnection = New System.Data.SqlServerCe.SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                'Build the insert command
                Dim insertcommand As System.Data.SqlServerCe.SqlCeCommand = insertconnection.CreateCommand()
                Dim insertcommand2 As System.Data.SqlServerCe.SqlCeCommand = insertconnection.CreateCommand()
                Dim insertcommand3 As System.Data.SqlServerCe.SqlCeCommand = insertconnection.CreateCommand()

                ' The question marks are filled in the order the parameters are added. The Add
                ' calls must therefore follow the column list: user_name, date, exercise,
                ' set_number, weight, reps. The names are used only to look the parameters up when
                ' assigning values.
                insertcommand.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The sizes 30 and 35 match the nchar widths in the CREATE TABLE statement in
                ' CreateDatabase.
                insertcommand.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                insertcommand.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                insertcommand.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                insertcommand.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                insertcommand.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                insertcommand.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))
                insertcommand.Parameters("user_name").Value = user_name
                insertcommand.Parameters("date").Value = workout_date
                insertcommand.Parameters("exercise").Value = thisexercise
                ' The first row takes the set, weight and reps from boxes 1, 2 and 3.
                insertcommand.Parameters("set_number").Value = exSet1
                insertcommand.Parameters("weight").Value = exWeight1
                insertcommand.Parameters("reps").Value = exReps1

                ' The connection opens only after the first command is built, and it stays open
                ' for all three inserts.
                insertconnection.Open()
                ' No transaction is used, so each ExecuteNonQuery commits by itself; if the second
                ' or third insert fails, rows already written stay in the table.
                insertcommand.ExecuteNonQuery()

                ' Second row, with the same columns and parameter order, filled from boxes 4b, 5
                ' and 6.
                insertcommand2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                insertcommand2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                insertcommand2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                insertcommand2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                insertcommand2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                insertcommand2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                insertcommand2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))
                insertcommand2.Parameters("user_name").Value = user_name
                insertcommand2.Parameters("date").Value = workout_date
                insertcommand2.Parameters("exercise").Value = thisexercise
                insertcommand2.Parameters("set_number").Value = exSet2
                insertcommand2.Parameters("weight").Value = exWeight2
                insertcommand2.Parameters("reps").Value = exReps2

                insertcommand2.ExecuteNonQuery()

                ' Third row, filled from boxes 7b, 8 and 9.
                insertcommand3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                insertcommand3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                insertcommand3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                insertcommand3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                insertcommand3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                insertcommand3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                insertcommand3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))
                insertcommand3.Parameters("user_name").Value = user_name
                insertcommand3.Parameters("date").Value = workout_date
                insertcommand3.Parameters("exercise").Value = thisexercise
                insertcommand3.Parameters("set_number").Value = exSet3
                insertcommand3.Parameters("weight").Value = exWeight3
                insertcommand3.Parameters("reps").Value = exReps3

                insertcommand3.ExecuteNonQuery()

            Catch ex As System.Data.SqlServerCe.SqlCeException
                ' Only SqlCeException is caught here; the message names the exercise and appends
                ' the engine's own error text.
                MsgBox("Your " & thisexercise & " sets could not all be saved. " & ex.Message, MsgBoxStyle.OkOnly, "Workout Wizard")
                ' Resetting savecounter before leaving lets the save button run again; Finally
                ' still executes after Exit Sub and closes the connection.
                savecounter = 0
                Exit Sub
            Finally
                ' The connection is closed only if Open succeeded, since a failure before or
                ' during Open leaves it closed.
                If (insertconnection.State = ConnectionState.Open) Then
                    insertconnection.Close()
                End If

            End Try

            ' Yes clears the sheet for further sets, No hides the form, and Cancel leaves the
            ' entered values on screen.
            response = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")

            ' Empties all nine boxes and their integer copies, so the next save starts from zeros
            ' rather than these values, then returns focus to the first box.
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
            ' Hide keeps this form instance and its field values rather than closing the form.
            If response = MsgBoxResult.No Then
                Me.Hide()

            End If

            ' Reached after every answer to the prompt, so the save button works again whichever
            ' option was chosen.
            savecounter = 0

        End If


    End Sub

End Class
