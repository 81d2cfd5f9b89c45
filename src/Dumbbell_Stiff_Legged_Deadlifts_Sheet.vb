''' <summary>
''' Records three sets of one exercise on a form with nine number boxes and saves them as three rows
''' in a SQL Server Compact database file. Each set has a set number, a weight and a rep count. An
''' on-screen keypad of picture boxes fills the boxes: each digit key appends to whichever box has
''' focus and mirrors the number into that box's integer field, and the save handler reads those
''' fields rather than the box text. A clear key empties the focused box, and a second press in a
''' row empties all nine; clrcounter tracks this, and digit presses or a change of focus reset it.
''' Menu handlers open other screens through shared references in formTracker, and saving first
''' creates the database file and table when the file is absent.
''' </summary>
Public Class Dumbbell_Stiff_Legged_Deadlifts_Sheet
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Integer copies of the nine boxes, set by the digit keys and zeroed by clearing. Boxes 1, 4b
    ''' and 7b hold set numbers, boxes 2, 5 and 8 hold weights, and boxes 3, 6 and 9 hold reps, so
    ''' each row of three boxes becomes one saved set.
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
    ''' A value of 1 means the last action cleared one box, so the next clear press empties all
    ''' nine. Any digit press, or any box gaining focus, puts it back to 0.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' Guards the body of the save handler. It is 1 while a save is running and is set back to 0
    ''' when the save finishes or hits a database error.
    ''' </summary>
    Private savecounter As Integer = 0
    ''' <summary>
    ''' user_name through exReps3 hold the values bound to the three inserts. They are refilled from
    ''' the box fields at the start of each save.
    ''' </summary>
    Private user_name As String
    Private workout_date As DateTime
    Private thisexercise As String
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
    ''' Entry point that runs this form as the application's main form, so the message loop lives as
    ''' long as the form.
    ''' </summary>
    Shared Sub Main()
        Application.Run(New Dumbbell_Stiff_Legged_Deadlifts_Sheet())
    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, this one closes any existing wizard and replaces it, so the
    ''' wizard always opens as a fresh instance with no state carried over.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' The old window is closed before the shared reference is overwritten, so it does not
            ' stay open unreferenced next to the new one.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The shaping form is created only on first use. Later clicks show that same instance
        ' again, with whatever state it had when it was last hidden.
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping()
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same create-once pattern. Because the instance lives in formTracker, any other screen
        ' that reads the same field gets this same window.
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy()
        End If
        formTracker.frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Reuses the shared instance when one exists, otherwise creates it and stores it for later
        ' clicks.
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the training logs screen through its shared reference, building it only when the
        ' reference is still Nothing.
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shows the exercise demos screen, creating it on the first click only.
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The muscle gain screen follows the same rule: one shared instance, created lazily and
        ' shown on every click.
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the getting-started help screen, reusing the instance stored in formTracker.
        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started()
        End If
        formTracker.frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the FAQ screen, reusing it if it was already created.
        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs()
        End If
        formTracker.frmFaqs.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the help screen about saving and viewing workouts, created once and reused after
        ' that.
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts()
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

    Private Sub Dumbbell_Stiff_Legged_Deadlifts_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Puts focus in the first set-number box, so the first keypad digit lands there without a
        ' tap.
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Makes the database file and its one table the first time they are needed. When the file
    ''' already exists, nothing is checked or changed and the table is taken to be present. The path
    ''' is the same absolute device path the save handler opens.
    ''' </summary>
    Private Sub CreateDatabase()
        If Not System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then
            ' The engine only creates the empty database file. It is disposed before a separate
            ' connection adds the table.
            Dim engine As New System.Data.SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            engine.Dispose()
            Dim connection As New System.Data.SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                connection.Open()

                ' exercise_id starts at 0 and steps by 1, so the first saved set gets id 0. The
                ' comment column is never set by the save handler, so it stays null.
                Dim commandText As String = _
                    "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"

                ' Plain text command run once with ExecuteNonQuery. There is no result set to
                ' read.
                Dim command As System.Data.SqlServerCe.SqlCeCommand = New System.Data.SqlServerCe.SqlCeCommand(commandText, connection)

                command.CommandType = System.Data.CommandType.Text
                command.ExecuteNonQuery()
            Finally
                ' Closing in Finally keeps the file from staying open when CREATE TABLE throws.
                ' The exception itself still reaches the caller.
                connection.Close()
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Keypad key for the digit 1. It appends the digit to whichever of the nine boxes has focus
    ''' and stores the result in that box's integer field. Only one control can hold focus, so at
    ''' most one branch does any work.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit press breaks a clear-then-clear sequence, so the next clear press empties only
        ' the focused box again.
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "1"
            ' Caps each box at 10000. For example, "1000" plus "1" gives 10001, which is over the
            ' cap, so the box restarts at "1". Comparing as Double avoids Integer overflow on long
            ' digit strings.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "1"
            End If
            ' Implicit String-to-Integer conversion. Because of the cap the value stays between 0
            ' and 10000, and leading zeros such as "01" simply give 1.
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "1"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "1"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = TextBox3.Text
        End If
        ' 4b and 7b are the set-number boxes of the second and third sets. Their fields feed
        ' exSet2 and exSet3 on save.
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "1"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "1"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "1"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "1"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key for the digit 2, using the same append, cap and mirror steps as the 1 key.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "2"
            ' "5000" followed by 2 becomes 50002, which is over the cap, so the box holds just "2"
            ' and its field becomes 2.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "2"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "2"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "2"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "2"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "2"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "2"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key for the digit 3. It appends to the focused box and keeps its integer field in
    ''' step.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "3"
            ' "999" plus "3" gives 9993, which is under 10000 and kept. Another 3 would give
            ' 99933, so the box would reset to "3".
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "3"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "3"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "3"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "3"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "3"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "3"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key for the digit 4, following the same pattern as the other digit keys.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "4"
            ' "1000" plus "4" gives 10004, which is above the cap, so the entry starts over at "4"
            ' instead of growing.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "4"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "4"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "4"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "4"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "4"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "4"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key for the digit 5, appending to whichever box has focus.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "5"
            ' An entry of "2000" becomes 20005 and is replaced by "5". Entries up to four digits
            ' always stay under the cap after one more digit only when they are 1000 or less.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "5"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "5"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "5"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "5"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "5"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "5"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key for the digit 6, with the same cap and field update.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "6"
            ' "1500" plus "6" gives 15006, which is over 10000, so the box shows "6" alone.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "6"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "6"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "6"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "6"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "6"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "6"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key for the digit 7, appending and mirroring as the other digit keys do.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "7"
            ' "800" plus "7" gives 8007, which is kept. "8007" plus "7" would give 80077, which
            ' resets the box to "7".
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "7"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "7"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "7"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "7"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "7"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "7"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key for the digit 8, writing to the focused box only.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "8"
            ' "1001" plus "8" gives 10018, which is over the cap, so the box restarts at "8".
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "8"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "8"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "8"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "8"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "8"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "8"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key for the digit 9. It appends to the focused box and updates that box's field.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "9"
            ' "9999" plus "9" gives 99999, which is over the cap, so the box becomes "9".
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "9"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "9"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "9"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "9"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "9"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "9"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad key for the digit 0. It is the only key that can reach the cap exactly.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "0"
            ' "1000" plus "0" gives exactly 10000, which is not greater than the cap and is kept.
            ' A further 0 would give 100000, so the box resets to "0".
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "0"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "0"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "0"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "0"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "0"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "0"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Clear key with two levels. The first press empties only the focused box and sets clrcounter.
    ''' A second press, with no digit or focus change in between, empties all nine boxes and their
    ''' fields and returns focus to the first box.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' Checked before the per-box clears so that the second press wipes everything. The per-box
        ' checks below still run afterwards, against whichever box holds focus at that point.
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
            ' If focus moves here, TextBox1's GotFocus handler also sets clrcounter to 0.
            TextBox1.Focus()
        End If
        ' Each branch zeroes the field as well as the text, so a save after clearing sends 0
        ' rather than the old value.
        If TextBox1.Focused Then
            TextBox1.Text = ""
            textbox1Value = 0
            ' Sets up the clear-all. It is set only when a box has focus, so a press with no box
            ' focused clears nothing and sets nothing up.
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
    ''' Moving into a box, by tapping it or with the next-field key, cancels a pending clear-all.
    ''' Clearing box 2 and then clearing box 3 therefore wipes only those two boxes.
    ''' </summary>
    Private Sub TextBox1_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Same reset for the second box. All nine GotFocus handlers behave identically.
    ''' </summary>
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
        ' Setting Handled stops the key from reaching the box. This filter does not apply the
        ' 10000 cap; only the keypad digit handlers enforce it.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next-field key. It moves focus one box along in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and
    ''' wraps from 9 back to 1.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' firstTime stops the chain. Once TextBox2 takes focus, the next check would see it
        ' focused and move on again, so without the flag one press from TextBox1 could step
        ' through every box and end back on TextBox1.
        Dim firstTime As Integer = 0
        If TextBox1.Focused And firstTime = 0 Then
            TextBox2.Focus()
            firstTime = 1
        End If
        If TextBox2.Focused And firstTime = 0 Then
            TextBox3.Focus()
            firstTime = 1
        End If
        If TextBox3.Focused And firstTime = 0 Then
            TextBox4b.Focus()
            firstTime = 1
        End If
        If TextBox4b.Focused And firstTime = 0 Then
            TextBox5.Focus()
            firstTime = 1
        End If
        If TextBox5.Focused And firstTime = 0 Then
            TextBox6.Focus()
            firstTime = 1
        End If
        If TextBox6.Focused And firstTime = 0 Then
            TextBox7b.Focus()
            firstTime = 1
        End If
        If TextBox7b.Focused And firstTime = 0 Then
            TextBox8.Focus()
            firstTime = 1
        End If
        If TextBox8.Focused And firstTime = 0 Then
            TextBox9.Focus()
            firstTime = 1
        End If
        ' The wrap lets repeated presses cycle through all nine boxes, which matches the row order
        ' of set, weight, reps.
        If TextBox9.Focused And firstTime = 0 Then
            TextBox1.Focus()
            firstTime = 1
        End If
    End Sub
    ''' <summary>
    ''' Save key. It makes sure the database exists, copies the nine field values into three sets,
    ''' inserts them as three rows with the same user name, date and exercise name, then asks
    ''' whether more sets follow.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Runs before the guard. After the first save it only finds the file present and returns,
        ' but an error here is outside the SqlCeException handler below.
        CreateDatabase()
        ' The whole save runs only when no save is already marked as running.
        If savecounter = 0 Then
            savecounter = 1
            ' Row one of the boxes becomes set 1, row two set 2 and row three set 3.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today has no time of day, so every set saved on one day carries the same date
            ' value at midnight.
            workout_date = Date.Today
            ' A fixed string, so every row written by this form has the same user_name.
            user_name = "xxx"
            ' Written to the nchar(35) exercise column. At 31 characters it fits, and the column
            ' pads it with spaces.
            thisexercise = "Dumbbell Stiff-Legged Deadlifts"
            ' Declared outside the Try so the Finally block can reach it.
            Dim connDB As SqlServerCe.SqlCeConnection = Nothing
            ' If any insert raises SqlCeException, the remaining inserts are skipped and the error
            ' is shown instead of the saved prompt below. Rows inserted before the
            ' exception stay in the table.
            Try
                connDB = New SqlServerCe.SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' Three commands on one connection, one for each set. Each has its own parameter
                ' collection, so the values of one insert cannot leak into another.
                Dim cmdDB As SqlServerCe.SqlCeCommand = connDB.CreateCommand
                Dim cmdDB2 As SqlServerCe.SqlCeCommand = connDB.CreateCommand
                Dim cmdDB3 As SqlServerCe.SqlCeCommand = connDB.CreateCommand
                ' The ? placeholders are positional, so parameters must be added in the same order
                ' as the column list. Their names are used only to set the values below.
                Dim SQLworkout = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmdDB.CommandText = SQLworkout
                ' The sizes match the table definition: 30 characters for user_name and 35 for
                ' exercise.
                cmdDB.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmdDB.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                cmdDB.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdDB.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                cmdDB.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                cmdDB.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))
                cmdDB.Parameters("user_name").Value = user_name
                cmdDB.Parameters("date").Value = workout_date
                cmdDB.Parameters("exercise").Value = thisexercise
                cmdDB.Parameters("set_number").Value = exSet1
                cmdDB.Parameters("weight").Value = exWeight1
                cmdDB.Parameters("reps").Value = exReps1

                ' The connection is opened only after the first command is built. Commands made
                ' earlier by this connection still run on it once it is open.
                connDB.Open()

                ' Inserts set 1 from the first row of boxes.
                cmdDB.ExecuteNonQuery()

                ' Set 2 reuses the same SQL text and parameter layout, with the values from boxes
                ' 4b, 5 and 6.
                cmdDB2.CommandText = SQLworkout
                cmdDB2.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmdDB2.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                cmdDB2.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdDB2.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                cmdDB2.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                cmdDB2.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))
                cmdDB2.Parameters("user_name").Value = user_name
                cmdDB2.Parameters("date").Value = workout_date
                cmdDB2.Parameters("exercise").Value = thisexercise
                cmdDB2.Parameters("set_number").Value = exSet2
                cmdDB2.Parameters("weight").Value = exWeight2
                cmdDB2.Parameters("reps").Value = exReps2
                cmdDB2.ExecuteNonQuery()

                ' Set 3 comes from boxes 7b, 8 and 9. A set left blank still inserts a row, with 0
                ' for each value, because empty boxes have fields holding 0.
                cmdDB3.CommandText = SQLworkout
                cmdDB3.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmdDB3.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                cmdDB3.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdDB3.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                cmdDB3.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                cmdDB3.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))
                cmdDB3.Parameters("user_name").Value = user_name
                cmdDB3.Parameters("date").Value = workout_date
                cmdDB3.Parameters("exercise").Value = thisexercise
                cmdDB3.Parameters("set_number").Value = exSet3
                cmdDB3.Parameters("weight").Value = exWeight3
                cmdDB3.Parameters("reps").Value = exReps3
                cmdDB3.ExecuteNonQuery()

            Catch exp As SqlServerCe.SqlCeException
                ' Resetting savecounter lets the user press save again after fixing the problem.
                ' Exit Sub still runs the Finally block before leaving.
                MsgBox(exp.Message, MsgBoxStyle.Critical, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' Closes the connection only if Open succeeded, so a failure to open the file does
                ' not lead to a second call on an unopened connection.
                If connDB.State = ConnectionState.Open Then
                    connDB.Close()
                End If
            End Try
            ' Yes clears the boxes for the next entry, No hides the form, and Cancel leaves the
            ' entered values on screen. The rows are already stored in every case.
            Dim AnotherSet As MsgBoxResult = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If AnotherSet = vbYes Then
                ' Both the text and the integer fields are cleared, so a following save cannot
                ' resend these values.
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
            If AnotherSet = vbNo Then
                ' Hide rather than Close, so the form instance and its fields remain and can be
                ' shown again.
                Me.Hide()
            End If
            ' Reached after any answer, so the next press of the save key runs a full save again.
            savecounter = 0
        End If
    End Sub
End Class
