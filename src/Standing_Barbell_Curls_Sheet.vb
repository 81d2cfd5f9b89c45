' A data-entry sheet for one exercise. Nine text boxes hold the set number, weight and reps for
' three rows, and picture boxes act as an on-screen keypad with digit, clear, tab and save keys.
' Each digit tap appends to whichever box has focus and stores the parsed number in a matching
' Integer field. The save tap copies those nine fields into three rows of a SQL Server Compact
' table, first creating the database file and table if the file is absent. Because saving reads
' the fields and not the box text, a value reaches the database only as last set by the keypad or
' clear handlers. Two counters carry state between handlers: clrcounter turns a second consecutive
' clear tap into clear-all, and savecounter skips the save body while a save is already under way.
Imports System.Data.SqlServerCe
Imports System.IO
''' <summary>
''' Holds the sheet's entry state in private fields, while the controls it reads (TextBox1 to
''' TextBox9 with 4b and 7b, and PictureBox1 to PictureBox13) are created by InitializeComponent.
''' </summary>
Public Class Standing_Barbell_Curls_Sheet
    ''' <summary>
    ''' Cached numeric value of each box, kept in step by the keypad and clear handlers and zeroed
    ''' on clear. The save handler maps boxes 1, 2 and 3 to row one's set, weight and reps, 4b, 5
    ''' and 6 to row two, and 7b, 8 and 9 to row three.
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
    ''' Zero normally, and one right after the clear key emptied the focused box, so that the next
    ''' clear tap empties all nine. Any digit tap or any box gaining focus puts it back to zero.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' Set to one at the start of a save and back to zero when the save ends or fails with an
    ''' SqlCeException; while it is one the save body is skipped.
    ''' </summary>
    Private savecounter As Integer = 0
    ''' <summary>
    ''' Values shared by all three inserted rows, assigned afresh at the start of every save before
    ''' the commands read them.
    ''' </summary>
    Private user_name As String
    Private workout_date As Date
    Private thisexercise As String
    ''' <summary>
    ''' Snapshot of the nine cached box values taken at save time, one Set, Weight and Reps triple
    ''' per row, which the three insert commands bind as parameters.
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
        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Entry point: runs the message loop with a new sheet as the main form, so when the program
    ''' starts this way, closing this sheet ends the loop.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Standing_Barbell_Curls_Sheet())

    End Sub

    ''' <summary>
    ''' Unlike the other menu items, this one never reuses an existing wizard: any open instance is
    ''' closed and a fresh WorkoutWizard is built, so the wizard always opens in its initial state.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            ' Close disposes a modeless form, which is why a new instance must be constructed
            ' before Show is called.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Lazily creates the shaping form the first time the reference is Nothing. Later calls show
    ''' that same instance with whatever state it kept.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub

    ''' <summary>
    ''' Same create-once-then-show pattern as MenuItem4_Click, applied to frmanatomy.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()
    End Sub

    ''' <summary>
    ''' Same create-once-then-show pattern, applied to frmwts.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then
            frmwts = New wts
        End If
        frmwts.Show()
    End Sub

    ''' <summary>
    ''' Same create-once-then-show pattern, applied to frmtraininglogs.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()
    End Sub

    ''' <summary>
    ''' Same create-once-then-show pattern, applied to frmexDemos.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub

    ''' <summary>
    ''' Same create-once-then-show pattern, applied to frmMuscleGain, which holds a musclegain
    ''' instance.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' Same create-once-then-show pattern, applied to frmGetting_Started.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmGetting_Started Is Nothing Then
            frmGetting_Started = New Getting_Started
        End If
        frmGetting_Started.Show()
    End Sub

    ''' <summary>
    ''' Same create-once-then-show pattern, applied to frmFaqs.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmFaqs Is Nothing Then
            frmFaqs = New Faqs
        End If
        frmFaqs.Show()
    End Sub

    ''' <summary>
    ''' Same create-once-then-show pattern, applied to frmSaving_and_Viewing_Workouts.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmSaving_and_Viewing_Workouts Is Nothing Then
            frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        frmSaving_and_Viewing_Workouts.Show()
    End Sub


    ''' <summary>
    ''' Focus starts on the first box so that keypad taps fill row one's set number without the user
    ''' picking a box first; every keypad handler acts only on the focused box.
    ''' </summary>
    Private Sub Standing_Barbell_Curls_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Makes sure the database file and its table exist before the save handler inserts rows. Only
    ''' the file path is checked: if the file is present, nothing is created and the table is taken
    ''' to be there, so a file lacking Workout_ppc makes the later inserts raise an SqlCeException.
    ''' </summary>
    Private Sub CreateDatabase()
        Dim check As String = "\My Documents\pww_dbase.sdf"
        If File.Exists(check) = False Then
            Dim cn As SqlCeConnection
            Dim sqlcreate As String
            ' SqlCeEngine.CreateDatabase writes a new empty database at this path and throws if a
            ' file is already there, a case the File.Exists test above rules out.
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            'Create DataBase here.
            Try
                engine.CreateDatabase()
            Finally
                ' The engine is disposed even when CreateDatabase throws. The exception still
                ' leaves CreateDatabase and the save handler, because the call to CreateDatabase
                ' sits outside the save handler's Try.
                engine.Dispose()
            End Try
            ' A separate connection to the new file is needed to run the CREATE TABLE statement.
            cn = New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            cn.Open()
            Try

                ' IDENTITY(0,1) numbers rows from 0 upward in steps of 1, so the first saved set
                ' gets exercise_id 0 and the next gets 1. The save handler never fills the comment
                ' column, so it stays NULL. The nchar columns are fixed-length, so stored names
                ' are padded with spaces to 30 and 35 characters.
                sqlcreate = "CREATE TABLE Workout_ppc (exercise_id int " _
                              + "IDENTITY(0,1) Primary Key NOT NULL," _
                              + "user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"

                Dim cmd = New SqlCeCommand(sqlcreate, cn)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()
            Finally
                ' The connection closes whether or not CREATE TABLE succeeded. If it failed, the
                ' file exists without the table, and the next call skips creation because
                ' File.Exists is now true.
                cn.Close()
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Keypad key 1: appends the digit to whichever of the nine boxes has focus, then caches that
    ''' box's number in its field. The handler relies on the tap leaving focus in the text box; with
    ''' no box focused, nothing changes. Because DoubleClick is handled too, the second tap of a
    ''' quick double tap also enters a digit.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit tap cancels a pending clear-all, so clearing a box, entering digits and pressing
        ' clear again empties only the focused box.
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "1"
            ' Caps each entry at 10000: if appending pushes the value above it, the box restarts
            ' with just the new digit. For example, "1000" plus 1 is "10001", which exceeds 10000,
            ' so the box shows "1". Converting to Double lets a long digit string typed straight
            ' into the box convert without overflow and then hit the cap.
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "1"
            End If
            ' After the cap the text is a whole number no larger than 10000, so CInt gives the
            ' exact value, and this field is what the save handler later reads.
            textbox1Value = CInt(TextBox1.Text)
        End If
        ' Each box is tested in its own If rather than ElseIf, but only one control holds focus at
        ' a time, so at most one box changes per tap.
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "1"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "1"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "1"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "1"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "1"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "1"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Keypad key 2: the same append, cap and cache steps as PictureBox1_Clicked, with 2 as both
    ''' the appended digit and the restart value when the cap is passed.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
            ' For example, "5000" plus 2 gives "50002", which is above 10000, so the box restarts
            ' as "2" and the field becomes 2; "999" plus 2 gives "9992", which is kept.
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "2"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "2"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "2"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "2"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "2"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "2"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 3: the same append, cap and cache steps as PictureBox1_Clicked, with 3 as the
    ''' appended digit and the restart value.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
            ' For example, "2000" plus 3 is "20003", which passes the cap and restarts as "3"; an
            ' empty box plus 3 is simply "3".
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "3"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "3"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "3"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "3"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "3"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "3"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 4: the same append, cap and cache steps as PictureBox1_Clicked, with 4 as the
    ''' appended digit and the restart value.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "4"
            ' For example, "1000" plus 4 is "10004", just over 10000, so the box restarts as "4";
            ' "100" plus 4 is "1004", which is kept.
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "4"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "4"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "4"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "4"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "4"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "4"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 5: the same append, cap and cache steps as PictureBox1_Clicked, with 5 as the
    ''' appended digit and the restart value.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "5"
            ' For example, a weight of "135" becomes "1355" and is kept, while "1355" plus 5 is
            ' "13555", above the cap, and restarts as "5".
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "5"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "5"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "5"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "5"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "5"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "5"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 6: the same append, cap and cache steps as PictureBox1_Clicked, with 6 as the
    ''' appended digit and the restart value.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "6"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "6"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "6"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "6"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "6"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "6"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "6"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 7: the same append, cap and cache steps as PictureBox1_Clicked, with 7 as the
    ''' appended digit and the restart value.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "7"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "7"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "7"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "7"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "7"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "7"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "7"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 8: the same append, cap and cache steps as PictureBox1_Clicked, with 8 as the
    ''' appended digit and the restart value.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "8"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "8"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "8"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "8"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "8"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "8"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "8"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 9: the same append, cap and cache steps as PictureBox1_Clicked, with 9 as the
    ''' appended digit and the restart value.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "9"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "9"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "9"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "9"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "9"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "9"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "9"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad key 0: the same append, cap and cache steps as PictureBox1_Clicked. Appending 0 to an
    ''' empty box gives "0", and further zeros give "00" and "000", all of which parse to 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "0"
            ' When the cap is passed, the box restarts as "0". For example, "1001" plus 0 is
            ' "10010", above 10000, so the box reads "0" and its field is 0, while "1000" plus 0
            ' is exactly "10000" and is kept.
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "0"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "0"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "0"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "0"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "0"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "0"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Clear key with two stages: the first tap empties only the focused box and arms clrcounter,
    ''' and a second tap with no digit or focus change in between empties all nine boxes. Each box's
    ''' field is zeroed together with its text, so the save handler sees 0 for every cleared box.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' Second-stage clear: runs only when the previous action was a clear tap, and resets all
        ' nine boxes and fields before the first-stage checks below.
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
            ' Moving focus to TextBox1 raises its GotFocus handler, which zeroes clrcounter. If
            ' TextBox1 then reports focus, the first-stage check below also runs: it empties the
            ' already-empty box and sets clrcounter to 1, so one more tap clears all boxes again.
            TextBox1.Focus()
        End If
        ' First-stage clear: empties only the focused box and sets clrcounter to 1, so the next
        ' clear tap becomes clear-all.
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
    ''' Each of the nine GotFocus handlers cancels a pending clear-all, so after switching boxes, a
    ''' clear tap empties only the newly focused box instead of all of them.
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
        ' Chars compare by code point, so only '0' through '9' fall inside the range, and setting
        ' Handled drops any other key before it reaches the box. For example, '.', '-' or a letter
        ' is discarded, while backspace passes as a control character. Digits typed this way
        ' change only the text, not the cached field.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Tab key: moves focus to the next box in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and wraps from
    ''' 9 back to 1. Each move raises the new box's GotFocus handler, which also cancels a pending
    ''' clear-all.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' tabcount stops the chain after one move. Without it, focusing TextBox2 from TextBox1
        ' would make the next If see TextBox2 focused and step again, running on to TextBox9 in a
        ' single tap.
        Dim tabcount As Integer = 0
        If TextBox1.Focused = True And tabcount = 0 Then
            TextBox2.Focus()
            tabcount = 1
        End If
        If TextBox2.Focused = True And tabcount = 0 Then
            TextBox3.Focus()
            tabcount = 1
        End If
        If TextBox3.Focused = True And tabcount = 0 Then
            TextBox4b.Focus()
            tabcount = 1
        End If
        If TextBox4b.Focused = True And tabcount = 0 Then
            TextBox5.Focus()
            tabcount = 1
        End If
        If TextBox5.Focused = True And tabcount = 0 Then
            TextBox6.Focus()
            tabcount = 1
        End If
        If TextBox6.Focused = True And tabcount = 0 Then
            TextBox7b.Focus()
            tabcount = 1
        End If
        If TextBox7b.Focused = True And tabcount = 0 Then
            TextBox8.Focus()
            tabcount = 1
        End If
        If TextBox8.Focused = True And tabcount = 0 Then
            TextBox9.Focus()
            tabcount = 1
        End If

        ' Wraps to the first box. This check can fire only when TextBox9 was already focused at
        ' the start, because reaching TextBox9 from TextBox8 has set tabcount to 1.
        If TextBox9.Focused = True And tabcount = 0 Then
            TextBox1.Focus()
            tabcount = 1
        End If
    End Sub
    ''' <summary>
    ''' Save key: makes sure the database exists, writes three rows from the cached box values, then
    ''' asks whether more sets follow. Only Click is handled here, not DoubleClick, so a double tap
    ''' does not start a second save.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        'The user clicks the save icon to save his/her exercise worksheet. 
        'The following routine checks to see if the PWW database exists,
        'if not it creates it. By default it creates a database file called
        'pww_dbase.sdf.
        CreateDatabase()


        ' Guards the body so it runs only while no save is in progress. The guard is set before
        ' any work and cleared both on the SqlCeException path and at the normal end.
        If savecounter = 0 Then
            savecounter = 1
            Dim retVal As MsgBoxResult
            'the lines below retrieve all of the data from the 3 sets 
            'and assign it to the variables that will pass the data to the database
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            ' Row two comes from boxes 4b, 5 and 6 and row three from 7b, 8 and 9. A box never
            ' filled through the keypad keeps its field at 0 and is saved as 0.
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            'Here we take the current date as the workout date.
            workout_date = System.DateTime.Today()
            Dim newdate As Date = workout_date
            'the user_name at the moment is a fixed value of xxx.
            'ultimately we need to make it so it retrieves and individual user's
            'name from a database oand adds it automatically
            user_name = "xxx"
            'Here we assign the name of the current exercise to
            'a variable for data insertion later
            thisexercise = "Standing Barbell Curls"
            ' Declared as Nothing outside the Try so that the Finally block can test and close it.
            Dim connection As SqlCeConnection = Nothing
            Try
                ' Uses the same file path as CreateDatabase. The connection is opened later, just
                ' before the first insert, and all three commands share it.
                connection = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' One command per row, all created from the same connection, so each runs on it
                ' once it is open.
                Dim insertcommand As SqlCeCommand = connection.CreateCommand()
                Dim insertcommand2 As SqlCeCommand = connection.CreateCommand()
                Dim insertcommand3 As SqlCeCommand = connection.CreateCommand()

                ' SQL Server Compact binds '?' placeholders by position, so the order of the
                ' Parameters.Add calls must match the column list: user_name, date, exercise,
                ' set_number, weight, reps. The parameter names serve only to look each one up
                ' when its value is set.
                insertcommand.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' Sizes 30 and 35 match the nchar widths in the CREATE TABLE, which fits the
                ' 22-character exercise name and the user name.
                insertcommand.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                insertcommand.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insertcommand.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                insertcommand.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insertcommand.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insertcommand.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                insertcommand.Parameters("user_name").Value = user_name
                ' DateTime.Today carries midnight of the current day, so every set saved on the
                ' same day gets the same date value.
                insertcommand.Parameters("date").Value = workout_date
                insertcommand.Parameters("exercise").Value = thisexercise
                insertcommand.Parameters("set_number").Value = exSet1
                insertcommand.Parameters("weight").Value = exWeight1
                insertcommand.Parameters("reps").Value = exReps1
                ' Opened only here, after the first command is fully built; the second and third
                ' commands run on this same open connection.
                connection.Open()
                ' Each ExecuteNonQuery stores one row by itself, with no transaction around the
                ' three. If a later insert throws, the rows already written stay in the table even
                ' though the user is told the sets could not be saved.
                insertcommand.ExecuteNonQuery()


                ' Second row: the same statement and parameter layout, carrying the set, weight
                ' and reps cached from boxes 4b, 5 and 6.
                insertcommand2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                insertcommand2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                insertcommand2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insertcommand2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                insertcommand2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insertcommand2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insertcommand2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                insertcommand2.Parameters("user_name").Value = user_name
                insertcommand2.Parameters("date").Value = workout_date
                insertcommand2.Parameters("exercise").Value = thisexercise
                insertcommand2.Parameters("set_number").Value = exSet2
                insertcommand2.Parameters("weight").Value = exWeight2
                insertcommand2.Parameters("reps").Value = exReps2
                insertcommand2.ExecuteNonQuery()

                ' Third row: the same layout again, with the values cached from boxes 7b, 8 and 9.
                insertcommand3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                insertcommand3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                insertcommand3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insertcommand3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                insertcommand3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insertcommand3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insertcommand3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                insertcommand3.Parameters("user_name").Value = user_name
                insertcommand3.Parameters("date").Value = workout_date
                insertcommand3.Parameters("exercise").Value = thisexercise
                insertcommand3.Parameters("set_number").Value = exSet3
                insertcommand3.Parameters("weight").Value = exWeight3
                insertcommand3.Parameters("reps").Value = exReps3
                insertcommand3.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' Any SqlCeException from opening or inserting is reported with its message, and
                ' the boxes keep their entries so the user can tap save again.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                ' Clearing the guard before leaving lets the next save tap try again. Exit Sub
                ' skips the follow-up prompt, while Finally still closes the connection.
                savecounter = 0
                Exit Sub
            Finally
                ' Closes only a connection that actually reached the Open state.
                If connection.State = ConnectionState.Open Then
                    connection.Close()
                End If
            End Try

            ' Yes clears the sheet for another three sets, No hides the form, and Cancel leaves
            ' the saved values on screen, where saving again inserts the same three rows once
            ' more.
            retVal = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            ' Boxes and fields are reset together so the next save cannot pick up old values, and
            ' focus returns to the first box for keypad entry.
            If retVal = MsgBoxResult.Yes Then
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
            If retVal = MsgBoxResult.No Then
                ' Hide keeps this instance and its field values in memory rather than closing it.
                Me.Hide()
            End If
            ' Reached after every save that did not throw, whatever the answer, which re-enables
            ' the save key.
            savecounter = 0
        End If
    End Sub

End Class
