''' <summary>
''' Records three sets of one exercise, each set being a set number, a weight and a rep count, in
''' nine text boxes filled from an on-screen keypad of picture boxes. Each digit handler appends to
''' whichever box has focus and copies the parsed number into a matching Integer field. The clear
''' key empties one box on its first press and every box on a second press in a row; clrcounter
''' carries that state, and any digit press or box gaining focus resets it. The next key moves focus
''' round the boxes in a fixed cycle. The save key makes sure a SQL Server Compact database file and
''' table exist, turns the nine stored numbers into three rows and inserts them, then asks whether
''' to clear the sheet for more sets or hide it, while the menu handlers open other forms through
''' instances kept in formTracker.
''' </summary>
Public Class One_Arm_Dumbbell_Rows_Sheet
    ''' <summary>
    ''' Integer copy of TextBox1. Only the keypad and clear handlers set it, and the save handler
    ''' reads these fields rather than the box text. So digits typed straight into a box change only
    ''' its Text until the next keypad press on that box re-reads the whole text.
    ''' </summary>
    Private textbox1Value As Integer
    ''' <summary>
    ''' TextBox2 and TextBox3 follow the same pattern; in the save handler they become the weight
    ''' and reps of the first set.
    ''' </summary>
    Private textbox2Value As Integer
    Private textbox3Value As Integer
    ''' <summary>
    ''' Copy of TextBox4b, which the save handler stores as the set number of the second set.
    ''' textbox7bValue plays the same part for the third set.
    ''' </summary>
    Private textbox4bValue As Integer
    Private textbox5Value As Integer
    Private textbox6Value As Integer
    Private textbox7bValue As Integer
    Private textbox8Value As Integer
    Private textbox9Value As Integer
    ''' <summary>
    ''' State of the two-press clear key. A value of 1 means the last key was a clear that emptied
    ''' the focused box, so the next clear empties every box. Every digit handler and every box's
    ''' GotFocus handler sets it back to 0.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' Guard for the save handler. It is 1 only while a save is running, and the save block is
    ''' skipped while it is 1. It returns to 0 after the user answers the follow-up question, or
    ''' straight away when an insert fails.
    ''' </summary>
    Private savecounter As Integer = 0
    ''' <summary>
    ''' User name, date and exercise name are shared by all three rows written by one save.
    ''' </summary>
    Private user_name As String
    Private workout_date As Date
    Private thisexercise As String
    ''' <summary>
    ''' Each exSet/exWeight/exReps trio becomes one row. The fields are filled from the box copies
    ''' at the start of a save and are only read back by the inserts.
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

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Entry point. It runs the message loop with a new sheet as the main form, so closing that
    ''' form ends the loop and the application.
    ''' </summary>
    Public Shared Sub Main()

        Application.Run(New One_Arm_Dumbbell_Rows_Sheet())

    End Sub

    ''' <summary>
    ''' Always gives a fresh wizard. Any instance already held in formTracker is closed and replaced
    ''' before Show, whereas the other menu handlers reuse the instance they find stored.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else ' there IS a form
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub


    ''' <summary>
    ''' Creates the form kept in formTracker only on first use and shows that same instance on later
    ''' clicks, so what it shows carries over between openings. The menu handlers below repeat this
    ''' create-once pattern, each for its own formTracker field.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If

        formTracker.frmshaping.Show()

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If

        formTracker.frmanatomy.Show()

    End Sub

    ''' <summary>
    ''' Same create-once-then-show pattern, keyed on formTracker.frmwts.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If

        formTracker.frmwts.Show()

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If

        formTracker.frmtraininglogs.Show()

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If

        formTracker.frmexDemos.Show()

    End Sub

    ''' <summary>
    ''' Uses formTracker.frmMuscleGain as the stored instance for the musclegain form.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        End If

        formTracker.frmMuscleGain.Show()


    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started
        End If

        formTracker.frmGetting_Started.Show()

    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs
        End If

        formTracker.frmFaqs.Show()

    End Sub

    ''' <summary>
    ''' Like the other help entries, it shows the existing instance if there is one, so any state
    ''' that form holds is kept.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If

        formTracker.frmSaving_and_Viewing_Workouts.Show()

    End Sub

    ''' <summary>
    ''' Puts focus in the first box so the first keypad digit goes into the first set's set number.
    ''' Every keypad handler acts only on the box that reports Focused.
    ''' </summary>
    Private Sub One_Arm_Dumbbell_Rows_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TextBox1.Focus()

    End Sub
    ''' <summary>
    ''' Makes the database file and its single table on a save when the file is missing. Once the
    ''' file exists the method skips all of its work, so calling it before every save costs only the
    ''' existence check.
    ''' </summary>
    Private Sub CreateDatabase()

        If Not System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then

            Dim dbengine As System.Data.SqlServerCe.SqlCeEngine = New System.Data.SqlServerCe.SqlCeEngine( _
                                    "data source=\My Documents\pww_dbase.sdf")

            ' The engine only creates the empty database file. It is disposed before a normal
            ' connection opens the same file to add the table.
            dbengine.CreateDatabase()
            dbengine.Dispose()

            Dim thiscon As New System.Data.SqlServerCe.SqlCeConnection( _
            "Data Source=\My Documents\pww_dbase.sdf")

            Try
                thiscon.Open()

                ' exercise_id starts at 0 and rises by 1 for each inserted row. The save handler's
                ' INSERT lists neither exercise_id nor comment, so the engine numbers the rows and
                ' comment stays NULL.
                Dim SQLstring As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim mycommand As New System.Data.SqlServerCe.SqlCeCommand(SQLstring, thiscon)

                ' Text is the plain-SQL command type; the statement is run directly and returns no
                ' rows.
                mycommand.CommandType = CommandType.Text
                mycommand.ExecuteNonQuery()

            Finally
                ' Closes the connection whether or not CREATE TABLE succeeds. Any exception still
                ' leaves this method, and the save handler calls it outside its own Try.
                thiscon.Close()
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Digit key 1, fired by both click and double-click. It appends "1" to whichever box has focus
    ''' and then re-reads that box's whole text into its Integer copy. Only one box can hold focus,
    ''' so at most one of the nine blocks does anything.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Clearing the counter here means a clear pressed after a digit empties just one box
        ' again.
        Me.clrcounter = 0
        If Me.TextBox1.Focused Then
            Me.TextBox1.Text = Me.TextBox1.Text + "1"
            ' The String is compared with the number 10000 as a numeric value. If appending pushed
            ' it past 10000, the box restarts with only the new digit. For example, "1000"
            ' followed by 1 gives "10001", which is over the limit, so the box shows "1".
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "1"
            End If
            ' Implicit String-to-Integer conversion. The text is digits only, never empty here and
            ' at most 10000. Leading zeros vanish, so "05" is stored as 5 while the box still
            ' shows "05".
            Me.textbox1Value = Me.TextBox1.Text
        End If


        ' TextBox2 holds the weight of the first set in the save handler's mapping.
        If Me.TextBox2.Focused Then
            Me.TextBox2.Text = Me.TextBox2.Text + "1"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "1"
            End If
            Me.textbox2Value = Me.TextBox2.Text
        End If


        If Me.TextBox3.Focused Then
            Me.TextBox3.Text = Me.TextBox3.Text + "1"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "1"
            End If
            Me.textbox3Value = Me.TextBox3.Text
        End If


        ' TextBox4b holds the set number of the second set. The steps match every other box, each
        ' with its own copy field.
        If Me.TextBox4b.Focused Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "1"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "1"
            End If
            Me.textbox4bValue = Me.TextBox4b.Text
        End If


        If Me.TextBox5.Focused Then
            Me.TextBox5.Text = Me.TextBox5.Text + "1"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "1"
            End If
            Me.textbox5Value = Me.TextBox5.Text
        End If


        If Me.TextBox6.Focused Then
            Me.TextBox6.Text = Me.TextBox6.Text + "1"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "1"
            End If
            Me.textbox6Value = Me.TextBox6.Text
        End If


        If Me.TextBox7b.Focused Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "1"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "1"
            End If
            Me.textbox7bValue = Me.TextBox7b.Text
        End If


        If Me.TextBox8.Focused Then
            Me.TextBox8.Text = Me.TextBox8.Text + "1"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "1"
            End If
            Me.textbox8Value = Me.TextBox8.Text
        End If


        ' TextBox9 holds the reps of the third set, the last of the nine values the save handler
        ' reads.
        If Me.TextBox9.Focused Then
            Me.TextBox9.Text = Me.TextBox9.Text + "1"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "1"
            End If
            Me.textbox9Value = Me.TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Digit key 2, the same shape as key 1 with a different digit. Each box keeps its own cap and
    ''' copy field.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick

        Me.clrcounter = 0
        If Me.TextBox1.Focused Then
            Me.TextBox1.Text = Me.TextBox1.Text + "2"
            ' Worked case: "5000" followed by 2 gives "50002", which is over 10000, so the box
            ' restarts at "2" and its copy becomes 2.
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "2"
            End If
            Me.textbox1Value = Me.TextBox1.Text
        End If


        If Me.TextBox2.Focused Then
            Me.TextBox2.Text = Me.TextBox2.Text + "2"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "2"
            End If
            Me.textbox2Value = Me.TextBox2.Text
        End If


        If Me.TextBox3.Focused Then
            Me.TextBox3.Text = Me.TextBox3.Text + "2"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "2"
            End If
            Me.textbox3Value = Me.TextBox3.Text
        End If


        If Me.TextBox4b.Focused Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "2"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "2"
            End If
            Me.textbox4bValue = Me.TextBox4b.Text
        End If


        If Me.TextBox5.Focused Then
            Me.TextBox5.Text = Me.TextBox5.Text + "2"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "2"
            End If
            Me.textbox5Value = Me.TextBox5.Text
        End If


        If Me.TextBox6.Focused Then
            Me.TextBox6.Text = Me.TextBox6.Text + "2"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "2"
            End If
            Me.textbox6Value = Me.TextBox6.Text
        End If


        If Me.TextBox7b.Focused Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "2"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "2"
            End If
            Me.textbox7bValue = Me.TextBox7b.Text
        End If


        If Me.TextBox8.Focused Then
            Me.TextBox8.Text = Me.TextBox8.Text + "2"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "2"
            End If
            Me.textbox8Value = Me.TextBox8.Text
        End If


        If Me.TextBox9.Focused Then
            Me.TextBox9.Text = Me.TextBox9.Text + "2"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "2"
            End If
            Me.textbox9Value = Me.TextBox9.Text
        End If




    End Sub

    ''' <summary>
    ''' Digit key 3. It appends, caps and re-reads exactly as key 1 does.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick

        Me.clrcounter = 0
        If Me.TextBox1.Focused Then
            Me.TextBox1.Text = Me.TextBox1.Text + "3"
            ' Worked case: "999" followed by 3 gives "9993", which is under the cap, so it is kept
            ' and stored as 9993.
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "3"
            End If
            Me.textbox1Value = Me.TextBox1.Text
        End If


        If Me.TextBox2.Focused Then
            Me.TextBox2.Text = Me.TextBox2.Text + "3"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "3"
            End If
            Me.textbox2Value = Me.TextBox2.Text
        End If


        If Me.TextBox3.Focused Then
            Me.TextBox3.Text = Me.TextBox3.Text + "3"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "3"
            End If
            Me.textbox3Value = Me.TextBox3.Text
        End If


        If Me.TextBox4b.Focused Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "3"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "3"
            End If
            Me.textbox4bValue = Me.TextBox4b.Text
        End If


        If Me.TextBox5.Focused Then
            Me.TextBox5.Text = Me.TextBox5.Text + "3"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "3"
            End If
            Me.textbox5Value = Me.TextBox5.Text
        End If


        If Me.TextBox6.Focused Then
            Me.TextBox6.Text = Me.TextBox6.Text + "3"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "3"
            End If
            Me.textbox6Value = Me.TextBox6.Text
        End If


        If Me.TextBox7b.Focused Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "3"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "3"
            End If
            Me.textbox7bValue = Me.TextBox7b.Text
        End If


        If Me.TextBox8.Focused Then
            Me.TextBox8.Text = Me.TextBox8.Text + "3"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "3"
            End If
            Me.textbox8Value = Me.TextBox8.Text
        End If


        If Me.TextBox9.Focused Then
            Me.TextBox9.Text = Me.TextBox9.Text + "3"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "3"
            End If
            Me.textbox9Value = Me.TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Digit key 4. It appends, caps and re-reads exactly as key 1 does.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick

        Me.clrcounter = 0
        If Me.TextBox1.Focused Then
            Me.TextBox1.Text = Me.TextBox1.Text + "4"
            ' Worked case: "4" followed by 4 gives "44", which is well under the cap. A fifth
            ' digit is usually what trips the reset, for example "2500" followed by 4 gives
            ' "25004".
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "4"
            End If
            Me.textbox1Value = Me.TextBox1.Text
        End If


        If Me.TextBox2.Focused Then
            Me.TextBox2.Text = Me.TextBox2.Text + "4"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "4"
            End If
            Me.textbox2Value = Me.TextBox2.Text
        End If


        If Me.TextBox3.Focused Then
            Me.TextBox3.Text = Me.TextBox3.Text + "4"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "4"
            End If
            Me.textbox3Value = Me.TextBox3.Text
        End If


        If Me.TextBox4b.Focused Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "4"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "4"
            End If
            Me.textbox4bValue = Me.TextBox4b.Text
        End If


        If Me.TextBox5.Focused Then
            Me.TextBox5.Text = Me.TextBox5.Text + "4"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "4"
            End If
            Me.textbox5Value = Me.TextBox5.Text
        End If


        If Me.TextBox6.Focused Then
            Me.TextBox6.Text = Me.TextBox6.Text + "4"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "4"
            End If
            Me.textbox6Value = Me.TextBox6.Text
        End If


        If Me.TextBox7b.Focused Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "4"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "4"
            End If
            Me.textbox7bValue = Me.TextBox7b.Text
        End If


        If Me.TextBox8.Focused Then
            Me.TextBox8.Text = Me.TextBox8.Text + "4"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "4"
            End If
            Me.textbox8Value = Me.TextBox8.Text
        End If


        If Me.TextBox9.Focused Then
            Me.TextBox9.Text = Me.TextBox9.Text + "4"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "4"
            End If
            Me.textbox9Value = Me.TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Digit key 5. It appends, caps and re-reads exactly as key 1 does.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick

        Me.clrcounter = 0
        If Me.TextBox1.Focused Then
            Me.TextBox1.Text = Me.TextBox1.Text + "5"
            ' Worked case: "9999" followed by 5 gives "99995", which is over 10000, so the box
            ' shows "5".
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "5"
            End If
            Me.textbox1Value = Me.TextBox1.Text
        End If


        If Me.TextBox2.Focused Then
            Me.TextBox2.Text = Me.TextBox2.Text + "5"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "5"
            End If
            Me.textbox2Value = Me.TextBox2.Text
        End If


        If Me.TextBox3.Focused Then
            Me.TextBox3.Text = Me.TextBox3.Text + "5"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "5"
            End If
            Me.textbox3Value = Me.TextBox3.Text
        End If


        If Me.TextBox4b.Focused Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "5"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "5"
            End If
            Me.textbox4bValue = Me.TextBox4b.Text
        End If


        If Me.TextBox5.Focused Then
            Me.TextBox5.Text = Me.TextBox5.Text + "5"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "5"
            End If
            Me.textbox5Value = Me.TextBox5.Text
        End If


        If Me.TextBox6.Focused Then
            Me.TextBox6.Text = Me.TextBox6.Text + "5"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "5"
            End If
            Me.textbox6Value = Me.TextBox6.Text
        End If


        If Me.TextBox7b.Focused Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "5"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "5"
            End If
            Me.textbox7bValue = Me.TextBox7b.Text
        End If


        If Me.TextBox8.Focused Then
            Me.TextBox8.Text = Me.TextBox8.Text + "5"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "5"
            End If
            Me.textbox8Value = Me.TextBox8.Text
        End If


        If Me.TextBox9.Focused Then
            Me.TextBox9.Text = Me.TextBox9.Text + "5"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "5"
            End If
            Me.textbox9Value = Me.TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Digit key 6. It appends, caps and re-reads exactly as key 1 does.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick

        Me.clrcounter = 0
        If Me.TextBox1.Focused Then
            Me.TextBox1.Text = Me.TextBox1.Text + "6"
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "6"
            End If
            Me.textbox1Value = Me.TextBox1.Text
        End If


        If Me.TextBox2.Focused Then
            Me.TextBox2.Text = Me.TextBox2.Text + "6"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "6"
            End If
            Me.textbox2Value = Me.TextBox2.Text
        End If


        If Me.TextBox3.Focused Then
            Me.TextBox3.Text = Me.TextBox3.Text + "6"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "6"
            End If
            Me.textbox3Value = Me.TextBox3.Text
        End If


        If Me.TextBox4b.Focused Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "6"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "6"
            End If
            Me.textbox4bValue = Me.TextBox4b.Text
        End If


        If Me.TextBox5.Focused Then
            Me.TextBox5.Text = Me.TextBox5.Text + "6"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "6"
            End If
            Me.textbox5Value = Me.TextBox5.Text
        End If


        If Me.TextBox6.Focused Then
            Me.TextBox6.Text = Me.TextBox6.Text + "6"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "6"
            End If
            Me.textbox6Value = Me.TextBox6.Text
        End If


        If Me.TextBox7b.Focused Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "6"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "6"
            End If
            Me.textbox7bValue = Me.TextBox7b.Text
        End If


        If Me.TextBox8.Focused Then
            Me.TextBox8.Text = Me.TextBox8.Text + "6"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "6"
            End If
            Me.textbox8Value = Me.TextBox8.Text
        End If


        If Me.TextBox9.Focused Then
            Me.TextBox9.Text = Me.TextBox9.Text + "6"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "6"
            End If
            Me.textbox9Value = Me.TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Digit key 7. It appends, caps and re-reads exactly as key 1 does.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick

        Me.clrcounter = 0
        If Me.TextBox1.Focused Then
            Me.TextBox1.Text = Me.TextBox1.Text + "7"
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "7"
            End If
            Me.textbox1Value = Me.TextBox1.Text
        End If


        If Me.TextBox2.Focused Then
            Me.TextBox2.Text = Me.TextBox2.Text + "7"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "7"
            End If
            Me.textbox2Value = Me.TextBox2.Text
        End If


        If Me.TextBox3.Focused Then
            Me.TextBox3.Text = Me.TextBox3.Text + "7"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "7"
            End If
            Me.textbox3Value = Me.TextBox3.Text
        End If


        If Me.TextBox4b.Focused Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "7"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "7"
            End If
            Me.textbox4bValue = Me.TextBox4b.Text
        End If


        If Me.TextBox5.Focused Then
            Me.TextBox5.Text = Me.TextBox5.Text + "7"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "7"
            End If
            Me.textbox5Value = Me.TextBox5.Text
        End If


        If Me.TextBox6.Focused Then
            Me.TextBox6.Text = Me.TextBox6.Text + "7"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "7"
            End If
            Me.textbox6Value = Me.TextBox6.Text
        End If


        If Me.TextBox7b.Focused Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "7"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "7"
            End If
            Me.textbox7bValue = Me.TextBox7b.Text
        End If


        If Me.TextBox8.Focused Then
            Me.TextBox8.Text = Me.TextBox8.Text + "7"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "7"
            End If
            Me.textbox8Value = Me.TextBox8.Text
        End If


        If Me.TextBox9.Focused Then
            Me.TextBox9.Text = Me.TextBox9.Text + "7"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "7"
            End If
            Me.textbox9Value = Me.TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Digit key 8. It appends, caps and re-reads exactly as key 1 does.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick

        Me.clrcounter = 0
        If Me.TextBox1.Focused Then
            Me.TextBox1.Text = Me.TextBox1.Text + "8"
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "8"
            End If
            Me.textbox1Value = Me.TextBox1.Text
        End If


        If Me.TextBox2.Focused Then
            Me.TextBox2.Text = Me.TextBox2.Text + "8"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "8"
            End If
            Me.textbox2Value = Me.TextBox2.Text
        End If


        If Me.TextBox3.Focused Then
            Me.TextBox3.Text = Me.TextBox3.Text + "8"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "8"
            End If
            Me.textbox3Value = Me.TextBox3.Text
        End If


        If Me.TextBox4b.Focused Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "8"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "8"
            End If
            Me.textbox4bValue = Me.TextBox4b.Text
        End If


        If Me.TextBox5.Focused Then
            Me.TextBox5.Text = Me.TextBox5.Text + "8"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "8"
            End If
            Me.textbox5Value = Me.TextBox5.Text
        End If


        If Me.TextBox6.Focused Then
            Me.TextBox6.Text = Me.TextBox6.Text + "8"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "8"
            End If
            Me.textbox6Value = Me.TextBox6.Text
        End If


        If Me.TextBox7b.Focused Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "8"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "8"
            End If
            Me.textbox7bValue = Me.TextBox7b.Text
        End If


        If Me.TextBox8.Focused Then
            Me.TextBox8.Text = Me.TextBox8.Text + "8"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "8"
            End If
            Me.textbox8Value = Me.TextBox8.Text
        End If


        If Me.TextBox9.Focused Then
            Me.TextBox9.Text = Me.TextBox9.Text + "8"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "8"
            End If
            Me.textbox9Value = Me.TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Digit key 9. It appends, caps and re-reads exactly as key 1 does.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick

        Me.clrcounter = 0
        If Me.TextBox1.Focused Then
            Me.TextBox1.Text = Me.TextBox1.Text + "9"
            ' Typed text goes through the same check. A box typed up to "123456" becomes "1234569"
            ' on this key, which is over 10000, so it resets to "9".
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "9"
            End If
            Me.textbox1Value = Me.TextBox1.Text
        End If


        If Me.TextBox2.Focused Then
            Me.TextBox2.Text = Me.TextBox2.Text + "9"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "9"
            End If
            Me.textbox2Value = Me.TextBox2.Text
        End If


        If Me.TextBox3.Focused Then
            Me.TextBox3.Text = Me.TextBox3.Text + "9"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "9"
            End If
            Me.textbox3Value = Me.TextBox3.Text
        End If


        If Me.TextBox4b.Focused Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "9"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "9"
            End If
            Me.textbox4bValue = Me.TextBox4b.Text
        End If


        If Me.TextBox5.Focused Then
            Me.TextBox5.Text = Me.TextBox5.Text + "9"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "9"
            End If
            Me.textbox5Value = Me.TextBox5.Text
        End If


        If Me.TextBox6.Focused Then
            Me.TextBox6.Text = Me.TextBox6.Text + "9"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "9"
            End If
            Me.textbox6Value = Me.TextBox6.Text
        End If


        If Me.TextBox7b.Focused Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "9"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "9"
            End If
            Me.textbox7bValue = Me.TextBox7b.Text
        End If


        If Me.TextBox8.Focused Then
            Me.TextBox8.Text = Me.TextBox8.Text + "9"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "9"
            End If
            Me.textbox8Value = Me.TextBox8.Text
        End If


        If Me.TextBox9.Focused Then
            Me.TextBox9.Text = Me.TextBox9.Text + "9"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "9"
            End If
            Me.textbox9Value = Me.TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Digit key 0. It appends, caps and re-reads exactly as the other digit keys do.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        Me.clrcounter = 0
        If Me.TextBox1.Focused Then
            Me.TextBox1.Text = Me.TextBox1.Text + "0"
            ' The limit is inclusive. "1000" followed by 0 gives "10000", which is not greater
            ' than 10000 and is kept. "10000" followed by 0 gives "100000", which resets the box
            ' to "0" and stores 0.
            If Me.TextBox1.Text > 10000 Then
                Me.TextBox1.Text = "0"
            End If
            Me.textbox1Value = Me.TextBox1.Text
        End If


        If Me.TextBox2.Focused Then
            Me.TextBox2.Text = Me.TextBox2.Text + "0"
            If Me.TextBox2.Text > 10000 Then
                Me.TextBox2.Text = "0"
            End If
            Me.textbox2Value = Me.TextBox2.Text
        End If


        If Me.TextBox3.Focused Then
            Me.TextBox3.Text = Me.TextBox3.Text + "0"
            If Me.TextBox3.Text > 10000 Then
                Me.TextBox3.Text = "0"
            End If
            Me.textbox3Value = Me.TextBox3.Text
        End If


        If Me.TextBox4b.Focused Then
            Me.TextBox4b.Text = Me.TextBox4b.Text + "0"
            If Me.TextBox4b.Text > 10000 Then
                Me.TextBox4b.Text = "0"
            End If
            Me.textbox4bValue = Me.TextBox4b.Text
        End If


        If Me.TextBox5.Focused Then
            Me.TextBox5.Text = Me.TextBox5.Text + "0"
            If Me.TextBox5.Text > 10000 Then
                Me.TextBox5.Text = "0"
            End If
            Me.textbox5Value = Me.TextBox5.Text
        End If


        If Me.TextBox6.Focused Then
            Me.TextBox6.Text = Me.TextBox6.Text + "0"
            If Me.TextBox6.Text > 10000 Then
                Me.TextBox6.Text = "0"
            End If
            Me.textbox6Value = Me.TextBox6.Text
        End If


        If Me.TextBox7b.Focused Then
            Me.TextBox7b.Text = Me.TextBox7b.Text + "0"
            If Me.TextBox7b.Text > 10000 Then
                Me.TextBox7b.Text = "0"
            End If
            Me.textbox7bValue = Me.TextBox7b.Text
        End If


        If Me.TextBox8.Focused Then
            Me.TextBox8.Text = Me.TextBox8.Text + "0"
            If Me.TextBox8.Text > 10000 Then
                Me.TextBox8.Text = "0"
            End If
            Me.textbox8Value = Me.TextBox8.Text
        End If


        If Me.TextBox9.Focused Then
            Me.TextBox9.Text = Me.TextBox9.Text + "0"
            If Me.TextBox9.Text > 10000 Then
                Me.TextBox9.Text = "0"
            End If
            Me.textbox9Value = Me.TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Clear key, a two-press action driven by clrcounter. For example, with TextBox5 focused, the
    ''' first press empties TextBox5 and sets clrcounter to 1. A second press right after empties
    ''' all nine boxes and their copies.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick

        ' Second clear in a row: every box and copy is emptied and focus returns to the first box.
        If Me.clrcounter = 1 Then
            Me.TextBox1.Text = ""
            Me.textbox1Value = 0

            Me.TextBox2.Text = ""
            Me.textbox2Value = 0

            Me.TextBox3.Text = ""
            Me.textbox3Value = 0

            Me.TextBox4b.Text = ""
            Me.textbox4bValue = 0

            Me.TextBox5.Text = ""
            Me.textbox5Value = 0

            Me.TextBox6.Text = ""
            Me.textbox6Value = 0

            Me.TextBox7b.Text = ""
            Me.textbox7bValue = 0

            Me.TextBox8.Text = ""
            Me.textbox8Value = 0

            Me.TextBox9.Text = ""
            Me.textbox9Value = 0


            Me.clrcounter = 0

            ' Moving focus fires TextBox1's GotFocus handler, which sets clrcounter to 0. If
            ' TextBox1 then reports Focused, the check below empties it again and sets clrcounter
            ' back to 1, so the next clear once more empties every box.
            Me.TextBox1.Focus()

        End If

        ' First clear: only the focused box and its copy are emptied, and the full clear is armed
        ' for the next press. With no box focused, nothing changes.
        If Me.TextBox1.Focused Then
            Me.TextBox1.Text = ""
            Me.textbox1Value = 0
            Me.clrcounter = 1
        End If

        If Me.TextBox2.Focused Then
            Me.TextBox2.Text = ""
            Me.textbox2Value = 0
            Me.clrcounter = 1
        End If

        If Me.TextBox3.Focused Then
            Me.TextBox3.Text = ""
            Me.textbox3Value = 0
            Me.clrcounter = 1
        End If

        If Me.TextBox4b.Focused Then
            Me.TextBox4b.Text = ""
            Me.textbox4bValue = 0
            Me.clrcounter = 1
        End If

        If Me.TextBox5.Focused Then
            Me.TextBox5.Text = ""
            Me.textbox5Value = 0
            Me.clrcounter = 1
        End If

        If Me.TextBox6.Focused Then
            Me.TextBox6.Text = ""
            Me.textbox6Value = 0
            Me.clrcounter = 1
        End If

        If Me.TextBox7b.Focused Then
            Me.TextBox7b.Text = ""
            Me.textbox7bValue = 0
            Me.clrcounter = 1
        End If

        If Me.TextBox8.Focused Then
            Me.TextBox8.Text = ""
            Me.textbox8Value = 0
            Me.clrcounter = 1
        End If

        If Me.TextBox9.Focused Then
            Me.TextBox9.Text = ""
            Me.textbox9Value = 0
            Me.clrcounter = 1
        End If


    End Sub

    ''' <summary>
    ''' A box gaining focus, by tap or by the next key, cancels a pending full clear. A clear
    ''' pressed in the new box first empties only that box.
    ''' </summary>
    Private Sub TextBox1_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        Me.clrcounter = 0

    End Sub
    Private Sub TextBox2_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        Me.clrcounter = 0

    End Sub
    Private Sub TextBox3_focued(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
        Me.clrcounter = 0

    End Sub
    Private Sub TextBox4b_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4b.GotFocus
        Me.clrcounter = 0

    End Sub
    Private Sub TextBox5_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.GotFocus
        Me.clrcounter = 0

    End Sub
    Private Sub TextBox6_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.GotFocus
        Me.clrcounter = 0

    End Sub
    Private Sub TextBox7b_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7b.GotFocus
        Me.clrcounter = 0

    End Sub
    Private Sub TextBox8_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.GotFocus
        Me.clrcounter = 0

    End Sub
    ''' <summary>
    ''' The same reset for the last box. All nine GotFocus handlers do this one thing.
    ''' </summary>
    Private Sub TextBox9_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus
        Me.clrcounter = 0

    End Sub

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Marking the event handled discards the character before the box sees it. Letters, signs
        ' and decimal points therefore never reach the text that the keypad handlers convert.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next key: moves focus one box forward in the fixed order of the three sets.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick

        ' Without this flag, moving focus from TextBox1 to TextBox2 would make the next check see
        ' TextBox2 focused and move on again, cascading down the list. The flag limits each press
        ' to one step, so with TextBox7b focused one press lands on TextBox8.
        Dim flag As Integer = 0

        If Me.TextBox1.Focused And flag = 0 Then
            Me.TextBox2.Focus()
            flag = 1
        End If

        If Me.TextBox2.Focused And flag = 0 Then
            Me.TextBox3.Focus()
            flag = 1
        End If

        If Me.TextBox3.Focused And flag = 0 Then
            Me.TextBox4b.Focus()
            flag = 1
        End If

        If Me.TextBox4b.Focused And flag = 0 Then
            Me.TextBox5.Focus()
            flag = 1
        End If

        If Me.TextBox5.Focused And flag = 0 Then
            Me.TextBox6.Focus()
            flag = 1
        End If

        If Me.TextBox6.Focused And flag = 0 Then
            Me.TextBox7b.Focus()
            flag = 1
        End If

        If Me.TextBox7b.Focused And flag = 0 Then
            Me.TextBox8.Focus()
            flag = 1
        End If

        If Me.TextBox8.Focused And flag = 0 Then
            Me.TextBox9.Focus()
            flag = 1
        End If

        ' TextBox9 wraps round to TextBox1, so the cycle is 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and back
        ' to 1. If no box has focus, none of the checks match and focus stays where it is.
        If Me.TextBox9.Focused And flag = 0 Then
            Me.TextBox1.Focus()
            flag = 1
        End If


    End Sub

    ''' <summary>
    ''' Save key, click only. It writes the three sets as three rows, then asks whether more sets of
    ''' this exercise will follow.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        Dim question As MsgBoxResult

        ' This runs before the guard and outside the Try below. It runs on every press, and its
        ' exceptions are not handled by the Catch here.
        Call CreateDatabase()

        ' The save block runs only when no other save is in progress.
        If Me.savecounter = 0 Then
            Me.savecounter = 1

            ' Boxes 1, 2 and 3 form the first set as set number, weight and reps; boxes 4b, 5 and
            ' 6 form the second set; boxes 7b, 8 and 9 form the third. For example, boxes 1, 2 and
            ' 3 holding 1, 40 and 12 become a row with set_number 1, weight 40 and reps 12. An
            ' untouched box contributes 0.
            Me.exSet1 = Me.textbox1Value
            Me.exWeight1 = Me.textbox2Value
            Me.exReps1 = Me.textbox3Value


            Me.exSet2 = Me.textbox4bValue
            Me.exWeight2 = Me.textbox5Value
            Me.exReps2 = Me.textbox6Value



            Me.exSet3 = Me.textbox7bValue
            Me.exWeight3 = Me.textbox8Value
            Me.exReps3 = Me.textbox9Value

            ' Date.Today has no time of day, so every row saved on one day carries the same date
            ' value.
            Me.workout_date = Date.Today

            ' The same fixed name goes into every row; nothing on this sheet changes it.
            Me.user_name = "xxx"

            ' The exercise name stored in each row and shown in both messages below.
            Me.thisexercise = "One-Arm Dumbbell Rows"


            ' Declared before the Try so that the Finally block can reach it.
            Dim thiscon As System.Data.SqlServerCe.SqlCeConnection = Nothing

            Try

                thiscon = New System.Data.SqlServerCe.SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                ' All three commands share the one connection, which is opened once before the
                ' first insert.
                Dim cmd1 As System.Data.SqlServerCe.SqlCeCommand = thiscon.CreateCommand()
                Dim cmd2 As System.Data.SqlServerCe.SqlCeCommand = thiscon.CreateCommand()
                Dim cmd3 As System.Data.SqlServerCe.SqlCeCommand = thiscon.CreateCommand()

                ' SQL Server Compact binds the ? markers by position, so the Add calls must stay
                ' in the INSERT's column order. The parameter names only let the lines below
                ' address each parameter. The NChar sizes match the column widths in
                ' CreateDatabase.
                cmd1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                cmd1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))

                ' Values are bound as parameters rather than pasted into the SQL text, so the
                ' exercise name or user name go in unchanged.
                cmd1.Parameters("user_name").Value = user_name
                cmd1.Parameters("date").Value = workout_date
                cmd1.Parameters("exercise").Value = thisexercise
                cmd1.Parameters("set_number").Value = Me.exSet1
                cmd1.Parameters("weight").Value = Me.exWeight1
                cmd1.Parameters("reps").Value = Me.exReps1

                ' The connection opens only now, after cmd1 is fully built, and stays open for all
                ' three inserts.
                thiscon.Open()
                cmd1.ExecuteNonQuery()

                ' The second set's row uses the same statement and parameter layout, filled from
                ' the second trio.
                cmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                cmd2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))

                cmd2.Parameters("user_name").Value = user_name
                cmd2.Parameters("date").Value = workout_date
                cmd2.Parameters("exercise").Value = thisexercise
                cmd2.Parameters("set_number").Value = Me.exSet2
                cmd2.Parameters("weight").Value = Me.exWeight2
                cmd2.Parameters("reps").Value = Me.exReps2

                cmd2.ExecuteNonQuery()

                ' The third set's row is the last insert; after it, control passes to Finally and
                ' then to the question.
                cmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                cmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))

                cmd3.Parameters("user_name").Value = user_name
                cmd3.Parameters("date").Value = workout_date
                cmd3.Parameters("exercise").Value = thisexercise
                cmd3.Parameters("set_number").Value = Me.exSet3
                cmd3.Parameters("weight").Value = Me.exWeight3
                cmd3.Parameters("reps").Value = Me.exReps3

                cmd3.ExecuteNonQuery()

            Catch myException As System.Data.SqlServerCe.SqlCeException
                ' Only SqlCeException is caught here. The engine's message is shown, saving is
                ' enabled again, and the method returns without asking the follow-up question.
                MsgBox("Your " + thisexercise + " sets could not be saved. " + myException.Message, MsgBoxStyle.Critical, "Workout Wizard")
                Me.savecounter = 0
                ' Finally still runs before Exit Sub returns, so an open connection is closed on
                ' this path too.
                Exit Sub

            Finally

                ' The state check covers failures before Open, when the connection object exists
                ' but was never opened.
                If thiscon.State = ConnectionState.Open Then
                    thiscon.Close()
                End If
            End Try


            ' Yes clears the sheet for more sets, No hides it, and Cancel leaves the entries on
            ' screen as they are.
            question = MsgBox("Your " + thisexercise + " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")

            'take action based on user's answer, the value of MsgBoxResult 
            'constants are 6 for yes 7 for no and  2 for cancel
            If question = MsgBoxResult.Yes Then   '6 = Yes

                ' Boxes and copies are reset together, so the next save starts from zeros instead
                ' of this save's values.
                Me.TextBox1.Text = ""
                Me.textbox1Value = 0

                Me.TextBox2.Text = ""
                Me.textbox2Value = 0

                Me.TextBox3.Text = ""
                Me.textbox3Value = 0

                Me.TextBox4b.Text = ""
                Me.textbox4bValue = 0

                Me.TextBox5.Text = ""
                Me.textbox5Value = 0

                Me.TextBox6.Text = ""
                Me.textbox6Value = 0

                Me.TextBox7b.Text = ""
                Me.textbox7bValue = 0

                Me.TextBox8.Text = ""
                Me.textbox8Value = 0

                Me.TextBox9.Text = ""
                Me.textbox9Value = 0

                ' Returns to the first box, ready for the next three sets.
                Me.TextBox1.Focus()

            ElseIf question = MsgBoxResult.No Then   '7 = No

                ' Hide keeps the form object and its fields alive, and the sheet is not closed.
                Me.Hide()

            End If




            ' Saving is enabled again for every answer once the rows are written.
            Me.savecounter = 0
        End If
    End Sub


End Class
