''' <summary>
''' Runs a small workout-journal form that keeps a local SQL Server Compact file in My Documents,
''' lists the dates that have logged workouts, and lets notes be read and saved against a chosen
''' date. On load it creates the file and its two tables if the file is absent, builds the list view
''' columns, then fills the date box. Choosing a date fills a read-only summary from the Workout_ppc
''' table, and the notes panel reads and writes the notes table keyed by that same date text. The
''' date panel and notes panel share one area and are switched with BringToFront, while menu
''' handlers open other forms through shared references held on formTracker.
''' </summary>
Public Class journal_addnotes

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private dateText As String
    Private longDate As Date

    ''' <summary>
    ''' Re-entry guard for savenotes: 1 while a save is in progress, 0 otherwise, so a second call
    ''' during the save or its message boxes does nothing.
    ''' </summary>
    Private savecounter As Integer = 0

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Unlike the other menu handlers, this one closes any existing wizard and builds a new
        ' one, so the wizard always starts from a fresh instance instead of being reshown.
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The menu handlers below reuse the instance held on formTracker if there is one, so
        ' repeated clicks show the same form rather than opening copies.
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

    Private Sub Worsheetbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Worsheetbtn.Click

        ' This check keeps the CDate call below from getting empty or non-date text.
        If Not IsDate(cmbDate.Text) Then
            MsgBox("Sorry, notes can only be added to specific dates. Please go back and select a date or save a worksheet.", , "Workout Wizard")
        Else
            ' The notes panel is shown only after the date check passes, so the text later read by
            ' savenotes is a value CDate can parse.
            notes_panel.BringToFront()
            TextBox2.Focus()
            ' Cleared before the query so a date with no notes shows an empty box instead of the
            ' previous date's note.
            TextBox2.Text = ""
            'Set Connection
            Dim con As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection( _
                                "Data Source=\My Documents\pww_dbase.sdf")
            con.Open()

            'Create SQL Command
            Dim sql As String
            sql = "SELECT words FROM notes WHERE "
            sql += "(date = ?"
            sql += ") ORDER BY exercise_id"

            Dim cmd As SqlServerCe.SqlCeCommand = New SqlServerCe.SqlCeCommand(sql, con)
            cmd.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
            cmd.Parameters("date").Value = CDate(cmbDate.Text)
            Dim dr As SqlServerCe.SqlCeDataReader = cmd.ExecuteReader()

            Dim notetext As String

            ' Each row read overwrites the box, so with several notes for a date only the last row
            ' read is shown; rows are ordered by exercise_id, so that is the latest note.
            While dr.Read() = True
                notetext = dr("words")
                TextBox2.Text = notetext
            End While
            dr.Close()
            con.Close()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Returns to the date panel; the notes text is left in the box and is not saved by this
        ' step.
        date_panel.BringToFront()

    End Sub
    Private Sub journal_addnotes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters: the database file and tables must exist before LoadDate queries
        ' Workout_ppc, and the columns must exist before showDate adds sub-items.
        CreateDatabase()
        FormatListView()
        LoadDate()
    End Sub
    Private Sub CreateDatabase()
        ' Determine whether the database exists.
        If System.IO.File.Exists("\My Documents\pww_dbase.sdf") = False Then
        Else
            Exit Sub
        End If

        'Create Database
        Dim eng As SqlServerCe.SqlCeEngine = _
        New SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
        ' The engine creates the empty file before any connection is opened, because opening a
        ' connection needs the file to be present.
        eng.CreateDatabase()
        eng.Dispose()

        'Create Connection
        Dim con As SqlServerCe.SqlCeConnection = New _
        SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")

        Try
            con.Open()

            'Create SQL Command
            Dim sql As String
            ' IDENTITY(0,1) numbers rows 0, 1, 2 and so on in insert order, which is what lets
            ' ORDER BY exercise_id follow save order.
            sql = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"

            'Create Command
            Dim cmd As SqlServerCe.SqlCeCommand = New _
            SqlServerCe.SqlCeCommand(sql, con)
            cmd.CommandType = CommandType.Text
            'Execute Command
            cmd.ExecuteNonQuery()

            'Create SQL Command
            sql = "CREATE TABLE notes (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,words nchar(255))"

            'Create Command
            cmd.CommandText = sql
            'Execute Command
            cmd.ExecuteNonQuery()

        Finally
            con.Close()
        End Try
    End Sub

    Private Sub LoadDate()
        'Set Connection
        Dim con As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection( _
                            "Data Source=\My Documents\pww_dbase.sdf")
        con.Open()

        'Create SQL Command
        Dim cmd As SqlServerCe.SqlCeCommand = New _
        SqlServerCe.SqlCeCommand("SELECT DISTINCT date FROM workout_ppc " & _
                                 "ORDER BY date DESC", con)

        Dim dr As SqlServerCe.SqlCeDataReader = cmd.ExecuteReader()

        'clear the cmbDate List
        cmbDate.Items.Clear()

        'Put the data into the list
        Do While dr.Read = True
            ' Assigning to a String turns each stored datetime into text; that text becomes
            ' cmbDate.Text and is parsed back with CDate when querying, so the round trip must
            ' yield the same value.
            dateText = dr("date")
            cmbDate.Items.Add(dateText)
        Loop
        dr.Close()

        con.Close()
    End Sub

    Private Sub FormatListView()

        ' Called once at load; calling it again would append a second set of the four columns.
        lvwOrder.View = View.Details

        lvwOrder.Columns.Add("Exercise", 130, HorizontalAlignment.Center)

        ' A width of -2 sizes the column to its header text; the column order here must match the
        ' sub-item order added in showDate.
        lvwOrder.Columns.Add("Set#", -2, HorizontalAlignment.Center)

        lvwOrder.Columns.Add("Weight", -2, HorizontalAlignment.Center)

        lvwOrder.Columns.Add("Reps", -2, HorizontalAlignment.Center)

    End Sub

    Private Sub showDate()
        'Set Connection
        Dim sql As String
        Dim con As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection( _
                            "Data Source=\My Documents\pww_dbase.sdf")

        con.Open()
        Try

            'Create SQL Command
            sql = "SELECT exercise,weight,set_number,reps FROM workout_ppc WHERE "
            sql += "(date = ?"
            ' Rows with set_number 0 are left out; for an exercise stored with sets 0, 1 and 2,
            ' only sets 1 and 2 are listed, sorted by exercise name then set.
            sql += ") AND set_number!=0 ORDER BY exercise, set_number"

            Dim cmd As SqlServerCe.SqlCeCommand = New SqlServerCe.SqlCeCommand(sql, con)
            cmd.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
            cmd.Parameters("date").Value = CDate(cmbDate.Text)

            Dim dr As SqlServerCe.SqlCeDataReader = cmd.ExecuteReader()

            Dim lvi As ListViewItem

            Dim r As Integer

            Dim result As Integer

            'Load Data into text box

            longDate = CDate(cmbDate.Text)

            ' Shows the selected date in the long format of the device culture, separate from the
            ' short text held in the combo box.
            TextBox1.Text = longDate.ToLongDateString()

            'Clear lvw list each time
            lvwOrder.Items.Clear()

            While dr.Read() = True

                Dim ex_name As String = dr("exercise")

                lvi = New ListViewItem(ex_name)

                r = dr("set_number")
                ' Sub-items go in set, weight, reps order to line up with the Set#, Weight and
                ' Reps columns after the Exercise text.
                lvi.SubItems.Add(r.ToString)

                Dim d As Integer = dr("weight")
                lvi.SubItems.Add(d.ToString)

                result = dr("reps")
                lvi.SubItems.Add(result.ToString)

                lvwOrder.Items.Add(lvi)

            End While
            dr.Close()
        Finally
            con.Close()
        End Try

    End Sub

    Private Sub cmbDate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDate.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, so the view is blanked instead of running
        ' showDate, whose CDate would be given non-date text.
        If cmbDate.SelectedIndex = -1 Then
            lvwOrder.Items.Clear()
            TextBox1.Text = " "
        Else
            showDate()
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        LoadDate()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Sets a single space rather than an empty string, so saving right after this stores a
        ' one-space note.
        TextBox2.Text = " "
        TextBox2.Focus()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        savenotes()
    End Sub
Public Sub savenotes()
    If savecounter = 0 Then
        savecounter = 1
        ' Every note is stored under this fixed user name.
        Dim user_nameString As String = "xxx"
        Dim wordstString As String = TextBox2.Text
        Dim dateRawString As String = cmbDate.Text
        ' Parsed before the Try, so only a SqlCeException from the insert is handled by the Catch
        ' below.
        Dim dateString As Date = CDate(dateRawString)

        Dim con As SqlServerCe.SqlCeConnection = Nothing
        Dim res As MsgBoxResult
        Try

            con = New SqlServerCe.SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

            Dim cmd As SqlServerCe.SqlCeCommand = con.CreateCommand
            'insert statement with parameters
            cmd.CommandText = "Insert Into notes(user_name,date,words) Values (?,?,?)"
            'add parameters
            cmd.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
            ' The '?' markers are positional, so the parameters must be added in user_name, date,
            ' words order; values are then set by name, so their order is free.
            cmd.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
            ' NChar is fixed length, so stored words are padded out to 255 characters when read
            ' back.
            cmd.Parameters.Add(New SqlServerCe.SqlCeParameter("words", SqlDbType.NChar, 255))

            'Now I've added the values:
            cmd.Parameters("user_name").Value = user_nameString
            cmd.Parameters("words").Value = wordstString
            cmd.Parameters("date").Value = dateString
            'open connection and execute 
            con.Open()
            cmd.ExecuteNonQuery()

        Catch ex As SqlServerCe.SqlCeException
            MsgBox("Sorry, your notes could not be saved. " & ex.Message, , "Workout Wizard")
            ' The guard is reset before Exit Sub so a later save can be tried; the Finally block
            ' still runs and closes the connection.
            savecounter = 0
            Exit Sub
        Finally
            If (con.State = ConnectionState.Open) Then
                con.Close()
            End If
        End Try

        ' Both answers return to the date panel; only No also hides the form, leaving it ready for
        ' reuse when shown again.
        res = MsgBox("Your notes for " & dateString & " have been saved. Would you like to add another note for a different date?", MsgBoxStyle.YesNo, "Workout Wizard")
        If res = MsgBoxResult.Yes Then
            date_panel.BringToFront()
        Else
            date_panel.BringToFront()
            Me.Hide()
        End If
        ' Reset only after the user answers the message box, so clicks during that dialog cannot
        ' start a second insert.
        savecounter = 0
    End If
End Sub
End Class
