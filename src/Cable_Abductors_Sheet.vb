' A data-entry sheet for one exercise, "Cable Abductors". Nine numeric boxes hold set number,
' weight and reps for three sets, filled from an on-screen keypad of picture boxes or by typing
' digits. Each keypad press updates the focused box's text and an integer field cached for that
' box, and the save handler reads only those fields. Saving first makes sure the SQL Server
' Compact database file and its table exist, then inserts one row per set and asks what to do
' next. clrcounter and savecounter carry state between clicks, and menu handlers open other forms
' through instances kept in formTracker.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

Public Class Cable_Abductors_Sheet
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Integer copies of the nine boxes, named after the box they mirror. Boxes 1, 4b and 7b hold
	''' set numbers, 2, 5 and 8 weights, and 3, 6 and 9 reps, as the save handler maps them. They
	''' change only in the keypad, clear and save handlers, so digits typed straight into a box
	''' change its text but not these values.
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
	''' Set to 1 once the clear key has emptied the focused box; a second clear press while it is 1
	''' empties every box. Any digit press or any box gaining focus sets it back to 0, so only
	''' back-to-back clear presses clear the whole sheet.
	''' </summary>
	Dim clrcounter As Integer = 0
    ''' <summary>
    ''' 0 when the save handler may run, set to 1 while a save is in progress so a repeated click
    ''' does not insert the same sets twice.
    ''' </summary>
    Dim savecounter As Integer = 0
    'Workout summary line variables
    Dim user_name As String
    ''' <summary>
    ''' Filled from the cached box fields at the start of each save; workout_date takes Today, so
    ''' every row carries the date with a midnight time.
    ''' </summary>
    Dim workout_date As Date
    Dim thisexercise As String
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
    ''' Unlike the other menu handlers, this one never reuses an existing WorkoutWizard: it closes
    ''' the instance held in formTracker and replaces it, so each click shows a freshly built form.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub
    ''' <summary>
    ''' Creates the shaping form only while formTracker holds no instance, then shows it, so later
    ''' clicks bring back the same form with its state. The handlers below follow the same pattern,
    ''' each with its own formTracker field.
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

	Private Sub Cable_Abductors_Sheet_Load( _
	 ByVal sender As System.Object, _
	 ByVal e As System.EventArgs _
	 ) Handles MyBase.Load
		' Starting with focus on the first set-number box gives the keypad a target, since each
		' keypad handler writes only to the box that has focus.
		TextBox1.Focus()
	End Sub

    ''' <summary>
    ''' Creates the database file and its table only when the file is missing, so the call made
    ''' before every save does nothing after the first time. If the file already exists, no table is
    ''' created here, whatever the file contains.
    ''' </summary>
    Private Sub CreateDatabase()

        ' The existence test, the engine and both connections must name the same path, or the file
        ' would be looked for in one place and opened in another.
        If System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then
            Exit Sub
        End If

        'Create the database
        Dim engine As New System.Data.SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
        ' The engine is disposed right after creating the empty file, before a separate connection
        ' opens the file to add the table.
        engine.CreateDatabase()
        engine.Dispose()

        ' Finally closes this connection even when CREATE TABLE fails; the exception itself is not
        ' caught here and propagates out of the save handler that called this method.
        Dim conn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
        Try
            conn.Open()

            ' exercise_id is an identity starting at 0 and rising by 1, so the first row ever
            ' saved gets 0. The nchar sizes 30 and 35 match the sizes the save handler gives its
            ' parameters, and the comment column is not written by this form.
            Dim sSql As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
                "user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"

            Dim cmd As New SqlCeCommand(sSql, conn)
            cmd.CommandType = CommandType.Text
            cmd.ExecuteNonQuery()
        Finally
            conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Keypad digit 1. Each digit handler appends its digit to whichever box has focus and
    ''' refreshes that box's cached integer. If appending pushes the value over 10000, the box
    ''' restarts with just the new digit: "1000" then 1 gives "10001", which becomes "1".
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit press disarms the two-step clear, even when no box has focus.
        clrcounter = 0
        'Causes the number '1' to be entered into the textbox that has the focus
        'capping out at four digits per text box.
        If TextBox1.Focused = True Then
            ' Appending to an empty box gives "1", so the conversions below always see at least
            ' one digit from the keypad.
            TextBox1.Text = TextBox1.Text + "1"
            ' 10000 itself is allowed, so the largest accepted entry is exactly "10000"; any
            ' longer result, such as "9999" plus 1 giving "99991", is replaced by the single new
            ' digit.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The cached value, not the text, is what the save handler stores, so this line must
            ' come after the limit check to mirror the final text.
            textbox1Value = CInt(TextBox1.Text)
        End If
        ' Only the block for the box that has focus acts; with no box focused, a press changes
        ' nothing but clrcounter.
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "1"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "1"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "1"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "1"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "1"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "1"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub
    ''' <summary>
    ''' Keypad digit 2, same steps as digit 1: "4500" plus 2 gives "45002", over 10000, so the box
    ''' becomes "2" and its cached value 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        'Causes the number '2' to be entered into the textbox that has the focus
        'capping out at four digits per text box.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "2"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "2"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "2"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "2"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "2"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "2"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "2"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 3, same steps as digit 1: "12" plus 3 gives "123", under the limit, so the text
    ''' stays and the cached value becomes 123.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        'Causes the number '3' to be entered into the textbox that has the focus
        'capping out at four digits per text box.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "3"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "3"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "3"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "3"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "3"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "3"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "3"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 4, same steps as digit 1: "1000" plus 4 gives "10004", over 10000, so the box
    ''' restarts as "4".
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        'Causes the number '4' to be entered into the textbox that has the focus
        'capping out at four digits per text box.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "4"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "4"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "4"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "4"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "4"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "4"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "4"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 5, same steps as digit 1: "250" plus 5 gives "2505", kept as typed and cached
    ''' as 2505.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        'Causes the number '5' to be entered into the textbox that has the focus
        'capping out at four digits per text box.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "5"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "5"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "5"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "5"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "5"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "5"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "5"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 6, same steps as digit 1: "9999" plus 6 gives "99996", over 10000, so the box
    ''' becomes "6".
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        'Causes the number '6' to be entered into the textbox that has the focus
        'capping out at four digits per text box.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "6"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "6"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "6"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "6"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "6"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "6"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "6"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 7, same steps as digit 1: an empty box becomes "7" and its cached value 7.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        'Causes the number '7' to be entered into the textbox that has the focus
        'capping out at four digits per text box.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "7"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "7"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "7"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "7"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "7"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "7"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "7"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 8, same steps as digit 1: "80" plus 8 gives "808", kept and cached as 808.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        'Causes the number '8' to be entered into the textbox that has the focus
        'capping out at four digits per text box.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "8"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "8"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "8"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "8"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "8"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "8"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "8"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 9, same steps as digit 1: "10000" plus 9 gives "100009", over the limit, so the
    ''' box becomes "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        'Causes the number '9' to be entered into the textbox that has the focus
        'capping out at four digits per text box.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "9"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "9"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "9"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "9"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "9"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "9"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "9"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    ''' <summary>
    ''' Keypad digit 0, same steps as digit 1. "1000" plus 0 gives "10000", which is not over the
    ''' limit and stays, while "10000" plus 0 gives "100000", which becomes "0". On an empty box it
    ''' gives "0", cached as 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        'Causes the number '0' to be entered into the textbox that has the focus
        'capping out at four digits per text box.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "0"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "0"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "0"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "0"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "0"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "0"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "0"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        'Clears the text from the text box that has focus
        If clrcounter = 1 Then
            ' Second clear press in a row: empties all nine boxes, zeroes their cached values and
            ' moves focus to TextBox1. The per-box checks below still run after this block, so
            ' whichever box then reports focus also takes its branch and sets clrcounter to 1
            ' again.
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
        ' First clear press: empties only the focused box and arms clrcounter. It stays armed
        ' until the next clear press unless a digit is pressed or a box gains focus in between.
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
    ''' Moving into a box disarms the two-step clear, so a clear press there empties only that box.
    ''' The other eight GotFocus handlers below do the same for their boxes.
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
        ' For example, '7' passes, 'a' or '.' is blocked, and backspace passes as a control
        ' character. Characters let through change only the text; the box's cached value stays as
        ' the keypad last left it.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Moves focus through the boxes in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and back to 1, which
    ''' walks set number, weight and reps for set 1, then set 2, then set 3.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        Dim trigger As Integer
        trigger = 0
        'Advances the focus to the next text box in the workout
        If TextBox1.Focused = True And trigger = 0 Then
            ' Setting trigger stops the later checks from acting on the box that just received
            ' focus; without it, one press starting in TextBox1 could move focus down through
            ' every following box, since each Focus call makes the next If true.
            TextBox2.Focus()
            trigger = 1
        End If
        If TextBox2.Focused = True And trigger = 0 Then
            TextBox3.Focus()
            trigger = 1
        End If
        If TextBox3.Focused = True And trigger = 0 Then
            TextBox4b.Focus()
            trigger = 1
        End If
        If TextBox4b.Focused = True And trigger = 0 Then
            TextBox5.Focus()
            trigger = 1
        End If
        If TextBox5.Focused = True And trigger = 0 Then
            TextBox6.Focus()
            trigger = 1
        End If
        If TextBox6.Focused = True And trigger = 0 Then
            TextBox7b.Focus()
            trigger = 1
        End If
        If TextBox7b.Focused = True And trigger = 0 Then
            TextBox8.Focus()
            trigger = 1
        End If
        If TextBox8.Focused = True And trigger = 0 Then
            TextBox9.Focus()
            trigger = 1
        End If
        ' The last box wraps around to the first. If no box has focus, none of the checks match
        ' and focus stays where it is.
        If TextBox9.Focused = True And trigger = 0 Then
            TextBox1.Focus()
            trigger = 1
        End If
    End Sub
    ''' <summary>
    ''' Save button. Copies the nine cached values into three rows of set number, weight and reps
    ''' and inserts them into Workout_ppc with the user name, today's date and the exercise name,
    ''' then asks the user what to do next. It handles only Click, not DoubleClick as the keypad
    ''' keys do.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        'Insert Data Into Microsoft SQL Server Compact 3.5 Database from Windows Mobile

        CreateDatabase() 'Check to see if database exists and create it if it does`t

        'Invoke debounce clode so that only one save is done for every time
        'the save button is clicked
        If savecounter = 0 Then
            ' savecounter returns to 0 only after the confirmation or error message is answered. An exception other
            ' than SqlCeException leaves this method early with savecounter still at 1, and from
            ' then on this handler does nothing.
            savecounter = 1

            'Workout summary line variables
            exSet1 = textbox1Value
            ' Mapping: boxes 1, 2, 3 form set 1; 4b, 5, 6 set 2; 7b, 8, 9 set 3. Cached values 1,
            ' 80 and 12 in the first three boxes become set_number 1, weight 80 and reps 12 in the
            ' first row, and an empty box stores 0.
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' Today carries no time of day, so the three rows of this save, and any other save on
            ' the same day, share one date value.
            workout_date = Today
            ' A fixed literal is stored as the user name on every row this form saves.
            user_name = "xxx"
            ' The same string goes into the exercise column and into both messages shown to the
            ' user after the save.
            thisexercise = "Cable Abductors"

            Dim answer As MsgBoxResult
            Dim conn As SqlCeConnection = Nothing

            'Work with SQL Server Compact 3.5 Database
            Try
                ' Built inside the Try so that an SqlCeException while opening it reaches the
                ' Catch. The three commands below all use this one connection, which is opened
                ' after the first command is prepared.
                conn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

                ' One command per set, each with its own parameter collection, so the rows do not
                ' share parameter values.
                Dim cmdsets1 As SqlCeCommand = conn.CreateCommand
                Dim cmdsets2 As SqlCeCommand = conn.CreateCommand
                Dim cmdsets3 As SqlCeCommand = conn.CreateCommand

                'Save first set
                cmdsets1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
                            "Values (?,?,?,?,?,?)"

                ' The ? markers are filled by position, so parameters must be added in the same
                ' order as the column list: user_name, date, exercise, set_number, weight, reps.
                ' Their names serve the Item lookups that set the values.
                cmdsets1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmdsets1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                ' user_name and exercise are declared NChar with sizes 30 and 35, the same as
                ' their columns in CreateDatabase.
                cmdsets1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdsets1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdsets1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdsets1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmdsets1.Parameters.Item("user_name").Value = user_name
                cmdsets1.Parameters.Item("date").Value = workout_date
                cmdsets1.Parameters.Item("exercise").Value = thisexercise
                cmdsets1.Parameters.Item("set_number").Value = exSet1
                cmdsets1.Parameters.Item("weight").Value = exWeight1
                cmdsets1.Parameters.Item("reps").Value = exReps1

                'Open the workout database, and if it cannot open, it will be caught by the exception handler at the bottom
                'of the code block
                conn.Open()

                'Save set 1
                cmdsets1.ExecuteNonQuery()

                'Save set 2
                cmdsets2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
                                   "Values (?,?,?,?,?,?)"

                ' Set 2 is built like set 1 but reads exSet2, exWeight2 and exReps2; it runs on
                ' the connection already opened for set 1.
                cmdsets2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmdsets2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmdsets2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdsets2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdsets2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdsets2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmdsets2.Parameters.Item("user_name").Value = user_name
                cmdsets2.Parameters.Item("date").Value = workout_date
                cmdsets2.Parameters.Item("exercise").Value = thisexercise
                cmdsets2.Parameters.Item("set_number").Value = exSet2
                cmdsets2.Parameters.Item("weight").Value = exWeight2
                cmdsets2.Parameters.Item("reps").Value = exReps2

                ' The inserts run one at a time with no transaction. A failure here leaves set 1
                ' stored and sets 2 and 3 missing, and the Catch below reports it.
                cmdsets2.ExecuteNonQuery()

                'Save set 3
                cmdsets3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
                                   "Values (?,?,?,?,?,?)"

                ' Set 3 likewise reads exSet3, exWeight3 and exReps3; once it executes, all three
                ' rows of this save are stored.
                cmdsets3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmdsets3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmdsets3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdsets3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdsets3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdsets3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmdsets3.Parameters.Item("user_name").Value = user_name
                cmdsets3.Parameters.Item("date").Value = workout_date
                cmdsets3.Parameters.Item("exercise").Value = thisexercise
                cmdsets3.Parameters.Item("set_number").Value = exSet3
                cmdsets3.Parameters.Item("weight").Value = exWeight3
                cmdsets3.Parameters.Item("reps").Value = exReps3

                cmdsets3.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' Only SqlCeException is caught. Resetting savecounter before returning lets the
                ' user press save again; rows inserted before the failure stay, and the next save
                ' inserts all three rows again.
                MsgBox("Your " & thisexercise & " sets could not all be saved. " & ex.Message, vbOKOnly, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' Runs on every way out of the Try, including the Exit Sub in the Catch, and
                ' closes the connection only if it reached the open state.
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
            End Try

            ' Shown after the Try only when all three inserts succeeded; a SqlCeException is
            ' reported by the Catch, which returns early.
            answer = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", vbYesNoCancel, "Workout Wizard")
            ' Yes empties every box and its cached value and returns focus to the first box, ready
            ' for three more sets of the same exercise.
            If answer = vbYes Then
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
            ' No hides the form rather than closing it, so the entered values stay in place;
            ' Cancel takes neither branch and leaves the boxes as they are.
            If answer = vbNo Then
                Me.Hide()
            End If
            ' Reset whatever the answer, so the next click on save runs a new save.
            savecounter = 0
        End If
    End Sub

End Class
