' Runs a data-entry sheet for three sets of hyperextensions. On-screen keypad images type digits
' into whichever of nine text boxes has focus, and the boxes form three rows of set number, weight
' and reps. Each digit handler keeps the box text and a matching integer field in step, and the
' save handler reads only those integer fields, so the two must change together. A clear image
' uses a shared press counter to empty one box or, pressed twice in a row, all nine. Saving first
' makes sure the SQL Server Compact database file and its table exist, then inserts one row per
' set, while menu items open other forms through the shared formTracker holder.
Imports System.Data.SqlServerCe
Imports System.IO.IsolatedStorage
Imports System.IO
Imports System.Data.Sql

Partial Public Class Hyperextensions_Sheet

	''' <summary>
	''' Builds the form and its designer controls; handlers declared with Handles are attached as
	''' InitializeComponent assigns each control.
	''' </summary>
	Public Sub New()
		' Runs the Form base setup before any designer control exists.
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Declarations"
	''' <summary>
	''' Integer copies of the nine boxes, in row order set, weight, reps; TextBox4b and TextBox7b
	''' start rows two and three. The save handler reads these fields rather than the box text, so
	''' any code that changes a box must also update its field, or the saved value will differ from
	''' what the box shows.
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
	''' Counts clear presses: 0 means the next clear empties only the focused box, 1 means the last
	''' action was a clear and the next one empties all nine. Every digit press and every box
	''' gaining focus set it back to 0.
	''' </summary>
	Dim clrcounter As Integer = 0
	''' <summary>
	''' Set to 1 while a save runs and back to 0 when it ends or fails, so the save handler entered
	''' again during that time does nothing.
	''' </summary>
	Dim savecounter As Integer = 0
	''' <summary>
	''' Values shared by all three rows of one save, filled in by the save handler just before the
	''' inserts.
	''' </summary>
	Dim user_name As String
	Dim workout_date As Date
	Dim thisexercise As String
	''' <summary>
	''' Snapshot of the nine integer fields taken at save time; exSet1, exWeight1 and exReps1 feed
	''' the first insert, the 2 and 3 fields the second and third.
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

