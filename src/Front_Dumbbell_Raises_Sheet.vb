' Records up to three sets of one exercise. The user fills nine numeric boxes with an on-screen
' keypad, and the form saves them as three rows in a local SQL Server Compact database. Picture
' boxes act as the keys: ten of them append a digit to whichever box has focus, one moves focus to
' the next box, one clears, and one saves. Each keypad handler copies the focused box's number
' into a matching class-level integer, and the save handler builds its rows from those integers,
' not from the box text. The clear counter is shared by the digit, clear and focus handlers, so
' two clear clicks in a row widen the clear from one box to all nine.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Data.SqlServerCe
Imports System.IO

''' <summary>
''' The nine text boxes form three rows of set number, weight and reps, in that order, as the save
''' handler reads them; TextBox4b and TextBox7b start the second and third rows.
''' </summary>
Public Class Front_Dumbbell_Raises_Sheet

    ''' <summary>
    ''' Runs the message loop with a new instance of this form as the main window; Application.Run
    ''' returns only when that form closes.
    ''' </summary>
    Public Shared Sub Main()
        ' Constructing the form here runs InitializeComponent through the constructor before the
        ' loop starts.
        Application.Run(New Front_Dumbbell_Raises_Sheet())
    End Sub

    'declarations
    'textbox1Value needs to be declared at class level, remember the last value stored in it.
    Private textbox1Value As Integer
    'This variable is going to be used to remember if the user has cleared the value in the textbox or if there is a value in it.
    Private textbox2Value As Integer
    ''' <summary>
    ''' Like textbox1Value and textbox2Value, each of these holds the integer last written into its
    ''' box by a keypad or clear handler. A box never filled, or cleared, holds 0, and 0 is what
    ''' gets saved for it.
    ''' </summary>
    Private textbox3Value As Integer
    ''' <summary>
    ''' The b-suffixed fields track TextBox4b and TextBox7b, the set-number boxes of the second and
    ''' third rows.
    ''' </summary>
    Private textbox4bValue As Integer
    Private textbox5Value As Integer
    Private textbox6Value As Integer
    Private textbox7bValue As Integer
    Private textbox8Value As Integer
    Private textbox9Value As Integer
    'the user doesn't want to clear each value before entering a new value only in between different sets.
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while a save is being processed and back to 0 when it ends or fails; the insert
    ''' block in the save handler runs only while it is 0.
    ''' </summary>
    Private savecounter As Integer = 0

    'new workout record fields
    Private user_name As String
    ''' <summary>
    ''' Filled from Date.Today at save time, so the stored datetime carries the day with a midnight
    ''' time, and all three rows of one save share it.
    ''' </summary>
    Private workout_date As DateTime
    ''' <summary>
    ''' Holds the exercise name written into every row, sized to fit the nchar(35) column.
    ''' </summary>
    Private thisexercise As String
    ''' <summary>
    ''' The nine exSet, exWeight and exReps fields are snapshots of the box values taken when save
    ''' is clicked: boxes 1 to 3 feed set one, 4b to 6 feed set two, and 7b to 9 feed set three.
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
    ''' The designer-built controls exist only after InitializeComponent returns, so any setup that
    ''' touches the text boxes or picture boxes must come after that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, this one never reuses an existing wizard: a live one is
    ''' closed and replaced, so each click shows a freshly built WorkoutWizard.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        If formTracker.frmWorkoutWizard Is Nothing Then

            formTracker.frmWorkoutWizard = New WorkoutWizard()

        Else

            ' Closing the old instance first means only the newest wizard stays open, and
            ' formTracker then points at that one.
            formTracker.frmWorkoutWizard.Close()

            formTracker.frmWorkoutWizard = New WorkoutWizard()

        End If

        ' Show is non-modal, so this form stays usable while the wizard is open.
        formTracker.frmWorkoutWizard.Show()

    End Sub

    ''' <summary>
    ''' Opens the shared shaping form, creating it only on first use; later calls show the same
    ''' instance held in formTracker.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping()
        End If

        formTracker.frmshaping.Show()

    End Sub

    ''' <summary>
    ''' Same pattern as the shaping handler: the anatomy form is created once and kept in
    ''' formTracker for reuse.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy()
        End If

        formTracker.frmanatomy.Show()

    End Sub

    ''' <summary>
    ''' Reuses the wts form stored in formTracker, creating it only when the field is still Nothing.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts()
        End If

        formTracker.frmwts.Show()

    End Sub

    ''' <summary>
    ''' The training logs form is built once and shown again on later clicks.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs()
        End If

        formTracker.frmtraininglogs.Show()

    End Sub

    ''' <summary>
    ''' Creates the exDemos form on first use and shows the stored instance afterwards.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos()
        End If

        formTracker.frmexDemos.Show()

    End Sub

    ''' <summary>
    ''' Shows the shared musclegain form, creating it only when formTracker holds none yet.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain()
        End If

        formTracker.frmMuscleGain.Show()

    End Sub

    ''' <summary>
    ''' Creates the Getting_Started form on first use and keeps it in formTracker for later clicks.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started()
        End If

        formTracker.frmGetting_Started.Show()
    End Sub

    ''' <summary>
    ''' Shows the Faqs form held in formTracker, building it only once.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs()
        End If

        formTracker.frmFaqs.Show()
    End Sub

    ''' <summary>
    ''' The Saving_and_Viewing_Workouts form is built once and shown again on later clicks.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts()
        End If

        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

    ''' <summary>
    ''' Focus starts on TextBox1 so the first keypad press has a target; every digit handler checks
    ''' Focused, so with no box focused a press changes nothing but the clear counter.
    ''' </summary>
    Private Sub Front_Dumbbell_Raises_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Builds the database on first use. The save handler calls this on every click, and the file
    ''' check makes later calls return at once. Only the file's existence is tested, so the table is
    ''' created only in the same call that creates the file.
    ''' </summary>
    Private Sub CreateDatabase()
        'http://www.developer.com/lang/other/article.php/11087_3363471_2
        'Check for db file.  If it doesn't exist, create it and table
        If File.Exists("\My Documents\pww_dbase.sdf") Then
            ' An existing file is taken as a ready database; nothing below runs for it.
            Return
        End If

        'Create engine and database
        Dim en As New SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")

        ' The engine writes the new, empty .sdf file and is disposed before a separate connection
        ' opens that file to add the table.
        en.CreateDatabase()
        en.Dispose()

        'Create table
        Dim conn As New SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
        ' Open sits inside Try so the Finally close also covers a failure while opening.
        Try
            conn.Open()

            Dim sql As String
            ' exercise_id is filled by the engine, starting at 0 and rising by 1 per row. The
            ' nchar sizes 30 and 35 match the parameter sizes used by the save handler, and the
            ' save never supplies comment, so that column is left without a value.
            sql = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
                "user_name nchar(30),date datetime,exercise nchar(35)," & _
                "set_number int,weight int,reps int,comment nchar(255))"

            Dim comm As New SqlServerCe.SqlCeCommand(sql, conn)
            comm.CommandType = CommandType.Text
            ' CREATE TABLE returns no rows, so ExecuteNonQuery is used; a failure here propagates
            ' to the save handler after the connection is closed.
            comm.ExecuteNonQuery()

        Finally
            conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Keypad key 1: resets the clear counter, appends the digit to the focused box and stores the
    ''' box's number. If the result goes past 10000 the box restarts with just this digit; for
    ''' example, "1000" becomes "10001", which is over 10000, so the box shows "1" and stores 1. The
    ''' other digit keys repeat these steps with their own digit. The handler counts on the text box
    ''' keeping focus while the picture box is clicked.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        'set clrcounter to zero
        clrcounter = 0
        ' Only one control can hold focus, so at most one of the nine blocks below runs per click.
        If (TextBox1.Focused) Then
            'add digit to textbox1
            TextBox1.Text = TextBox1.Text + "1"

            'if the number is greater than 10000 then stop adding to it.
            If (CDbl(TextBox1.Text) > 10000.0) Then
                ' Restarting with the pressed digit, instead of dropping it, keeps every stored
                ' value between 0 and 10000.
                TextBox1.Text = "1"
            End If

            'store the textbox1 value
            textbox1Value = CInt(TextBox1.Text)

        End If

        ' From here down, the same three steps repeat for each remaining box, in the keypad's box
        ' order.
        If (TextBox2.Focused) Then

            TextBox2.Text = TextBox2.Text + "1"


            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "1"
            End If

            ' CDbl and CInt both succeed on this text because it holds only digits: the keypad
            ' appends one, and KeyPress rejects other typed characters, so the text is never empty
            ' at this point.
            textbox2Value = CInt(TextBox2.Text)
        End If

        If (TextBox3.Focused) Then

            TextBox3.Text = TextBox3.Text + "1"

            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "1"
            End If

            textbox3Value = CInt(TextBox3.Text)

        End If

        If (TextBox4b.Focused) Then

            TextBox4b.Text = TextBox4b.Text + "1"

            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "1"
            End If

            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "1"

            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "1"
            End If

            textbox5Value = CInt(TextBox5.Text)
        End If

        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "1"

            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "1"
            End If

            textbox6Value = CInt(TextBox6.Text)
        End If

        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "1"

            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "1"
            End If

            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "1"

            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "1"
            End If

            textbox8Value = CInt(TextBox8.Text)
        End If

        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "1"

            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "1"
            End If

            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Key 2, same steps as key 1; for example, "5000" becomes "50002", which is over 10000, so the
    ''' box restarts as "2" and stores 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick

        'set clrcounter to zero
        clrcounter = 0
        If (TextBox1.Focused) Then
            'add digit to textbox1
            TextBox1.Text = TextBox1.Text + "2"

            'if the number is greater than 10000 then stop adding to it.
            If (CDbl(TextBox1.Text) > 10000.0) Then
                TextBox1.Text = "2"
            End If

            'store the textbox1 value
            textbox1Value = CInt(TextBox1.Text)

        End If

        If (TextBox2.Focused) Then

            TextBox2.Text = TextBox2.Text + "2"


            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "2"
            End If

            textbox2Value = CInt(TextBox2.Text)

        End If

        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "2"

            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "2"
            End If

            textbox3Value = CInt(TextBox3.Text)

        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "2"

            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "2"
            End If

            textbox4bValue = CInt(TextBox4b.Text)

        End If

        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "2"

            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "2"
            End If

            textbox5Value = CInt(TextBox5.Text)
        End If

        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "2"

            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "2"
            End If

            textbox6Value = CInt(TextBox6.Text)
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "2"

            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "2"
            End If

            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "2"

            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "2"
            End If

            textbox8Value = CInt(TextBox8.Text)
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "2"

            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "2"
            End If

            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Key 3, same steps as key 1; an empty box becomes "3" and stores 3, since appending to an
    ''' empty string yields just the digit.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick

        'set clrcounter to zero
        clrcounter = 0
        If (TextBox1.Focused) Then
            'add digit to textbox1
            TextBox1.Text = TextBox1.Text + "3"

            'if the number is greater than 10000 then stop adding to it.
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "3"
            End If

            'store the textbox1 value
            textbox1Value = CInt(TextBox1.Text)

        End If

        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "3"

            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "3"
            End If

            textbox2Value = CInt(TextBox2.Text)

        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "3"

            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "3"
            End If

            textbox3Value = CInt(TextBox3.Text)

        End If

        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "3"

            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "3"
            End If

            textbox4bValue = CInt(TextBox4b.Text)

        End If

        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "3"

            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "3"
            End If

            textbox5Value = CInt(TextBox5.Text)
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "3"

            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "3"
            End If

            textbox6Value = CInt(TextBox6.Text)
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "3"

            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "3"
            End If

            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "3"

            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "3"
            End If

            textbox8Value = CInt(TextBox8.Text)
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "3"

            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "3"
            End If

            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Key 4, same steps as key 1; a box holding "0" becomes "04", which converts to 4 while the
    ''' text keeps the leading zero.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        'set clrcounter to zero
        clrcounter = 0
        If (TextBox1.Focused) Then
            'add digit to textbox1
            TextBox1.Text = TextBox1.Text + "4"

            'if the number is greater than 10000 then stop adding to it.
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "4"
            End If

            'store the textbox1 value
            textbox1Value = CInt(TextBox1.Text)

        End If

        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "4"

            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "4"
            End If

            textbox2Value = CInt(TextBox2.Text)

        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "4"

            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "4"
            End If

            textbox3Value = CInt(TextBox3.Text)

        End If

        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "4"

            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "4"
            End If

            textbox4bValue = CInt(TextBox4b.Text)

        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "4"

            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "4"
            End If

            textbox5Value = CInt(TextBox5.Text)
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "4"

            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "4"
            End If

            textbox6Value = CInt(TextBox6.Text)
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "4"

            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "4"
            End If

            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "4"

            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "4"
            End If

            textbox8Value = CInt(TextBox8.Text)
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "4"

            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "4"
            End If

            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Key 5, same steps as key 1; "999" becomes "9995", still under the limit, so it is kept and
    ''' stored as 9995.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick

        'set clrcounter to zero
        clrcounter = 0
        If (TextBox1.Focused) Then
            'add digit to textbox1
            TextBox1.Text = TextBox1.Text + "5"

            'if the number is greater than 10000 then stop adding to it.
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "5"
            End If

            'store the textbox1 value
            textbox1Value = CInt(TextBox1.Text)

        End If

        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "5"

            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "5"
            End If

            textbox2Value = CInt(TextBox2.Text)

        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "5"

            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "5"
            End If

            textbox3Value = CInt(TextBox3.Text)

        End If

        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "5"

            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "5"
            End If

            textbox4bValue = CInt(TextBox4b.Text)

        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "5"

            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "5"
            End If

            textbox5Value = CInt(TextBox5.Text)
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "5"

            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "5"
            End If

            textbox6Value = CInt(TextBox6.Text)
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "5"

            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "5"
            End If

            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "5"

            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "5"
            End If

            textbox8Value = CInt(TextBox8.Text)
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "5"

            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "5"
            End If

            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Key 6, same steps as key 1, with the existing comments left out.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "6"
            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "6"
            End If

            textbox1Value = CInt(TextBox1.Text)

        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "6"
            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "6"
            End If

            textbox2Value = CInt(TextBox2.Text)

        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "6"
            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "6"
            End If

            textbox3Value = CInt(TextBox3.Text)

        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "6"
            End If

            textbox4bValue = CInt(TextBox4b.Text)

        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "6"
            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "6"
            End If

            textbox5Value = CInt(TextBox5.Text)
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "6"
            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "6"
            End If

            textbox6Value = CInt(TextBox6.Text)
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "6"
            End If

            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "6"
            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "6"
            End If

            textbox8Value = CInt(TextBox8.Text)
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "6"
            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "6"
            End If

            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Key 7, same steps as key 1; "2000" becomes "20007", which is over 10000, so the box restarts
    ''' as "7".
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "7"

            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "7"
            End If

            textbox1Value = CInt(TextBox1.Text)

        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "7"

            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "7"
            End If

            textbox2Value = CInt(TextBox2.Text)

        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "7"

            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "7"
            End If

            textbox3Value = CInt(TextBox3.Text)

        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "7"

            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "7"
            End If

            textbox4bValue = CInt(TextBox4b.Text)

        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "7"

            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "7"
            End If

            textbox5Value = CInt(TextBox5.Text)
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "7"

            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "7"
            End If

            textbox6Value = CInt(TextBox6.Text)
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "7"

            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "7"
            End If

            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "7"

            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "7"
            End If

            textbox8Value = CInt(TextBox8.Text)
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "7"

            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "7"
            End If

            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Key 8, same steps as key 1; "10" becomes "108" and stores 108.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "8"

            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "8"
            End If

            textbox1Value = CInt(TextBox1.Text)

        End If

        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "8"

            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "8"
            End If

            textbox2Value = CInt(TextBox2.Text)

        End If

        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "8"

            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "8"
            End If

            textbox3Value = CInt(TextBox3.Text)

        End If

        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "8"

            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "8"
            End If

            textbox4bValue = CInt(TextBox4b.Text)

        End If

        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "8"

            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "8"
            End If

            textbox5Value = CInt(TextBox5.Text)

        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "8"

            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "8"
            End If

            textbox6Value = CInt(TextBox6.Text)

        End If

        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "8"

            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "8"
            End If

            textbox7bValue = CInt(TextBox7b.Text)

        End If

        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "8"

            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "8"
            End If

            textbox8Value = CInt(TextBox8.Text)
        End If

        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "8"

            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "8"
            End If

            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Key 9, same steps as key 1; "1234" becomes "12349", which is over 10000, so the box restarts
    ''' as "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "9"

            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "9"
            End If

            textbox1Value = CInt(TextBox1.Text)

        End If

        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "9"

            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "9"
            End If

            textbox2Value = CInt(TextBox2.Text)

        End If

        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "9"

            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "9"
            End If

            textbox3Value = CInt(TextBox3.Text)

        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "9"

            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "9"
            End If

            textbox4bValue = CInt(TextBox4b.Text)

        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "9"

            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "9"
            End If

            textbox5Value = CInt(TextBox5.Text)
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "9"

            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "9"
            End If

            textbox6Value = CInt(TextBox6.Text)
        End If
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "9"

            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "9"
            End If

            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "9"

            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "9"
            End If

            textbox8Value = CInt(TextBox8.Text)
        End If
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "9"

            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "9"
            End If

            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Key 0, same steps as key 1. The limit is inclusive: "1000" becomes "10000", which is not
    ''' greater than 10000, so it is kept; pressing 0 again gives "100000", and the box restarts as
    ''' "0" storing 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0

        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "0"

            If (CDbl(TextBox1.Text) > 10000) Then
                TextBox1.Text = "0"
            End If

            textbox1Value = CInt(TextBox1.Text)

        End If

        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "0"

            If (CDbl(TextBox2.Text) > 10000) Then
                TextBox2.Text = "0"
            End If

            textbox2Value = CInt(TextBox2.Text)

        End If

        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "0"

            If (CDbl(TextBox3.Text) > 10000) Then
                TextBox3.Text = "0"
            End If

            textbox3Value = CInt(TextBox3.Text)

        End If

        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "0"

            If (CDbl(TextBox4b.Text) > 10000) Then
                TextBox4b.Text = "0"
            End If

            textbox4bValue = CInt(TextBox4b.Text)

        End If

        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "0"

            If (CDbl(TextBox5.Text) > 10000) Then
                TextBox5.Text = "0"
            End If

            textbox5Value = CInt(TextBox5.Text)
        End If

        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "0"

            If (CDbl(TextBox6.Text) > 10000) Then
                TextBox6.Text = "0"
            End If

            textbox6Value = CInt(TextBox6.Text)
        End If

        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "0"

            If (CDbl(TextBox7b.Text) > 10000) Then
                TextBox7b.Text = "0"
            End If

            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "0"

            If (CDbl(TextBox8.Text) > 10000) Then
                TextBox8.Text = "0"
            End If

            textbox8Value = CInt(TextBox8.Text)
        End If

        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "0"

            If (CDbl(TextBox9.Text) > 10000) Then
                TextBox9.Text = "0"
            End If

            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' The clear-all check runs before the single-box checks, so one click cannot both set the
    ''' counter to 1 and use it. Digit presses and focus changes reset the counter, so only two
    ''' clear clicks in a row, with no key press or box change between them, reach the clear-all
    ''' branch.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        'to clear the entry in a textbox my user must click on the clear button twice and have the last text field they clicked on having focus()

        If (clrcounter = 1) Then

            'numbers have already been cleared
            'User has clicked twice on the clear button and we have focus()
            TextBox1.Text = ""
            'save it
            textbox1Value = 0

            ' Every box and its stored value is emptied here, not just the focused one.
            TextBox2.Text = ""
            'save it
            textbox2Value = 0

            TextBox3.Text = ""
            'save it
            textbox3Value = 0

            TextBox4b.Text = ""
            'save it
            textbox4bValue = 0

            TextBox5.Text = ""
            'save it
            textbox5Value = 0

            TextBox6.Text = ""
            'save it
            textbox6Value = 0

            TextBox7b.Text = ""
            'save it
            textbox7bValue = 0

            TextBox8.Text = ""
            'save it
            textbox8Value = 0

            ' TextBox9 is the last box; after it the counter reset and refocus return input to the
            ' first row.
            TextBox9.Text = ""
            'save it
            textbox9Value = 0

            'reset
            clrcounter = 0

            'give focus() to texbox1.
            TextBox1.Focus()

        End If

        ' After a clear-all, TextBox1 has just been given focus; if it took focus, this block also
        ' runs, so the counter ends at 1 and another clear click clears all nine boxes again.
        If (TextBox1.Focused) Then

            'first time clear has been clicked
            'clear the number
            TextBox1.Text = ""
            'zero out the variable
            textbox1Value = 0
            'set to this is the first time clearing has happened.
            clrcounter = 1

        End If

        ' Each of these blocks marks a first clear by setting the counter to 1; a further clear on
        ' the same box then reaches the clear-all branch above.
        If (TextBox2.Focused) Then

            'first time clear has been clicked
            'clear the number
            TextBox2.Text = ""
            'zero out the variable
            textbox2Value = 0
            'set to this is the first time clearing has happened.
            clrcounter = 1

        End If


        If (TextBox3.Focused) Then

            'first time clear has been clicked
            'clear the number
            TextBox3.Text = ""
            'zero out the variable
            textbox3Value = 0
            'set to this is the first time clearing has happened.
            clrcounter = 1

        End If

        If (TextBox4b.Focused) Then

            'first time clear has been clicked
            'clear the number
            TextBox4b.Text = ""
            'zero out the variable
            textbox4bValue = 0
            'set to this is the first time clearing has happened.
            clrcounter = 1

        End If

        If (TextBox5.Focused) Then

            'first time clear has been clicked
            'clear the number
            TextBox5.Text = ""
            'zero out the variable
            textbox5Value = 0
            'set to this is the first time clearing has happened.
            clrcounter = 1

        End If

        If (TextBox6.Focused) Then

            'first time clear has been clicked
            'clear the number
            TextBox6.Text = ""
            'zero out the variable
            textbox6Value = 0
            'set to this is the first time clearing has happened.
            clrcounter = 1

        End If
        If (TextBox7b.Focused) Then

            'first time clear has been clicked
            'clear the number
            TextBox7b.Text = ""
            'zero out the variable
            textbox7bValue = 0
            'set to this is the first time clearing has happened.
            clrcounter = 1

        End If
        If (TextBox8.Focused) Then

            'first time clear has been clicked
            'clear the number
            TextBox8.Text = ""
            'zero out the variable
            textbox8Value = 0
            'set to this is the first time clearing has happened.
            clrcounter = 1

        End If

        If (TextBox9.Focused) Then

            'first time clear has been clicked
            'clear the number
            TextBox9.Text = ""
            'zero out the variable
            textbox9Value = 0
            'set to this is the first time clearing has happened.
            clrcounter = 1

        End If
    End Sub

    ''' <summary>
    ''' Every box's GotFocus resets the counter. So a clear on one box followed by a clear on
    ''' another clears only the second box, because moving focus between the two clicks put the
    ''' counter back to 0.
    ''' </summary>
    Private Sub TextBox1_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        'set to we just started a new value for this textbox.
        clrcounter = 0
    End Sub

    Private Sub TextBox2_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        'set to we just started a new value for this textbox.
        clrcounter = 0

    End Sub
    Private Sub TextBox3_focued(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
        'set to we just started a new value for this textbox.
        clrcounter = 0

    End Sub
    Private Sub TextBox4b_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4b.GotFocus
        'set to we just started a new value for this textbox.
        clrcounter = 0

    End Sub
    Private Sub TextBox5_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.GotFocus
        'set to we just started a new value for this textbox.
        clrcounter = 0

    End Sub
    Private Sub TextBox6_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.GotFocus
        'set to we just started a new value for this textbox.
        clrcounter = 0

    End Sub
    Private Sub TextBox7b_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7b.GotFocus
        'set to we just started a new value for this textbox.
        clrcounter = 0

    End Sub
    Private Sub TextBox8_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.GotFocus
        'set to we just started a new value for this textbox.
        clrcounter = 0

    End Sub
    Private Sub TextBox9_focused(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus
        'set to we just started a new value for this textbox.
        clrcounter = 0

    End Sub

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Characters compare by code value, so only '0' to '9' pass the range test. Control
        ' characters such as backspace pass through the IsControl test, and every other key is
        ' marked handled and never reaches the box.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next-field key: moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and
    ''' wraps from 9 back to 1. Each move fires the target's GotFocus handler, which resets the
    ''' clear counter.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick

        ' Focus makes the next box Focused before the following If is tested, so without this flag
        ' one click would cascade through every later box. Starting from TextBox1, TextBox2 would
        ' gain focus and then pass its own check, and so on. The flag limits each click to one
        ' move.
        Dim foundfocus As Integer = 0

        'see which one currently has focus.
        If (TextBox1.Focused And foundfocus = 0) Then
            ' The And here evaluates both sides, but the result is the same as a short-circuit
            ' test since both are plain reads.
            TextBox2.Focus()
            foundfocus = 1

        End If

        If (TextBox2.Focused And foundfocus = 0) Then
            TextBox3.Focus()

            foundfocus = 1

        End If

        If (TextBox3.Focused And foundfocus = 0) Then
            TextBox4b.Focus()
            foundfocus = 1

        End If

        If (TextBox4b.Focused And foundfocus = 0) Then
            TextBox5.Focus()
            foundfocus = 1

        End If

        If (TextBox5.Focused And foundfocus = 0) Then
            TextBox6.Focus()
            foundfocus = 1

        End If

        If (TextBox6.Focused And foundfocus = 0) Then
            TextBox7b.Focus()
            foundfocus = 1

        End If

        If (TextBox7b.Focused And foundfocus = 0) Then
            TextBox8.Focus()
            foundfocus = 1

        End If

        If (TextBox8.Focused And foundfocus = 0) Then
            'set focus Focus() on the next one textbox9.
            TextBox9.Focus()
            foundfocus = 1

        End If

        ' With TextBox9 focused, only this last check matches and sends focus back to TextBox1;
        ' the earlier checks have already run, so the move does not chain on.
        If (TextBox9.Focused And foundfocus = 0) Then
            TextBox1.Focus()
            foundfocus = 1

        End If


    End Sub

    ''' <summary>
    ''' Save key. It makes sure the database exists, copies the nine stored values into three sets,
    ''' inserts one row per set, then asks whether more sets follow. Yes clears the boxes for new
    ''' entries, No hides the form, and Cancel leaves everything as it is; in each case the save
    ''' counter returns to 0.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        'first make sure database is there
        CreateDatabase()

        'see if it's the first time they have clicked save.
        If (savecounter = 0) Then
            'first time save has been clicked
            savecounter = 1
            ' Boxes are read in rows of three: set number, weight, reps. For example, boxes 1, 2
            ' and 3 holding 1, 20 and 12 give a row with set_number 1, weight 20 and reps 12.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            'second set
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            'third set
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' The date, user name and exercise are the same for all three rows written by one
            ' click.
            workout_date = Date.Today
            ' Every row from this form carries this same fixed user_name string.
            user_name = "xxx"
            'set to the exercise for this sheet.
            thisexercise = "Front Dumbbell Raises"

            ' Declared before Try so the Finally block can reach it to check its state.
            Dim conn As SqlCeConnection = Nothing

            Try

                conn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                ' All three commands are created on the one connection, so they share it once it
                ' is opened below.
                Dim cmd_first As SqlCeCommand = conn.CreateCommand()
                Dim cmd_second As SqlCeCommand = conn.CreateCommand()
                Dim cmd_third As SqlCeCommand = conn.CreateCommand()

                'for first set
                cmd_first.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The ? placeholders are positional, so parameters must be added in the same order
                ' as the column list; the names are used only for the value assignments below.
                ' Sizes 30 and 35 match the nchar columns of the table.
                cmd_first.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd_first.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd_first.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd_first.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd_first.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd_first.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                'set the parameters values
                cmd_first.Parameters("user_name").Value = user_name
                ' The values are set before the connection opens; nothing is sent until
                ' ExecuteNonQuery runs.
                cmd_first.Parameters("date").Value = workout_date
                cmd_first.Parameters("exercise").Value = thisexercise
                cmd_first.Parameters("set_number").Value = exSet1
                cmd_first.Parameters("weight").Value = exWeight1
                cmd_first.Parameters("reps").Value = exReps1

                'open the connection
                conn.Open()
                ' The connection is opened once, just before the first insert, and the second and
                ' third inserts reuse it without reopening. Each ExecuteNonQuery adds one row.
                cmd_first.ExecuteNonQuery()
                'kick off query (saves data)

                'for second set
                cmd_second.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The second command repeats the first one's parameter list and order, since each
                ' command keeps its own collection.
                cmd_second.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd_second.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd_second.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd_second.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd_second.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd_second.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                'set the parameters values
                cmd_second.Parameters("user_name").Value = user_name
                cmd_second.Parameters("date").Value = workout_date
                cmd_second.Parameters("exercise").Value = thisexercise
                cmd_second.Parameters("set_number").Value = exSet2
                cmd_second.Parameters("weight").Value = exWeight2
                cmd_second.Parameters("reps").Value = exReps2

                ' Rows are written in set order, so if this insert fails, the first set's row is
                ' already in the table and the third insert never runs.
                cmd_second.ExecuteNonQuery()
                'kick off query (saves data)

                'for third set
                cmd_third.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                ' The third set's parameters are built the same way; rows with all-zero values are
                ' inserted too when those boxes were left empty.
                cmd_third.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd_third.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd_third.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd_third.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd_third.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd_third.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                'set the parameters values
                cmd_third.Parameters("user_name").Value = user_name
                cmd_third.Parameters("date").Value = workout_date
                cmd_third.Parameters("exercise").Value = thisexercise
                cmd_third.Parameters("set_number").Value = exSet3
                cmd_third.Parameters("weight").Value = exWeight3
                cmd_third.Parameters("reps").Value = exReps3

                ' A successful third insert completes the save; control then passes through
                ' Finally to the prompt below.
                cmd_third.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' Resetting savecounter before Return lets the user press save again after a
                ' failure; only SqlCeException is caught here, so other exceptions leave this
                ' handler unhandled.
                MsgBox("Your " + thisexercise + " sets could not be saved. " + ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Return

            Finally
                ' This closes the connection whether or not an insert failed. A SqlCeException
                ' is reported above and ends the save, so the saved prompt below does not appear
                ' and the entries stay in their boxes.
                If conn.State = ConnectionState.Open Then conn.Close()

            End Try

            'after data save prompt for another set to be added.
            Dim response As MsgBoxResult = MsgBox("Your " + thisexercise + " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            ' Yes clears all nine boxes and their stored values and returns focus to TextBox1,
            ' ready for the next sets of the same exercise.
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

                ' Focusing TextBox1 fires its GotFocus handler, so the clear counter also starts
                ' from 0.
                TextBox1.Focus()

            End If
            'hide the form
            If (response = MsgBoxResult.No) Then
                ' Hide only makes the form invisible, so its box text and stored values remain if
                ' it is shown again.
                Me.Hide()
            End If

            ' Reached after Yes, No and Cancel alike; after Cancel the entries stay in the boxes,
            ' and pressing save again inserts them as new rows.
            savecounter = 0

        End If

    End Sub


End Class
