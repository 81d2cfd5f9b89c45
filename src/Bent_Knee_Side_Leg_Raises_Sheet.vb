' Records three sets of one exercise (each a set number, a weight and a rep count) into a local
' SQL Server Compact database. Ten picture-box keys add a digit to whichever of the nine text
' boxes has focus. A next key moves focus round the boxes, and a clear key empties one box or,
' pressed again, all of them. Each key keeps a matching Integer field in step with its box, and
' the save key reads those fields rather than the box text. Saving first makes sure the database
' file and table exist, then inserts one row per set; menu items open other forms kept in
' formTracker.
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Data.SqlServerCe
Imports system.Convert


''' <summary>
''' The save handler groups the boxes in threes: TextBox1 to TextBox3, TextBox4b to TextBox6 and
''' TextBox7b to TextBox9 give the set number, weight and reps of the first, second and third set.
''' </summary>
Public Class Bent_Knee_Side_Leg_Raises_Sheet

    ''' <summary>
    ''' Integer copies of the nine boxes, in the same order as the box names. They are written by
    ''' the digit keys, the clear key and the save handler's reset, not by the KeyPress filter. The
    ''' save handler copies them into the exSet, exWeight and exReps fields.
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
    ''' Clear-key state. 1 means the last clear press emptied the focused box, so the next clear
    ''' press empties all nine. Every digit press and every GotFocus on a box sets it back to 0.
    ''' </summary>
    Private clrcounter As Integer = 0
    ''' <summary>
    ''' Save guard: the save handler does its work only while this is 0, sets it to 1 before
    ''' starting, and puts it back to 0 after a failed insert and after the closing prompt.
    ''' </summary>
    Private savecounter As Integer = 0
    ''' <summary>
    ''' Values shared by all three rows of one save; the save handler sets them just before building
    ''' the inserts.
    ''' </summary>
    Private user_name As String
    Private workout_date As DateTime
    Private thisexercise As String
    ''' <summary>
    ''' Snapshot of the nine box values taken when a save starts, in set-1, set-2, set-3 order, so
    ''' every row carries the values as they stood at that moment.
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
    ''' Always shows a fresh WorkoutWizard. An instance already held in formTracker is closed and
    ''' its reference replaced by a new one, so the wizard opens in its initial state each time.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
            formTracker.frmWorkoutWizard.Show()
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
            formTracker.frmWorkoutWizard.Show()
        End If
    End Sub
    ''' <summary>
    ''' Creates the shaping form on first use and stores it in formTracker, so later calls show that
    ''' same instance again instead of building another.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub
    ''' <summary>
    ''' Same create-once pattern for the anatomy form: the stored instance is reused on every later
    ''' call.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub
    ''' <summary>
    ''' Same create-once pattern for the wts form, held in formTracker.frmwts.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub
    ''' <summary>
    ''' Same create-once pattern for the traininglogs form; Show runs on both the new and the reused
    ''' instance.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub
    ''' <summary>
    ''' Same create-once pattern for the exDemos form.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub
    ''' <summary>
    ''' Same create-once behaviour written as If/Else; both branches end by showing the one
    ''' musclegain instance stored in formTracker.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
            formTracker.frmMuscleGain.Show()
        Else : formTracker.frmMuscleGain.Show()
        End If

    End Sub
    ''' <summary>
    ''' Same create-once pattern for the Getting_Started form.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started
        End If
        formTracker.frmGetting_Started.Show()
    End Sub
    ''' <summary>
    ''' Same create-once pattern for the Faqs form.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs
        End If
        formTracker.frmFaqs.Show()
    End Sub
    ''' <summary>
    ''' Same create-once pattern for the Saving_and_Viewing_Workouts form.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub
    ''' <summary>
    ''' Focus matters here because every keypad handler writes only into the box that currently has
    ''' focus; with no box focused, a key press would change nothing.
    ''' </summary>
    Private Sub Bent_Knee_Side_Leg_Raises_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Puts the cursor in the first textbox.
        TextBox1.Focus()


    End Sub
    ''' <summary>
    ''' Creates the database file and its single workout table the first time it runs on a device.
    ''' When the file already exists it returns without opening anything. The path and table layout
    ''' must match what the save handler inserts into.
    ''' </summary>
    Private Sub CreateDatabase()
        Dim sce As SqlCeEngine
        Dim cn As SqlCeConnection
        Dim cmd As SqlCeCommand
        Dim sql As String


        ' The save handler builds its connection string from the same path literal, so the two
        ' must change together.
        Dim dbFilePath As String = "\My Documents\pww_dbase.sdf"

        ' Only the file's presence is tested, so an existing file is never altered here, whatever
        ' tables it holds.
        If File.Exists(dbFilePath) = False Then
            ' The engine only creates the empty file; it is disposed before a connection is opened
            ' on that file to add the table.
            sce = New SqlCeEngine("data source=" + dbFilePath)
            sce.CreateDatabase()
            sce.Dispose()
            cn = New SqlCeConnection("Data Source=" + dbFilePath)


            Try
                cn.Open()


                ' exercise_id is an identity starting at 0 and rising by 1, so rows get 0, 1, 2
                ' and so on without the inserts naming it. The nchar columns are fixed-length, so
                ' stored text is padded with spaces to 30 or 35 characters. Comment is never
                ' written by this form and stays null.
                sql = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"

                cmd = New SqlCeCommand(sql, cn)

                cmd.CommandType = CommandType.Text

                cmd.ExecuteNonQuery()


            Finally
                ' Runs whether or not CREATE TABLE succeeds, so the file is not left open; any
                ' exception still passes on to the caller.
                cn.Close()
            End Try


        End If


    End Sub

    ''' <summary>
    ''' Digit key 1. At most one box can have focus, so at most one of the nine blocks below does
    ''' anything. Both Click and DoubleClick are handled so two quick taps enter the digit twice.
    ''' clrcounter is reset so that after typing, the clear key starts again by emptying only the
    ''' focused box.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            ' Appending builds the number left to right: a box showing "12" becomes "121".
            TextBox1.Text = TextBox1.Text + "1"
            ' Caps entries at 10000: once the appended text passes that, the box restarts with the
            ' pressed digit alone. For example "1000" followed by 1 gives "10001", which is over
            ' the cap, so the box shows "1".
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "1"
            End If
            ' With digit-only text, the value here is at most 10000 or a single digit, so it
            ' always fits an Integer.
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "1"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "1"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "1"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "1"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "1"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "1"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Digit key 2: the same append, cap and copy steps as key 1, applied to whichever box has
    ''' focus.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "2"
            ' For example "10000" followed by 2 gives "100002", over the cap, so the box restarts
            ' at "2".
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "2"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "2"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "2"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "2"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "2"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "2"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Digit key 3: the same append, cap and copy steps as key 1.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "3"
            ' For example "999" followed by 3 gives "9993", under the cap, so it is kept and
            ' copied as 9993.
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "3"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "3"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "3"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "3"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "3"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "3"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Digit key 4: the same append, cap and copy steps as key 1.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "4"
            ' For example "1001" followed by 4 gives "10014", over the cap, so the box restarts at
            ' "4".
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "4"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "4"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "4"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "4"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "4"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "4"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Digit key 5: the same append, cap and copy steps as key 1.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            ' An empty box simply becomes "5", since appending to an empty string gives just the
            ' digit.
            TextBox1.Text = TextBox1.Text + "5"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "5"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "5"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "5"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "5"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "5"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "5"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Digit key 6: the same append, cap and copy steps as key 1.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "6"
            ' For example "1000" followed by 6 gives "10006", over the cap, so the box restarts at
            ' "6".
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "6"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "6"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "6"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "6"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "6"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "6"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Digit key 7: the same append, cap and copy steps as key 1.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "7"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "7"
            End If
            ' A leading zero stays in the text but not in the number: "0" followed by 7 shows "07"
            ' and stores 7.
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "7"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "7"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "7"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "7"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "7"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "7"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Digit key 8: the same append, cap and copy steps as key 1.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "8"
            ' For example "2500" followed by 8 gives "25008", over the cap, so the box restarts at
            ' "8".
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "8"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "8"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "8"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "8"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "8"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "8"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Digit key 9: the same append, cap and copy steps as key 1.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "9"
            ' For example "999" followed by 9 gives "9999", under the cap, so it is kept.
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "9"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "9"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "9"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "9"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "9"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "9"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Zero key: the same append, cap and copy steps as the other digits, with "0" as the digit.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "0"
            ' The test is strictly greater than, so "1000" followed by 0 gives "10000", which is
            ' kept; one more 0 gives "100000", and the box resets to "0".
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "0"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "0"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "0"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "0"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "0"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "0"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub
    ''' <summary>
    ''' Clear key. The first press empties only the focused box and arms clrcounter; a second press
    ''' with no digit or focus change in between empties all nine. Trace: press one clears the
    ''' focused box and sets the counter to 1. Press two clears every box and sets it to 0, then the
    ''' focused-box block sets it back to 1, so further presses keep clearing everything.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' Runs before the focused-box blocks so that, on a second press, the full clear happens
        ' first and the focused block then re-arms the counter.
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
        End If
        ' If no box has focus, none of these blocks run and clrcounter stays 0, so the next press
        ' can again empty one box only.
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
    ''' Moving focus into any box disarms the clear key, so the first clear press in the new box
    ''' empties only that box. The next key's Focus calls trigger these handlers too.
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
        ' The test compares character codes, so the only printable keys allowed are the ASCII
        ' digits 0 to 9. Setting Handled stops the box from showing anything else, so a decimal
        ' point, minus sign or letter cannot be typed.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Next key: moves focus one box along the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9, then from
    ''' TextBox9 back to TextBox1.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' The flag a limits each press to one move. Once an earlier block has moved focus, a later
        ' block could find its own box focused and move focus again, running down the whole list.
        Dim a As Integer = 0
        If TextBox1.Focused And a = 0 Then
            TextBox2.Focus()
            a = 1
        End If
        If TextBox2.Focused And a = 0 Then
            TextBox3.Focus()
            a = 1
        End If
        If TextBox3.Focused And a = 0 Then
            TextBox4b.Focus()
            a = 1
        End If
        If TextBox4b.Focused And a = 0 Then
            TextBox5.Focus()
            a = 1
        End If
        If TextBox5.Focused And a = 0 Then
            TextBox6.Focus()
            a = 1
        End If
        If TextBox6.Focused And a = 0 Then
            TextBox7b.Focus()
            a = 1
        End If
        If TextBox7b.Focused And a = 0 Then
            TextBox8.Focus()
            a = 1
        End If
        If TextBox8.Focused And a = 0 Then
            TextBox9.Focus()
            a = 1
        End If
        ' The last box wraps to the first, so repeated presses cycle through all nine.
        If TextBox9.Focused And a = 0 Then
            TextBox1.Focus()
            a = 1
        End If
    End Sub
    ''' <summary>
    ''' Save key. Ensures the database exists, snapshots the nine values, inserts three rows (one
    ''' per set) over one connection, then asks whether more sets follow. Only Click is handled
    ''' here, not DoubleClick as on the digit keys, so the second tap of a quick double tap does not
    ''' start another save.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        Dim result As MsgBoxResult
        Dim conn As SqlCeConnection


        ' After the first run this only checks that the file exists. It sits before the Try, so a
        ' failure while creating the database surfaces from this call rather than through the
        ' Catch below.
        CreateDatabase()
        If savecounter = 0 Then
            savecounter = 1
            ' Each trio of boxes becomes one row. For example boxes reading 1, 20, 12 / 2, 25, 10
            ' / 3, 30, 8 give rows with set_number 1, 2, 3, weight 20, 25, 30 and reps 12, 10, 8.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' Date.Today has a midnight time part, so every row saved on the same day gets the
            ' same date value, whatever the hour.
            workout_date = Date.Today()

            Dim date1 As Date = workout_date
            user_name = "xxx"

            thisexercise = "Bent-Knee Side Leg Raises"

            Dim dbFilePath As String = "\My Documents\pww_dbase.sdf"


            conn = Nothing
            Try

                ' One connection carries all three inserts: it is opened once, before the first
                ' ExecuteNonQuery, and closed in Finally.
                conn = New SqlCeConnection("Data Source =" + dbFilePath)
                Dim cmd As SqlCeCommand = conn.CreateCommand()
                Dim cmd4 As SqlCeCommand = conn.CreateCommand()
                Dim cmd5 As SqlCeCommand = conn.CreateCommand()

                ' The ? placeholders are bound by position, in the order the parameters are added;
                ' the names only let the following lines find each parameter to set its value. The
                ' order must match the column list: user_name, date, exercise, set_number, weight,
                ' reps.
                cmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " + _
                                  "Values (?,?,?,?,?,?)"

                ' Sizes 30 and 35 match the nchar widths in the table that CreateDatabase creates.
                cmd.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmd.Parameters("user_name").Value = user_name
                cmd.Parameters("date").Value = workout_date
                cmd.Parameters("exercise").Value = thisexercise
                cmd.Parameters("set_number").Value = exSet1
                cmd.Parameters("weight").Value = exWeight1
                cmd.Parameters("reps").Value = exReps1

                ' Opened only after the first command is fully built; the two later commands run
                ' on this same open connection.
                conn.Open()
                cmd.ExecuteNonQuery()

                ' Second set, built the same way from exSet2, exWeight2 and exReps2. Each set has
                ' its own command, so its parameter values do not overwrite the first set's.
                cmd4.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " + _
                                 "Values (?,?,?,?,?,?)"

                cmd4.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd4.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd4.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd4.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd4.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd4.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmd4.Parameters("user_name").Value = user_name
                cmd4.Parameters("date").Value = workout_date
                cmd4.Parameters("exercise").Value = thisexercise
                cmd4.Parameters("set_number").Value = exSet2
                cmd4.Parameters("weight").Value = exWeight2
                cmd4.Parameters("reps").Value = exReps2
                cmd4.ExecuteNonQuery()

                ' Third set, built the same way from exSet3, exWeight3 and exReps3.
                cmd5.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " + _
                                "Values (?,?,?,?,?,?)"

                cmd5.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd5.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd5.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd5.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd5.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd5.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmd5.Parameters("user_name").Value = user_name
                cmd5.Parameters("date").Value = workout_date
                cmd5.Parameters("exercise").Value = thisexercise
                cmd5.Parameters("set_number").Value = exSet3
                cmd5.Parameters("weight").Value = exWeight3
                cmd5.Parameters("reps").Value = exReps3

                ' No transaction wraps the three inserts, so rows already written stay in the
                ' table if a later insert fails; the failure message below covers that partial
                ' case.
                cmd5.ExecuteNonQuery()

            Catch sqlex As SqlCeException
                ' Only SqlCeException is caught here. The guard is cleared so the user can try
                ' again, and Exit Sub skips the success prompt; the Finally block still runs
                ' before the handler returns.
                MsgBox("Your " + thisexercise + " sets could not all be saved. " + sqlex.Message, MsgBoxStyle.Critical, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' Reached on success and on failure alike, so the file is released before any
                ' prompt is shown.
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If

            End Try


            ' Yes clears all boxes for three more sets, No hides the form, and Cancel leaves the
            ' form and its values as they are.
            result = MsgBox("Your " + thisexercise + " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If result = MsgBoxResult.Yes Then
                ' Both the text and the Integer copy are reset, so a later save does not reuse the
                ' sets just written.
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
                ' Focus returns to TextBox1 so the keypad writes into the first box straight away.
                TextBox1.Focus()
            End If
            If result = MsgBoxResult.No Then
                ' Hide keeps this instance and its field values alive rather than closing the
                ' form.
                Me.Hide()
            End If
            ' Cleared after every answer to the prompt, so the next click can save again.
            savecounter = 0
        End If
    End Sub
End Class
