Imports System.Data
Imports System.Data.SqlServerCe
Imports System.IO


Partial Public Class journal_erase_exercise
    Inherits System.Windows.Forms.Form

    Private testdateholder As String
    Private itemText As String
    Private longDate As Date
    Private longDate2 As Date

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

	Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
		' Close disposes the form, so a fresh instance is created every time rather than showing
		' the closed one.
		If frmWorkoutWizard Is Nothing Then
			frmWorkoutWizard = New WorkoutWizard()
		Else : frmWorkoutWizard.Close()
			frmWorkoutWizard = New WorkoutWizard()
		End If
		frmWorkoutWizard.Show()
	End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If frmshaping Is Nothing Then
		frmshaping = New shaping()

		End If
		frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If frmanatomy Is Nothing Then
		frmanatomy = New anatomy()

		End If
		frmanatomy.Show()
	End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If frmwts Is Nothing Then
        frmwts = New wts()

		End If
		frmwts.Show()
	End Sub


    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If frmtraininglogs Is Nothing Then
		frmtraininglogs = New traininglogs()

		End If
		frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then
        frmexDemos = New exDemos()

        End If
        frmexDemos.Show()
    End Sub

	Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If frmMuscleGain Is Nothing Then
		frmMuscleGain = New musclegain()

		End If
		frmMuscleGain.Show()
	End Sub


	Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If frmGetting_Started Is Nothing Then
		frmGetting_Started = New Getting_Started()

		End If
		frmGetting_Started.Show()
	End Sub

	Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If frmFaqs Is Nothing Then
		frmFaqs = New Faqs()

		End If
		frmFaqs.Show()
	End Sub

	Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If frmSaving_and_Viewing_Workouts Is Nothing Then
		frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts()

		End If
		frmSaving_and_Viewing_Workouts.Show()
	End Sub

	Private Sub wts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		' The database must exist before LoadDate queries it. FormatListView adds columns, so it
		' runs only once per load.
		CreateDatabase()

		FormatListView()

		LoadDate()


	End Sub

	Private Sub CreateDatabase()
		' Check to see if the database already exists.
		If File.Exists("\My Documents\pww_dbase.sdf") Then


			' An existing file is used as is. The Workout_ppc table is only created together with
			' a new database file.
			Return

		End If
		' Create an instance of the engine class and use that object to create the database.
		Dim eng As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
		eng.CreateDatabase()
		eng.Dispose()

		' Create a table in the database by first creating a connection object and a query object.
		Dim connection As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
		Try
			connection.Open()
			' IDENTITY(0,1) numbers rows from 0 upward in steps of 1.
			Dim tsql As String = _
				"CREATE TABLE Workout_ppc (" & _
				"exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
				"user_name nchar(30)," & _
				"date datetime," & _
				"exercise nchar(35)," & _
				"set_number int," & _
				"weight int," & _
				"reps int," & _
				"comment nchar(255))"
			Dim com As New SqlCeCommand(tsql, connection)
			com.CommandType = CommandType.Text
			com.ExecuteNonQuery()
		Finally
			connection.Close()
		End Try
	End Sub

	Private Sub LoadDate()

		' Create a connection object and an SQLcommand object.
		Dim connection As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
		connection.Open()
		' The newest date is listed first.
		Dim cmd As New SqlCeCommand("SELECT DISTINCT date FROM workout_ppc ORDER BY date DESC", connection)

		' Create a DataReader object from the SQLcommand.
		Dim dataReader As SqlCeDataReader = cmd.ExecuteReader()

		' Update the cmbFirst's list in memory with data from the database.
		cmbDate.Items.Clear()

		While dataReader.Read()
			' The datetime becomes a string in the current culture. The date handlers parse it
			' back with CDate, so the list and the parse must use the same culture.
			itemText = dataReader("date")
			cmbDate.Items.Add(itemText)
		End While

		' Clean up after the program
		dataReader.Close()
		connection.Close()

	End Sub

	Private Sub FormatListView()
		lvwOrder.View = View.Details

		lvwOrder.Columns.Add("Exercise", 75, HorizontalAlignment.Right)
		lvwOrder.Columns.Add("Set#", 50, HorizontalAlignment.Right)
		lvwOrder.Columns.Add("Weight", 50, HorizontalAlignment.Right)
		lvwOrder.Columns.Add("Reps", 50, HorizontalAlignment.Right)

	End Sub

	Private Sub showDate()
		' Create a connection object and an SQLcommand object.
		Dim connection As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
		connection.Open()
		Try

			Dim weight As Integer
			Dim set_number As Integer
			Dim reps As Integer
			Dim exercise As String

			' Create a string and use it to set the SQLcommand's text.
			Dim tsql As String = _
				"SELECT exercise,weight,set_number,reps FROM workout_ppc WHERE "
			tsql += "(date = @date"
			' Rows with set number 0 are left out of this list, but the delete in Button2_Click
			' removes every row for the exercise and date, including those.
			tsql += ") AND set_number!=0 ORDER BY exercise, set_number"
			Dim cmd As New SqlCeCommand(tsql, connection)
			' The match is on the exact datetime, time of day included. Entries stored at other times
			' on the same day form separate list items and do not match.
			cmd.Parameters.Add(New SqlCeParameter("@date", CDate(cmbDate.Text)))

			' Create a DataReader object from 'cmd'.
			Dim dataReader As SqlCeDataReader = cmd.ExecuteReader()

			Dim lvi As ListViewItem

			longDate = cmbDate.Text
			TextBox1.Text = longDate.ToLongDateString

			' Update the list view with data from the database.
			lvwOrder.Items.Clear()

			' Every column read here must be non-null, because DBNull cannot be converted to String or
			' Integer.
			Do While dataReader.Read()
				exercise = dataReader("exercise")
				lvi = New ListViewItem(exercise)
				set_number = dataReader("set_number")
				' The order of the sub-items must match the column order set in FormatListView.
				lvi.SubItems.Add(set_number)
				weight = dataReader("weight")
				lvi.SubItems.Add(weight)
				reps = dataReader("reps")
				lvi.SubItems.Add(reps)
				lvwOrder.Items.Add(lvi)
			Loop

			' Clean up after the program
			dataReader.Close()
		Finally
			connection.Close()
		End Try

	End Sub

    Private Sub cmbDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDate.SelectedIndexChanged

        If cmbDate.SelectedIndex = -1 Then
            lvwOrder.Items.Clear()
            cmbExercise.Items.Clear()
            TextBox1.Text = " "
        Else : showDate()
            LoadExercise()
        End If

    End Sub

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

		' Only the date list is reloaded. The entries and the exercise list stay as they are until
		' a date is selected.
		LoadDate()

	End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'This routine "erases" entries for the selected exercise and date chosen by the user.
        If Not IsDate(cmbDate.Text) Or cmbExercise.Text = "" Then

            ' When both boxes are empty, only the date message is shown.
            If Not IsDate(cmbDate.Text) Then
                MsgBox("Please select the date that you wish to delete.", MsgBoxStyle.OkOnly, "Workout Wizard")
            ElseIf cmbExercise.Text = "" Then
                MsgBox("Please select the exercise that you wish to delete.", MsgBoxStyle.OkOnly, "Workout Wizard")
            End If

        Else : Dim result = MsgBox("All " & cmbExercise.Text & " entries made on " & cmbDate.Text & " will be permanently deleted.", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            ' Only Yes deletes. No and Cancel both leave the data unchanged.
            If result = MsgBoxResult.Yes Then
                ' Create a connection object and an SQLcommand object.
                Dim connection As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
                connection.Open()
                ' Create a string and use it to set the SQLcommand's text.
                Dim sqlString As String = "DELETE FROM workout_ppc WHERE "
                sqlString += "(date = @date"
                sqlString += ") AND "
                sqlString += "(exercise = @exercise"
                sqlString += ")"
                Dim cmd As New SqlCeCommand(sqlString, connection)
                ' The delete uses the same exact datetime match as the list, so only rows stored
                ' with this exact value are removed.
                cmd.Parameters.Add(New SqlCeParameter("@date", CDate(cmbDate.Text)))
                cmd.Parameters.Add(New SqlCeParameter("@exercise", cmbExercise.Text))

                ' Create a DataReader object from 'cmd'.
                Dim dataReader As SqlCeDataReader = cmd.ExecuteReader()
                ' Clean up after the program
                dataReader.Close()
                connection.Close()
                ' This is shown after every Yes, whether one row, many rows or none matched. The
                ' list view keeps its rows until a date is chosen again.
                MsgBox("The entry has been deleted.", MsgBoxStyle.OkOnly, "Workout Wizard")
            End If
        End If

    End Sub

	Private Sub LoadExercise()

		' Create a connection object and an SQLcommand object.
		Dim connection As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
		connection.Open()

		' Create a string and use it to set the SQLcommand's text.
		Dim cmd As SqlCeCommand
		Dim tsql As String = _
			"SELECT DISTINCT exercise FROM workout_ppc WHERE"
		tsql += "(date = @date"
        tsql += ") ORDER BY exercise ASC"
		cmd = New SqlCeCommand(tsql, connection)
		cmd.Parameters.Add(New SqlCeParameter("@date", CDate(cmbDate.Text)))

		' Create a DataReader object from the SQLcommand.
		Dim dataReader As SqlCeDataReader = cmd.ExecuteReader()

		' Update the cmbFirst's list in memory with data from the database.
		cmbExercise.Items.Clear()

		While dataReader.Read()
			itemText = dataReader("exercise")
			cmbExercise.Items.Add(itemText)
		End While

		' Clean up after the program
		dataReader.Close()
		connection.Close()

	End Sub
End Class