#End Region

	''' <summary>
	''' Entry point that runs the message loop with this sheet as the main form.
	''' </summary>
	Public Shared Sub Main()
		' Returns only when this sheet closes, which ends the message loop.
		Application.Run(New Hyperextensions_Sheet)
	End Sub 'Main

#Region "Menu-Functions"

    ''' <summary>
    ''' Always shows a fresh wizard: an existing one is closed and replaced rather than brought
    ''' forward, so none of its state carries over.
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
    ''' Creates the shared form the first time and reuses that same instance afterwards, showing it
    ''' on every click; the menu handlers below follow this pattern, each with its own formTracker
    ''' slot.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        ' Show on an instance that is already visible simply shows it again, so repeated clicks
        ' never create a second copy.
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub

    ''' <summary>
    ''' Same create-once, show-every-time rule, using the formTracker slot for wts.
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
    ''' The slot for this form is shared with any other code that reads formTracker, so all of it
    ''' sees the same instance.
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


    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

#End Region

#Region "Form-Functions"

    ''' <summary>
    ''' Focuses the first box on load so keypad presses go to the row-one set number without a tap
    ''' first.
    ''' </summary>
    Private Sub Hyperextensions_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Creates the database file and table only when the file is missing; an existing file is used
    ''' as it is. The save handler calls this before every save, so after the first run its cost is
    ''' one file check.
    ''' </summary>
    Private Sub CreateDatabase()
        If File.Exists("\My Documents\pww_dbase.sdf") = False Then
            ' The engine writes an empty database file at this path; the table is added through a
            ' separate connection below.
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            engine.Dispose()
            Dim conn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            ' The Finally closes the connection even when CREATE TABLE fails, and the exception
            ' still reaches the caller.
            Try
                conn.Open()
                ' exercise_id starts at 0 and grows by 1 per row. user_name and exercise are
                ' fixed-width nchar columns of 30 and 35 characters, and the comment column is
                ' created but the inserts in this form leave it empty.
                Dim sql As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
                                    "user_name nchar(30)," & _
                                    "date datetime," & _
                                    "exercise nchar(35)," & _
                                    "set_number int," & _
                                    "weight int," & _
                                    "reps int," & _
                                    "comment nchar(255))"
                Dim command As New SqlCeCommand(sql, conn)
                command.CommandType = CommandType.Text
                command.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Digit 1 key: appends to the focused box, then resets the box to just this digit if the
    ''' result passes 10000. Example: 1000 becomes 10001, which is over 10000, so the box shows 1;
    ''' 100 becomes 1001 and stays. Testing the limit before CInt keeps the converted value at most
    ''' 10000. If no box has focus, only the clear counter changes.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit ends a clear sequence, so the next clear press empties just one box again.
        clrcounter = 0
        ' Only one box can have focus, so at most one of these nine blocks runs per press.
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "1"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "1"
            End If
            ' Updates the field the save reads; without this step the box would show the digit
            ' while the saved value stayed old.
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "1"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "1"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "1"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "1"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "1"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "1"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 2 key, same rule as the 1 key: append, reset to 2 above 10000, mirror into the field.
    ''' Example: 5000 becomes 50002, so the box is reset to 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "2"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "2"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "2"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "2"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "2"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "2"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "2"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 3 key with the same append, limit and mirror steps; 999 becomes 9993, which is under
    ''' the limit and kept.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "3"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "3"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "3"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "3"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "3"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "3"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "3"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 4 key; 2500 becomes 25004, which is over the limit, so the box is reset to 4.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "4"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "4"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "4"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "4"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "4"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "4"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "4"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 5 key; an empty box becomes 5, since the append starts from an empty string.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "5"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "5"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "5"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "5"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "5"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "5"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "5"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 6 key; a box holding 0 becomes 06, which converts to 6 while the box still shows the
    ''' leading zero.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "6"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "6"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "6"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "6"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "6"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "6"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "6"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 7 key; 1000 becomes 10007 and is reset to 7, so any four-digit value from 1000 up
    ''' gives way to the new digit.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "7"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "7"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "7"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "7"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "7"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "7"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "7"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 8 key; 1250 becomes 12508 and is reset to 8.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "8"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "8"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "8"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "8"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "8"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "8"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "8"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 9 key; 999 becomes 9999, which is kept, and a further 9 gives 99999, which is reset to
    ''' 9.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "9"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "9"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "9"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "9"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "9"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "9"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "9"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Digit 0 key: 1000 becomes 10000, which is not above the limit and is kept, so 10000 is the
    ''' largest value the keypad can leave in a box. 10000 becomes 100000 and is reset to 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text + "0"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text + "0"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text + "0"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text + "0"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text + "0"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text + "0"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text + "0"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Clear key with two steps. A first press after a digit or a focus change empties only the
    ''' focused box and sets the counter to 1; a second press in a row empties all nine boxes and
    ''' their fields and moves focus to TextBox1.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' This block runs before the per-box checks. The counter is reset here, but TextBox1 then
        ' has focus, so the check below clears it again and sets the counter back to 1; a further
        ' press in a row therefore clears all boxes again.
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
        ' Each box is emptied together with its field so the save cannot pick up a value no longer
        ' shown; with no box focused the counter stays as it was.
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
    ''' Moving to any box, by tapping it or by the next-field key, cancels a pending clear-all, so
    ''' the next clear press empties only the new box.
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
        ' Setting Handled keeps the character out of the box. Example: a period or a letter is
        ' dropped, while backspace passes because it is a control character.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Next-field key: moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and
    ''' wraps from 9 back to 1. With no box focused nothing moves.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        Dim i As Integer = 0
        ' The flag stops the chain after one move: once TextBox2.Focus() runs, TextBox2 reports
        ' Focused, so without the flag the next check would move again and the press would step on
        ' through every later box.
        If TextBox1.Focused And i = 0 Then
            TextBox2.Focus()
            i = 1
        End If
        If TextBox2.Focused And i = 0 Then
            TextBox3.Focus()
            i = 1
        End If
        If TextBox3.Focused And i = 0 Then
            TextBox4b.Focus()
            i = 1
        End If

        If TextBox4b.Focused And i = 0 Then
            TextBox5.Focus()
            i = 1
        End If
        If TextBox5.Focused And i = 0 Then
            TextBox6.Focus()
            i = 1
        End If
        If TextBox6.Focused And i = 0 Then
            TextBox7b.Focus()
            i = 1
        End If

        If TextBox7b.Focused And i = 0 Then
            TextBox8.Focus()
            i = 1
        End If
        If TextBox8.Focused And i = 0 Then
            TextBox9.Focus()
            i = 1
        End If
        If TextBox9.Focused And i = 0 Then
            TextBox1.Focus()
            i = 1
        End If
    End Sub


    ''' <summary>
    ''' Save key. Makes sure the database exists, writes the three rows under today's date and a
    ''' fixed user name, then asks whether more sets follow and acts on the answer.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Runs outside the Try below, so a failure while creating the database is not caught here
        ' and goes to the caller.
        CreateDatabase()
        ' Skips the whole save when one is already running.
        If savecounter = 0 Then
            savecounter = 1
            ' Rows are built from the integer fields, not the box text, so a box that is empty or
            ' was never filled saves 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value

            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value

            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' Date.Today has no time part, so all rows saved on one day share the same date value.
            workout_date = Date.Today
            user_name = "xxx"
            thisexercise = "Hyperextensions"

            ' Declared outside the Try so the Finally can reach it.
            Dim mydb As SqlCeConnection = Nothing
            ' A SqlCeException stops the remaining inserts, is shown in a message and ends the
            ' save. Rows already inserted stay, as no transaction wraps the three commands. The
            ' confirmation below is then not shown.
            Try
                ' The commands are created from the connection before it opens; it is opened just
                ' before the first ExecuteNonQuery and stays open for all three.
                mydb = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                Dim cmd As SqlCeCommand = mydb.CreateCommand()
                Dim cmd2 As SqlCeCommand = mydb.CreateCommand()
                Dim cmd3 As SqlCeCommand = mydb.CreateCommand()

                ' The ? marks are filled in the order the parameters are added, which must match
                ' the column list; the names only serve the lookups below.
                cmd.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                ' nchar columns are fixed width, so the stored user name and exercise are padded
                ' to 30 and 35 characters.
                cmd.Parameters("user_name").Value = user_name
                cmd.Parameters("date").Value = workout_date
                cmd.Parameters("exercise").Value = thisexercise
                cmd.Parameters("set_number").Value = exSet1
                cmd.Parameters("weight").Value = exWeight1
                cmd.Parameters("reps").Value = exReps1
                ' Opening here, after the first command is fully set up, means a failed open is
                ' handled by the same Catch as a failed insert.
                mydb.Open()
                cmd.ExecuteNonQuery()

                ' Second row, built the same way on its own command from exSet2, exWeight2 and
                ' exReps2.
                cmd2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmd2.Parameters("user_name").Value = user_name
                cmd2.Parameters("date").Value = workout_date
                cmd2.Parameters("exercise").Value = thisexercise
                cmd2.Parameters("set_number").Value = exSet2
                cmd2.Parameters("weight").Value = exWeight2
                cmd2.Parameters("reps").Value = exReps2
                cmd2.ExecuteNonQuery()

                ' Third row, from the third group of snapshot fields.
                cmd3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmd3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmd3.Parameters("user_name").Value = user_name
                cmd3.Parameters("date").Value = workout_date
                cmd3.Parameters("exercise").Value = thisexercise
                cmd3.Parameters("set_number").Value = exSet3
                cmd3.Parameters("weight").Value = exWeight3
                cmd3.Parameters("reps").Value = exReps3
                cmd3.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' Clearing savecounter lets the user press save again after the error; Exit Sub
                ' still runs the Finally before leaving.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' Closes only a connection that reached the open state.
                If mydb.State = ConnectionState.Open Then
                    mydb.Close()
                End If
            End Try

            ' Yes clears the sheet for more sets, No hides it, and Cancel leaves the entries as
            ' they are; every answer ends with savecounter back at 0.
            Dim ask_clear_fields As MsgBoxResult = MsgBox("Your " & thisexercise _
            & " sets have been saved. Will you be adding more sets for this exercise?", _
            MsgBoxStyle.YesNoCancel, "Workout Wizard")
            ' Clears text and fields together so the next save does not reuse the old values, then
            ' puts focus back on the first box.
            If ask_clear_fields = MsgBoxResult.Yes Then
                'Refresh data entry fields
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
            If ask_clear_fields = MsgBoxResult.No Then
                ' Hide keeps the instance, so its boxes and fields still hold these values if it
                ' is shown again.
                Me.Hide()
            End If
            ' Runs after every answer, including Cancel, so the next press of the save key is not
            ' skipped.
            savecounter = 0
        End If
    End Sub
#End Region

End Class
