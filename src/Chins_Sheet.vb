' Records three sets of an exercise named Chins, each as a set number, a weight and a rep count,
' in a local SQL Server Compact database. Ten picture-box keys append a digit to whichever of the
' nine text boxes has focus and copy the result into a matching integer field, restarting the box
' at that digit when the value would pass 10000. A next key moves focus box by box, and a clear
' key empties one box or, on a second press in a row, all nine. The save key makes sure the
' database file and table exist, copies the nine fields into per-set fields and inserts one row
' per set over one connection, then asks whether more sets follow. The counters clrcounter and
' savecounter carry state between taps, and menu items open other forms through slots in
' formTracker.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

''' <summary>
''' Each instance starts with empty boxes and both counters at 0; the state that links the handlers
''' lives in the instance fields below, while other forms are reached only through formTracker.
''' </summary>
Public Class Chins_Sheet

    ''' <summary>
    ''' Integer copies of the nine boxes in screen order: TextBox1 to TextBox3 hold the first set's
    ''' set number, weight and reps, TextBox4b to TextBox6 the second set, and TextBox7b to TextBox9
    ''' the third. The handlers here write them only from the digit keys, the clear key and the save
    ''' dialog, and the save reads them rather than the box text, so each stays 0 until a digit key
    ''' fills it.
    ''' </summary>
    Dim textbox1Value, textbox2Value, textbox3Value, textbox4bValue, textbox5Value, textbox6Value, textbox7bValue, _
        textbox8Value, textbox9Value As Integer
    ''' <summary>
    ''' 1 means the clear key has just emptied the focused box and no digit or focus change has
    ''' happened since; a further clear press then empties all nine boxes. Every digit key and every
    ''' box's GotFocus handler put it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Re-entry guard for the save key: it is 1 from the start of a save until the user answers the
    ''' follow-up dialog or the insert fails, and a tap arriving while it is 1 does nothing.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' Row values shared by the three inserts; the save handler sets them just before building its
    ''' commands, so they carry nothing between saves that matters.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As Date
    Dim thisexercise As String
    ''' <summary>
    ''' Per-set copies taken from the nine integer fields at the start of a save, bound to the
    ''' set_number, weight and reps parameters of the first, second and third insert.
    ''' </summary>
    Dim exSet1, exSet2, exSet3 As Integer
    Dim exWeight1, exWeight2, exWeight3 As Integer
    Dim exReps1, exReps2, exReps3 As Integer

    ''' <summary>
    ''' InitializeComponent creates the text boxes, picture boxes and menu items that every handler
    ''' here refers to, so it must run before the form is shown.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Entry point that makes this form the application's main window; Application.Run returns once
    ''' this instance is closed, while hiding it keeps the message loop running.
    ''' </summary>
    Shared Sub Main()
        Application.Run(New Chins_Sheet)
    End Sub

    ''' <summary>
    ''' Any tracked wizard form is closed, and a new instance is always created before
    ''' being shown, so Home opens it in its initial state.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Unlike the other menu handlers, which reuse the instance in their formTracker slot, this
        ' one discards the stored wizard, so any state left in the previous window is lost.
        If Not formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard.Close()
        End If
        formTracker.frmWorkoutWizard = New WorkoutWizard

        formTracker.frmWorkoutWizard.Show()

    End Sub

    ''' <summary>
    ''' Creates the form only when its formTracker slot is empty and otherwise shows the stored
    ''' instance, so it reappears with whatever state it had. The handlers that follow use the same
    ''' pattern, each with its own slot and form type.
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

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If

        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

    ''' <summary>
    ''' Focus must be in a box for the keypad to work, because every digit and next-key handler acts
    ''' only on the box whose Focused is True; starting in TextBox1 sends the first tap to the first
    ''' set's set number.
    ''' </summary>
    Private Sub Chins_Sheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TextBox1.Focus()

    End Sub

    ''' <summary>
    ''' Makes sure the database file and its Workout_ppc table exist before an insert; when the file
    ''' is already there it returns without opening anything.
    ''' </summary>
    Private Sub CreateDatabase()
        ' Only the file is checked, so the table is created solely in the same call that creates
        ' the file; an existing file without the table is left as it is.
        If Not File.Exists("\My Documents\pww_dbase.sdf") Then ' If Database file does not exist, so create
            ' SqlCeEngine.CreateDatabase writes a new, empty database file at the path named in
            ' the connection string.
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            ' The engine is disposed as soon as the file exists; only the connection below is
            ' needed to add the table.
            engine.Dispose()
            Dim cnConnection As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")

            Try
                cnConnection.Open()

                ' IDENTITY(0,1) numbers exercise_id from 0 in steps of 1, so the first saved set
                ' gets id 0 and the next 1. The save supplies every other column except comment,
                ' which therefore stays NULL; the nchar lengths 30 and 35 match the parameter
                ' sizes used there.
                Dim strSQL As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim cmd As SqlCeCommand = New SqlCeCommand(strSQL, cnConnection)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()

            Finally
                ' Runs even when CREATE TABLE throws; the exception still leaves the method, and
                ' because the file now exists a later call will not try to create the table again.
                cnConnection.Close()
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Keypad key for digit 1. The nine If blocks below are identical apart from the box: the
    ''' focused box gets the digit appended, is capped, and its integer field is refreshed. Handling
    ''' DoubleClick as well means a quick second tap reported as a double-click still adds a digit.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick

        ' A digit entry ends a pending two-step clear, so the next clear press empties only one
        ' box again.
        clrcounter = 0

        ' At most one control holds focus at a time, so at most one of these blocks changes
        ' anything; with no box focused the key has no effect beyond the reset above.
        If TextBox1.Focused = True Then
            ' String & Integer concatenates text: "12" & 1 gives "121", and an empty box gives
            ' "1".
            TextBox1.Text = TextBox1.Text & 1
            ' Parsing as Double lets even a long typed-in number be compared without Integer
            ' overflow. Any result above 10000 restarts the box at this single digit: "5000" & 1
            ' gives "50001", so the text becomes "1".
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = ("1")
            End If
            ' By this point the text is a number no larger than 10000, so it fits Integer; "999"
            ' followed by 1 stores 9991.
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 1
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = ("1")
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 1
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = ("1")
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If

        ' TextBox4b begins the second set, so its field is later saved as that set's set number.
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 1
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = ("1")
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 1
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = ("1")
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 1
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = ("1")
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If

        ' TextBox7b begins the third set; its field becomes the third insert's set number.
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 1
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = ("1")
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 1
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = ("1")
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If

        ' TextBox9 is the last box, holding the third set's reps.
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 1
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = ("1")
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If


    End Sub
    ''' <summary>
    ''' Key for digit 2, following the same append, cap and store steps as the 1 key. With "5000" in
    ''' the box, "50002" is over 10000, so the box restarts at "2" and its field at 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick

        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 2
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = ("2")
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 2
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = ("2")
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 2
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = ("2")
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 2
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = ("2")
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 2
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = ("2")
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 2
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = ("2")
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 2
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = ("2")
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 2
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = ("2")
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 2
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = ("2")
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If


    End Sub


    ''' <summary>
    ''' Key for digit 3. A box holding "333" becomes "3333", which is under the cap, so the field
    ''' stores 3333.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick

        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 3
            ' The cap test runs before the Integer conversion, so an oversized string is replaced
            ' before it ever reaches CType to Integer.
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = ("3")
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 3
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = ("3")
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 3
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = ("3")
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 3
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = ("3")
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 3
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = ("3")
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 3
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = ("3")
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 3
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = ("3")
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 3
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = ("3")
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 3
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = ("3")
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If


    End Sub

    ''' <summary>
    ''' Key for digit 4. "2500" followed by 4 is "25004", above 10000, so the text drops back to "4"
    ''' rather than keeping the earlier digits.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick

        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 4
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = ("4")
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 4
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = ("4")
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 4
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = ("4")
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 4
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = ("4")
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 4
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = ("4")
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 4
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = ("4")
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 4
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = ("4")
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 4
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = ("4")
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 4
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = ("4")
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If


    End Sub

    ''' <summary>
    ''' Key for digit 5. "1000" followed by 5 gives "10005", just over the cap, so the box resets to
    ''' "5" and its field to 5.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick

        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 5
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = ("5")
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 5
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = ("5")
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 5
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = ("5")
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 5
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = ("5")
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 5
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = ("5")
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 5
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = ("5")
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 5
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = ("5")
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 5
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = ("5")
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 5
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = ("5")
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If


    End Sub

    ''' <summary>
    ''' Key for digit 6. A box showing "0" becomes "06"; the text keeps the leading zero while the
    ''' field stores 6.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick

        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 6
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = ("6")
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 6
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = ("6")
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 6
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = ("6")
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 6
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = ("6")
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 6
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = ("6")
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 6
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = ("6")
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 6
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = ("6")
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 6
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = ("6")
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 6
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = ("6")
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If


    End Sub

    ''' <summary>
    ''' Key for digit 7. "999" followed by 7 is "9997", under the cap, so both text and field keep
    ''' all four digits.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick

        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 7
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = ("7")
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 7
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = ("7")
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 7
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = ("7")
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 7
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = ("7")
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 7
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = ("7")
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 7
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = ("7")
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 7
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = ("7")
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 7
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = ("7")
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 7
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = ("7")
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If


    End Sub

    ''' <summary>
    ''' Key for digit 8. "1250" followed by 8 gives "12508", over 10000, so the box restarts at "8".
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick

        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 8
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = ("8")
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 8
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = ("8")
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 8
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = ("8")
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 8
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = ("8")
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 8
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = ("8")
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 8
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = ("8")
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 8
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = ("8")
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 8
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = ("8")
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 8
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = ("8")
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If


    End Sub

    ''' <summary>
    ''' Key for digit 9. "99" becomes "999" and the field 999; a further 9 gives 9999, and one more
    ''' gives "99999", which resets to "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick

        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 9
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = ("9")
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 9
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = ("9")
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 9
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = ("9")
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 9
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = ("9")
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 9
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = ("9")
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 9
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = ("9")
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 9
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = ("9")
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 9
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = ("9")
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 9
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = ("9")
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If


    End Sub

    ''' <summary>
    ''' Key for digit 0. "1000" followed by 0 is exactly "10000", which is not above the cap and is
    ''' kept; another 0 makes "100000", so the box resets to "0" and its field to 0. 10000 is thus
    ''' the largest value a box can reach through the keypad.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick

        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & 0
            If (CType(TextBox1.Text, Double) > 10000) Then
                TextBox1.Text = ("0")
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & 0
            If (CType(TextBox2.Text, Double) > 10000) Then
                TextBox2.Text = ("0")
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & 0
            If (CType(TextBox3.Text, Double) > 10000) Then
                TextBox3.Text = ("0")
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & 0
            If (CType(TextBox4b.Text, Double) > 10000) Then
                TextBox4b.Text = ("0")
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & 0
            If (CType(TextBox5.Text, Double) > 10000) Then
                TextBox5.Text = ("0")
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & 0
            If (CType(TextBox6.Text, Double) > 10000) Then
                TextBox6.Text = ("0")
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & 0
            If (CType(TextBox7b.Text, Double) > 10000) Then
                TextBox7b.Text = ("0")
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & 0
            If (CType(TextBox8.Text, Double) > 10000) Then
                TextBox8.Text = ("0")
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & 0
            If (CType(TextBox9.Text, Double) > 10000) Then
                TextBox9.Text = ("0")
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If


    End Sub


    ''' <summary>
    ''' Clear key with two steps: the first press empties only the focused box and sets clrcounter;
    ''' a second press before any digit or focus change empties all nine boxes and their fields.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick

        ' Reached only when the previous press cleared a box and nothing has reset the counter
        ' since.
        If clrcounter = 1 Then
            TextBox1.Text = ("")
            textbox1Value = 0
            TextBox2.Text = ("")
            textbox2Value = 0
            TextBox3.Text = ("")
            textbox3Value = 0
            TextBox4b.Text = ("")
            textbox4bValue = 0
            TextBox5.Text = ("")
            textbox5Value = 0
            TextBox6.Text = ("")
            textbox6Value = 0
            TextBox7b.Text = ("")
            textbox7bValue = 0
            TextBox8.Text = ("")
            textbox8Value = 0
            TextBox9.Text = ("")
            textbox9Value = 0
            clrcounter = 0
            ' Returning focus to TextBox1 puts the next digit into the first set's set number
            ' after an all-clear.
            TextBox1.Focus()


        End If

        ' These checks also run after the all-clear above; if TextBox1 has taken focus, it is
        ' emptied again and clrcounter ends at 1, so yet another press clears all nine boxes once
        ' more.
        If TextBox1.Focused = True Then
            TextBox1.Text = ("")
            textbox1Value = 0
            clrcounter = 1
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = ("")
            textbox2Value = 0
            clrcounter = 1
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = ("")
            textbox3Value = 0
            clrcounter = 1
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = ("")
            textbox4bValue = 0
            clrcounter = 1
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = ("")
            textbox5Value = 0
            clrcounter = 1
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = ("")
            textbox6Value = 0
            clrcounter = 1
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = ("")
            textbox7bValue = 0
            clrcounter = 1
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = ("")
            textbox8Value = 0
            clrcounter = 1
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = ("")
            textbox9Value = 0
            clrcounter = 1
        End If


    End Sub
    ''' <summary>
    ''' Moving focus to a box cancels a pending all-clear, so the next clear press empties only that
    ''' box; the handlers for the other eight boxes below do the same.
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
        ' Chars compare by their code, so the range test admits exactly the ten ASCII digits;
        ' marking the event Handled stops a rejected key from reaching the box.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next-field key: moves focus one box forward in the order TextBox1, 2, 3, 4b, 5, 6, 7b, 8, 9
    ''' and wraps back to TextBox1.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Allows only one move per press: once TextBox1 hands focus to TextBox2, the next If would
        ' otherwise see TextBox2 focused and move on again, sending focus through every later box
        ' and back round to TextBox1.
        Dim i As Integer = 0
        If TextBox1.Focused = True And i = 0 Then
            TextBox2.Focus()
            i = 1

        End If
        If TextBox2.Focused = True And i = 0 Then
            TextBox3.Focus()
            i = 1
        End If

        If TextBox3.Focused = True And i = 0 Then
            TextBox4b.Focus()
            i = 1
        End If
        If TextBox4b.Focused = True And i = 0 Then
            TextBox5.Focus()
            i = 1
        End If

        If TextBox5.Focused = True And i = 0 Then
            TextBox6.Focus()
            i = 1
        End If

        If TextBox6.Focused = True And i = 0 Then
            TextBox7b.Focus()
            i = 1
        End If

        If TextBox7b.Focused = True And i = 0 Then
            TextBox8.Focus()
            i = 1
        End If

        If TextBox8.Focused = True And i = 0 Then
            TextBox9.Focus()
            i = 1
        End If

        If TextBox9.Focused = True And i = 0 Then
            ' Wraps from the last box of the third set back to the first box of the first set.
            TextBox1.Focus()
            i = 1
        End If
    End Sub

    ''' <summary>
    ''' Save key. Inserts three rows for the exercise, one per set, then asks whether more sets
    ''' follow. All three rows are inserted every time, even for a set whose boxes were never
    ''' filled, in which case its values are 0.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Runs before the guard on every tap, so a missing database file is created, together with
        ' its table, before any insert is attempted.
        CreateDatabase()
        If savecounter = 0 Then
            savecounter = 1
            ' Values are copied once here, so the rows reflect the fields as they stood at the
            ' moment of the tap.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value

            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value

            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value


            ' Date.Today carries a midnight time, so every row saved on the same day has an
            ' identical date value.
            workout_date = Date.Today
            Dim localdate As Date = workout_date
            ' Fixed user name string, stored unchanged in every row.
            user_name = "xxx"
            thisexercise = "Chins"
            ' Declared outside Try so that Finally can reach it.
            Dim cnSet1 As SqlCeConnection = Nothing
            Dim sqlString As String
            Dim cmdInsertSet1, cmdInsertSet2, cmdInsertSet3 As SqlCeCommand
            Try
                cnSet1 = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                cmdInsertSet1 = cnSet1.CreateCommand
                cmdInsertSet2 = cnSet1.CreateCommand
                cmdInsertSet3 = cnSet1.CreateCommand
                ' The ? markers are positional: values bind in the order the parameters are added,
                ' not by name, so the six Add calls must stay in column order. exercise_id is
                ' filled by the identity and comment is left NULL.
                sqlString = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " + _
                "Values (?,?,?,?,?,?)"
                cmdInsertSet1.CommandText = sqlString

                ' Sizes 30 and 35 match the nchar columns in the CREATE TABLE statement.
                cmdInsertSet1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmdInsertSet1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmdInsertSet1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdInsertSet1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdInsertSet1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdInsertSet1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                ' Parameters are looked up by the names given above, so renaming one Add means
                ' renaming the matching lookup too.
                cmdInsertSet1.Parameters("user_name").Value = user_name
                cmdInsertSet1.Parameters("date").Value = workout_date
                cmdInsertSet1.Parameters("exercise").Value = thisexercise
                cmdInsertSet1.Parameters("set_number").Value = exSet1
                cmdInsertSet1.Parameters("weight").Value = exWeight1
                cmdInsertSet1.Parameters("reps").Value = exReps1


                ' The connection opens only once the first command is ready and then serves all
                ' three inserts; each command was created from it, so none needs its own
                ' connection.
                cnSet1.Open()
                ' No transaction wraps the inserts, so each row is committed on its own; if the
                ' second or third fails, the rows before it remain in the table.
                cmdInsertSet1.ExecuteNonQuery()
                '## workout 2


                cmdInsertSet2.CommandText = sqlString

                ' A parameter collection belongs to one command, so each later command repeats the
                ' same six Add calls in the same order.
                cmdInsertSet2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmdInsertSet2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmdInsertSet2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdInsertSet2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdInsertSet2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdInsertSet2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                cmdInsertSet2.Parameters("user_name").Value = user_name
                cmdInsertSet2.Parameters("date").Value = workout_date
                cmdInsertSet2.Parameters("exercise").Value = thisexercise
                ' The second set's values go into the second row.
                cmdInsertSet2.Parameters("set_number").Value = exSet2
                cmdInsertSet2.Parameters("weight").Value = exWeight2
                cmdInsertSet2.Parameters("reps").Value = exReps2
                'cnSet1 is already open
                cmdInsertSet2.ExecuteNonQuery()

                '## workout 3
                cmdInsertSet3.CommandText = sqlString

                cmdInsertSet3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmdInsertSet3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmdInsertSet3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdInsertSet3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdInsertSet3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdInsertSet3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                cmdInsertSet3.Parameters("user_name").Value = user_name
                cmdInsertSet3.Parameters("date").Value = workout_date
                cmdInsertSet3.Parameters("exercise").Value = thisexercise
                ' The third set's values; the user name, date and exercise are the same as in the
                ' first two rows.
                cmdInsertSet3.Parameters("set_number").Value = exSet3
                cmdInsertSet3.Parameters("weight").Value = exWeight3
                cmdInsertSet3.Parameters("reps").Value = exReps3

                ' After this insert, Finally closes the connection before the dialog appears.
                cmdInsertSet3.ExecuteNonQuery()

            Catch sqlException As SqlCeException
                ' Only SqlCeException is caught here; the user sees the exercise name followed by
                ' the provider's message.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & sqlException.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                ' Resetting the guard lets the user tap save again after a failure; the boxes keep
                ' their values for the retry.
                savecounter = 0
                ' Exit Sub inside Try still runs Finally, so the connection is closed before the
                ' handler returns.
                Exit Sub
            Finally
                ' Closing only when open covers a failure that happened before Open was reached.
                If cnSet1.State = ConnectionState.Open Then
                    cnSet1.Close()
                End If
            End Try
            ' The answer decides what happens next: Yes clears the boxes for more sets, No hides
            ' the form, and Cancel leaves the entered values on screen.
            Dim result As MsgBoxResult = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", _
            MsgBoxStyle.YesNoCancel, "Workout Wizard")
            ' Yes resets all nine boxes and fields to empty and 0, the same result as the clear
            ' key's all-clear, ready for the next three sets.
            If result = MsgBoxResult.Yes Then
                TextBox1.Text = ("")
                textbox1Value = 0
                TextBox2.Text = ("")
                textbox2Value = 0
                TextBox3.Text = ("")
                textbox3Value = 0

                TextBox4b.Text = ("")
                textbox4bValue = 0
                TextBox5.Text = ("")
                textbox5Value = 0
                TextBox6.Text = ("")
                textbox6Value = 0

                TextBox7b.Text = ("")
                textbox7bValue = 0
                TextBox8.Text = ("")
                textbox8Value = 0
                TextBox9.Text = ("")
                textbox9Value = 0
                TextBox1.Focus()


            End If
            ' Hiding keeps this instance, so its boxes and fields still hold the saved values if
            ' it is shown again.
            If result = MsgBoxResult.No Then
                Me.Hide()
            End If
            ' Reset for every answer, so the next tap on the save key starts a new save.
            savecounter = 0
        End If

    End Sub


End Class
