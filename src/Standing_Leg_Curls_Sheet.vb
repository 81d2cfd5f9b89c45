' Collects three sets of standing leg curls, each a set number, weight and rep count, through an
' on-screen digit keypad and writes them as rows of a SQL Server Compact table. Picture-box keys
' append digits to whichever of nine text boxes has focus, keep an integer copy of each box in a
' field, clear one or all boxes, and step focus through the boxes in a fixed order. The save key
' creates the database and table on first use, inserts one row per set from those fields, then
' asks whether more sets follow. Option Strict Off lets the keypad handlers compare box text with
' a number.
Option Strict Off
Option Explicit On

Imports System.Data.SqlServerCe  ' Includes the namespace.

Public Class Standing_Leg_Curls_Sheet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, this one never reuses an existing wizard: any instance
    ''' already held is closed and a new one is built, so the wizard opens as a new instance on
    ''' every click.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        If frmWorkoutWizard Is Nothing Then
            ' The form wasn't created yet.
            frmWorkoutWizard = New WorkoutWizard
        Else
            ' The form already exists.
            frmWorkoutWizard.Close()
            ' Closing before replacing the reference keeps the old window from staying on screen
            ' once frmWorkoutWizard points at the new instance.
            frmWorkoutWizard = New WorkoutWizard
        End If
        ' Show the form.
        frmWorkoutWizard.Show()

    End Sub
    ''' <summary>
    ''' Shows the form held in frmshaping and creates it only when the reference is Nothing; an
    ''' existing instance is shown again, so anything entered on it earlier is still there.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If frmshaping Is Nothing Then
            ' The form wasn't created yet.
            frmshaping = New shaping()
        End If
        frmshaping.Show()

    End Sub
    ''' <summary>
    ''' Same create-once, show-again pattern as MenuItem4_Click, applied to the frmanatomy
    ''' reference.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If frmanatomy Is Nothing Then
            ' The form wasn't created yet.
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()

    End Sub
    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If frmwts Is Nothing Then
            ' The form wasn't created yet.
            frmwts = New wts
        End If
        frmwts.Show()

    End Sub
    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If frmtraininglogs Is Nothing Then
            ' The form wasn't created yet.
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()

    End Sub
    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If frmexDemos Is Nothing Then
            ' The form wasn't created yet.
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()

    End Sub
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If frmMuscleGain Is Nothing Then
            ' The form wasn't created yet.
            frmMuscleGain = New musclegain()
        End If
        frmMuscleGain.Show()

    End Sub

    ''' <summary>
    ''' The help forms opened here and in the next two handlers follow the same pattern: one
    ''' instance per reference, built on the first click and shown again on later ones.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If frmGetting_Started Is Nothing Then
            ' The form wasn't created yet.
            frmGetting_Started = New Getting_Started
        End If
        frmGetting_Started.Show()

    End Sub
    Private Sub MenuItem13_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If frmFaqs Is Nothing Then
            ' The form wasn't created yet.
            frmFaqs = New Faqs
        End If
        frmFaqs.Show()

    End Sub
    Private Sub MenuItem14_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If frmSaving_and_Viewing_Workouts Is Nothing Then
            ' The form wasn't created yet.
            frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        frmSaving_and_Viewing_Workouts.Show()

    End Sub
    ''' <summary>
    ''' Giving TextBox1 focus at load means the first keypad press goes straight into row 1's
    ''' set-number box; the keypad keys only change a box that reports Focused, so with no focused
    ''' box they would do nothing.
    ''' </summary>
    Private Sub Standing_Leg_Curls_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TextBox1.Focus()

    End Sub

    ''' <summary>
    ''' Integer copies of the nine boxes, laid out as three rows of set number, weight and reps:
    ''' boxes 1-3, 4b-6 and 7b-9. The keypad, clear and save handlers write them, and Save copies
    ''' these fields rather than reading the box text; a box left empty counts as 0.
    ''' </summary>
    Dim textbox1Value As Integer
    Dim textbox2Value As Integer
    Dim textbox3Value As Integer
    Dim textbox4bValue As Integer
    Dim textbox5Value As Integer
    Dim textbox6Value As Integer
    Dim textbox7bValue As Integer
    Dim textbox8Value As Integer
    Dim textbox9Value As Integer
    ''' <summary>
    ''' clrcounter = 1 means the previous action was a single clear press, so the next clear press
    ''' empties all nine boxes; any digit press or any box gaining focus sets it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' A save press does its work only while savecounter is 0; Save sets it to 1 for the duration
    ''' and back to 0 when the save fails or finishes.
    ''' </summary>
    Dim savecounter As Integer = 0

    'Create user variables
    Dim user_name As String
    ''' <summary>
    ''' workout_date, user_name and thisexercise are set once per save and shared by all three rows
    ''' it writes.
    ''' </summary>
    Dim workout_date As DateTime
    Dim thisexercise As String
    ''' <summary>
    ''' Per-row values captured at save time: exSetN, exWeightN and exRepsN become the set_number,
    ''' weight and reps of the Nth inserted row.
    ''' </summary>
    Dim exSet1 As Integer
    Dim exWeight1 As Integer
    Dim exReps1 As Integer
    Dim exSet2 As Integer
    Dim exWeight2 As Integer
    Dim exReps2 As Integer
    Dim exSet3 As Integer
    Dim exWeight3 As Integer
    Dim exReps3 As Integer

    ''' <summary>
    ''' Makes sure the database file and its Workout_ppc table exist before Save inserts into them.
    ''' Existence is judged only by the file at this fixed path, so once the file is there the table
    ''' is assumed to be in it and nothing is created.
    ''' </summary>
    Private Sub CreateDatabase()

        If System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then
            Exit Sub
        Else
            ' Create the database.
            Dim en As New SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            en.CreateDatabase()
            ' The engine only creates the empty file; it is disposed before the table is added
            ' over a separate connection.
            en.Dispose()

            ' Create a table.
            Dim cn As New SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")

            ' Finally closes the connection whether CREATE TABLE succeeds or throws; an exception
            ' still leaves this method and reaches Save, which calls it before its own Try block.
            Try
                cn.Open()

                ' exercise_id is IDENTITY(0,1), so the first row gets 0 and each later insert the
                ' next number; Save never supplies it. nchar columns are fixed width, so shorter
                ' values come back padded with trailing spaces, e.g. "Standing Leg Curls" (18
                ' characters) in the 35-character exercise column. Save never writes comment, so
                ' it stays NULL.
                Dim cmdText As String = _
                  "CREATE TABLE Workout_ppc " & _
                   "(exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
                    "user_name nchar(30)," & _
                    "date datetime," & _
                    "exercise nchar(35)," & _
                    "set_number int," & _
                    "weight int," & _
                    "reps int," & _
                    "comment nchar(255))"

                Dim cmd As New SqlServerCe.SqlCeCommand(cmdText, cn)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()
            Finally
                cn.Close()
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Keypad key for digit 1; the keys for 2 to 0 below repeat the same steps with their own
    ''' digit. Resetting clrcounter first means a clear press after any digit starts the two-step
    ''' clear over. Click and DoubleClick are both handled so a second quick tap raised as
    ''' DoubleClick still adds its digit.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick

        clrcounter = 0

        ' Each block below tests one box; only one control can hold focus at a time, so at most
        ' one block changes anything, and a press while focus is outside the nine boxes is
        ' ignored.
        If TextBox1.Focused = True Then
            ' Appending builds the number left to right: "12" followed by this key gives "121".
            TextBox1.Text = TextBox1.Text & "1"
            ' With Option Strict Off the text is converted to a number for this comparison, so a
            ' box is capped at 10000: "1001" plus 1 gives 10011, which is above the cap, so the
            ' box restarts at just the pressed digit.
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "1"
            End If
            ' The field is refreshed from the text on every press; CInt drops leading zeros, so a
            ' box showing "05" gives a field of 5.
            textbox1Value = CInt(TextBox1.Text)
        End If

        ' TextBox2 is row 1's weight and TextBox3 its reps; the blocks run in the same grid order
        ' Save uses to build its rows.
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "1"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "1"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        ' TextBox4b starts row 2 and TextBox7b starts row 3, each holding that row's set number.
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "1"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "1"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "1"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "1"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Key 2, same steps as key 1. Cap example: "5000" becomes "50002", above 10000, so the box
    ''' restarts at "2" and its field becomes 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "2"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "2"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "2"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "2"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "2"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "2"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Key 3, same steps as key 1: a box showing "12" becomes "123" and its field 123.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0

        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "3"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "3"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "3"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "3"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "3"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "3"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Key 4, same steps as key 1; appending to an empty box gives the digit alone, so an empty box
    ''' becomes "4".
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "4"
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "4"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "4"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "4"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "4"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "4"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "4"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Key 5, same steps as key 1; with focus on TextBox5, row 2's weight, "4" becomes "45" and
    ''' textbox5Value 45.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "5"
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "5"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "5"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "5"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "5"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "5"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "5"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Key 6, same steps as key 1; the cap is tested after appending, so "999" plus 6 gives 9996,
    ''' still under 10000, and is kept.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "6"
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "6"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "6"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "6"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "6"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "6"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "6"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Key 7, same steps as key 1; "9999" plus 7 gives 99997, over the cap, so the box restarts at
    ''' "7".
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "7"
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "7"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "7"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "7"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "7"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "7"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "7"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Key 8, same steps as key 1; after each press the focused box's field equals the numeric
    ''' value of its new text.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "8"
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "8"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "8"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "8"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "8"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "8"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "8"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Key 9, same steps as key 1; keying 9 then 0 into a weight box gives "90" and a weight of 90.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "9"
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "9"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "9"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "9"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "9"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "9"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "9"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Key 0, same steps as key 1; appending 0 multiplies the value by ten, and a reset writes "0",
    ''' so a box can hold leading zeros such as "007", read as 7.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "0"
            ' "1000" plus 0 is exactly 10000, which is not above the cap and is kept, so 10000 is
            ' the largest value a box reaches through the keypad.
            If (TextBox1.Text > 10000) Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "0"
            If (TextBox2.Text > 10000) Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "0"
            If (TextBox3.Text > 10000) Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If (TextBox4b.Text > 10000) Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "0"
            If (TextBox5.Text > 10000) Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "0"
            If (TextBox6.Text > 10000) Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If (TextBox7b.Text > 10000) Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "0"
            If (TextBox8.Text > 10000) Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "0"
            If (TextBox9.Text > 10000) Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Clear key with two steps: one press empties the focused box, a second press in a row empties
    ''' the whole grid. Example: focus TextBox5, press once to empty it, press again with no digit
    ''' or focus change in between to empty all nine.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick

        ' This block must come before the single-box checks, otherwise the first press would
        ' already set clrcounter to 1 and the full clear would fire on that same press.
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
            ' Focus returns to row 1's set box; the per-box checks below still run afterwards, so
            ' whichever box then reports focus is emptied again and clrcounter is set back to 1.
            TextBox1.Focus()
        End If

        ' Single press: empties only the focused box, zeroes its field and arms the full clear by
        ' setting clrcounter to 1.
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
    ''' Moving to another box disarms a pending full clear, so after switching boxes one clear press
    ''' only empties the newly focused box.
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
    ''' <summary>
    ''' Same reset for the last box; together the nine GotFocus handlers cover every box in the
    ''' grid.
    ''' </summary>
    Private Sub TextBox9_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Chars compare by code, so the range "0"c to "9"c admits only the ten ASCII digits;
        ' Char.IsControl lets backspace and similar keys through, and Handled = True drops any
        ' other character before it reaches the box.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Next key: moves focus one box along the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9, wrapping from 9
    ''' back to 1. The move raises the new box's GotFocus, which also resets clrcounter.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' flag limits each press to one move: once TextBox1.Focus() hands focus to TextBox2, the
        ' next test would otherwise see TextBox2 focused and move again, walking through several
        ' boxes in one press.
        Dim flag As Integer = 0
        If TextBox1.Focused = True And flag = 0 Then
            TextBox2.Focus()
            flag = 1
        End If

        If TextBox2.Focused = True And flag = 0 Then
            TextBox3.Focus()
            flag = 1
        End If

        If TextBox3.Focused = True And flag = 0 Then
            TextBox4b.Focus()
            flag = 1
        End If

        If TextBox4b.Focused = True And flag = 0 Then
            TextBox5.Focus()
            flag = 1
        End If

        If TextBox5.Focused = True And flag = 0 Then
            TextBox6.Focus()
            flag = 1
        End If

        If TextBox6.Focused = True And flag = 0 Then
            TextBox7b.Focus()
            flag = 1
        End If

        If TextBox7b.Focused = True And flag = 0 Then
            TextBox8.Focus()
            flag = 1
        End If

        If TextBox8.Focused = True And flag = 0 Then
            TextBox9.Focus()
            flag = 1
        End If

        ' Wrap-around to the first box; as the last test, nothing else runs after this move.
        If TextBox9.Focused = True And flag = 0 Then
            TextBox1.Focus()
            flag = 1
        End If

    End Sub
    ''' <summary>
    ''' Save key: handles Click only, unlike the keypad keys. CreateDatabase runs first and outside
    ''' the Try, so a failure there is not caught by the SqlCeException handler below. Every save
    ''' writes three rows, one per grid row, even when a row's boxes were left empty, in which case
    ''' that row is stored as zeros.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        'save set
        CreateDatabase()

        ' Guards the whole save; savecounter goes back to 0 on the failure path and after the
        ' closing question.
        If savecounter = 0 Then
            savecounter = 1

            ' Copies the grid into per-row fields: boxes 1-3 become row 1, 4b-6 row 2 and 7b-9 row
            ' 3.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value

            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value

            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' DateTime.Today has the time part at 00:00, so every save on the same day stores the
            ' same date value.
            workout_date = System.DateTime.Today
            ' A fixed name, so every row saved from this form carries the same user_name.
            user_name = "xxx"
            ' This literal is the exercise value of each row and fits the 35-character exercise
            ' column.
            thisexercise = "Standing Leg Curls"


            ' Declared and set to Nothing outside the Try so the Finally block can reach it.
            Dim DB_Connect As SqlCeConnection = Nothing
            Try

                ' create an instance of the SqlCeConnection class
                DB_Connect = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                ' create a SqlCeCommand object
                Dim DB_CMD_1 As SqlCeCommand = DB_Connect.CreateCommand()


                ' One command per row: each gets its own parameter collection, so values set for
                ' one insert never leak into another.
                Dim DB_CMD_2 As SqlCeCommand = DB_Connect.CreateCommand()


                Dim DB_CMD_3 As SqlCeCommand = DB_Connect.CreateCommand()

                ' The ? markers are positional: values bind in the order the parameters are added,
                ' so the Add calls must follow the column list user_name, date, exercise,
                ' set_number, weight, reps. The names only serve to look parameters up when values
                ' are set.
                DB_CMD_1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                ' The sizes 30 here and 35 for exercise match the nchar widths declared in CREATE
                ' TABLE.
                DB_CMD_1.Parameters.Add( _
                    New SqlCeParameter("user_name", SqlDbType.NChar, 30))

                DB_CMD_1.Parameters.Add( _
                    New SqlCeParameter("date", SqlDbType.DateTime))

                DB_CMD_1.Parameters.Add( _
                    New SqlCeParameter("exercise", SqlDbType.NChar, 35))

                DB_CMD_1.Parameters.Add( _
                    New SqlCeParameter("set_number", SqlDbType.Int))

                DB_CMD_1.Parameters.Add( _
                    New SqlCeParameter("weight", SqlDbType.Int))

                DB_CMD_1.Parameters.Add( _
                    New SqlCeParameter("reps", SqlDbType.Int))
                ' set the parameters for this insert
                DB_CMD_1.Parameters("user_name").Value = user_name
                DB_CMD_1.Parameters("date").Value = workout_date
                DB_CMD_1.Parameters("exercise").Value = thisexercise
                ' Row 1 values; the connection is opened only after this command is fully prepared
                ' and just before it runs.
                DB_CMD_1.Parameters("set_number").Value = exSet1
                DB_CMD_1.Parameters("weight").Value = exWeight1
                DB_CMD_1.Parameters("reps").Value = exReps1

                ' open the connection
                DB_Connect.Open()


                ' execute the SQL statement
                DB_CMD_1.ExecuteNonQuery()

                ' DB_CMD_2 and DB_CMD_3 run on the connection already opened for the first insert.
                ' No transaction wraps the three inserts, so if a later one throws, rows already
                ' written stay in the table.
                DB_CMD_2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                DB_CMD_2.Parameters.Add( _
                    New SqlCeParameter("user_name", SqlDbType.NChar, 30))

                DB_CMD_2.Parameters.Add( _
                    New SqlCeParameter("date", SqlDbType.DateTime))

                DB_CMD_2.Parameters.Add( _
                    New SqlCeParameter("exercise", SqlDbType.NChar, 35))

                DB_CMD_2.Parameters.Add( _
                    New SqlCeParameter("set_number", SqlDbType.Int))

                DB_CMD_2.Parameters.Add( _
                    New SqlCeParameter("weight", SqlDbType.Int))

                DB_CMD_2.Parameters.Add( _
                    New SqlCeParameter("reps", SqlDbType.Int))
                ' set the parameters for this insert
                DB_CMD_2.Parameters("user_name").Value = user_name
                DB_CMD_2.Parameters("date").Value = workout_date
                DB_CMD_2.Parameters("exercise").Value = thisexercise
                ' Row 2 values, taken from boxes 4b, 5 and 6 at the time of this save.
                DB_CMD_2.Parameters("set_number").Value = exSet2
                DB_CMD_2.Parameters("weight").Value = exWeight2
                DB_CMD_2.Parameters("reps").Value = exReps2

                ' execute the SQL statement
                DB_CMD_2.ExecuteNonQuery()

                ' Same statement and parameter order as the first insert, so column and value
                ' positions line up identically.
                DB_CMD_3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                DB_CMD_3.Parameters.Add( _
                    New SqlCeParameter("user_name", SqlDbType.NChar, 30))

                DB_CMD_3.Parameters.Add( _
                    New SqlCeParameter("date", SqlDbType.DateTime))

                DB_CMD_3.Parameters.Add( _
                    New SqlCeParameter("exercise", SqlDbType.NChar, 35))

                DB_CMD_3.Parameters.Add( _
                    New SqlCeParameter("set_number", SqlDbType.Int))

                DB_CMD_3.Parameters.Add( _
                    New SqlCeParameter("weight", SqlDbType.Int))

                DB_CMD_3.Parameters.Add( _
                    New SqlCeParameter("reps", SqlDbType.Int))
                ' set the parameters for this insert
                DB_CMD_3.Parameters("user_name").Value = user_name
                DB_CMD_3.Parameters("date").Value = workout_date
                DB_CMD_3.Parameters("exercise").Value = thisexercise
                ' Row 3 values, taken from boxes 7b, 8 and 9.
                DB_CMD_3.Parameters("set_number").Value = exSet3
                DB_CMD_3.Parameters("weight").Value = exWeight3
                DB_CMD_3.Parameters("reps").Value = exReps3


                ' execute the SQL statement
                DB_CMD_3.ExecuteNonQuery()

            Catch EX As SqlCeException
                ' Only SqlCeException is handled: the user sees the engine's message, savecounter
                ' is reset so the save key works again, and Exit Sub skips the question below;
                ' Finally still runs first and closes the connection.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & EX.Message, MsgBoxStyle.Critical, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' make sure to close the connection
                If DB_Connect.State = ConnectionState.Open Then DB_Connect.Close()
            End Try

            ' tell user that data was written to file
            Dim msg As MsgBoxResult = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")

            ' Yes empties all nine boxes and their fields and refocuses TextBox1, so the next
            ' three sets start again at row 1's set number.
            If msg = MsgBoxResult.Yes Then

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
            ' No hides the form rather than closing it, so this instance keeps its box text and
            ' fields for a later Show.
            If msg = MsgBoxResult.No Then
                Me.Hide()
            End If
            ' Reached after Yes, No or Cancel. Cancel leaves the boxes as they were saved, so
            ' pressing save again inserts the same three rows a second time.
            savecounter = 0

        End If

    End Sub

End Class
