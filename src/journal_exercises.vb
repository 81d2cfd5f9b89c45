''' <summary>
''' Shows the sets logged for one exercise, read from a local SQL Server CE database file in My
''' Documents, and opens other forms from its menu. On load it makes sure the database file exists,
''' creating it with the Workout_ppc table if not, then adds the list view's columns and fills the
''' combo box with exercise names. Picking a name queries that exercise's rows into the list view,
''' and Button1 reloads the names. Menu handlers keep each opened form in a shared field on
''' formTracker so it can be shown again later.
''' </summary>
Public Class journal_exercises
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Unlike the handlers below, an existing wizard is closed and replaced, so each click shows a
    ''' new WorkoutWizard instead of the earlier instance.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing = True Then

            formTracker.frmWorkoutWizard = New WorkoutWizard

        Else

            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard

        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' A form is created only when its formTracker field is Nothing; otherwise the stored instance
    ''' is shown again, keeping its state. The handlers below all follow this pattern.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing = True Then

            formTracker.frmshaping = New shaping

        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing = True Then

            formTracker.frmanatomy = New anatomy

        End If
        formTracker.frmanatomy.Show()

    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing = True Then

            formTracker.frmwts = New wts

        End If
        formTracker.frmwts.Show()

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing = True Then

            formTracker.frmtraininglogs = New traininglogs

        End If
        formTracker.frmtraininglogs.Show()

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing = True Then

            formTracker.frmexDemos = New exDemos

        End If
        formTracker.frmexDemos.Show()

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing = True Then

            formTracker.frmMuscleGain = New musclegain

        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing = True Then

            formTracker.frmGetting_Started = New Getting_Started

        End If
        formTracker.frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing = True Then
            formTracker.frmFaqs = New Faqs
        End If
        formTracker.frmFaqs.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing = True Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

#Region " Variables "

    Private testdateholder As String
    ''' <summary>
    ''' Overwritten for each row that LoadDate reads, so after loading it holds the last name in the
    ''' sorted list.
    ''' </summary>
    Private exerciseName As String

    Private longDate As DateTime
    Private longDate2 As DateTime

#End Region

#Region " Db Connection "


    ''' <summary>
    ''' CreateDatabase must run before LoadDate, because LoadDate queries workout_ppc and would fail
    ''' if the file or table did not exist. FormatListView adds columns without clearing them, so it
    ''' runs once per load.
    ''' </summary>
    Private Sub wts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateDatabase()
        Call FormatListView()
        Call LoadDate()

    End Sub

    Private Sub CreateDatabase()
        ' Only the file's existence is checked, so the table is created only when the file itself
        ' is new.
        If IO.File.Exists("\My Documents\pww_dbase.sdf") = True Then

        Else

            Dim engine As System.Data.SqlServerCe.SqlCeEngine

            engine = New System.Data.SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")

            engine.CreateDatabase()
            ' The engine is disposed before a connection is opened on the new file.
            engine.Dispose()

            Dim conn As New System.Data.SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Dim cmdString As String

            Try
                conn.Open()
                ' IDENTITY(0,1) numbers rows from 0 upward in steps of 1. The nchar columns are
                ' fixed-length, so stored text comes back padded with spaces to the column width.
                cmdString = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim cmd As System.Data.SqlServerCe.SqlCeCommand = New System.Data.SqlServerCe.SqlCeCommand(cmdString, conn)
                cmd.CommandType = CommandType.Text

                cmd.ExecuteNonQuery()

            Finally
                conn.Close()
            End Try

        End If

    End Sub

    Private Sub LoadDate()

        Dim conn As System.Data.SqlServerCe.SqlCeConnection = New System.Data.SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
        conn.Open()
        Dim rdr As System.Data.SqlServerCe.SqlCeDataReader
        ' DISTINCT gives one combo entry per exercise, sorted alphabetically.
        Dim selcmd As System.Data.SqlServerCe.SqlCeCommand = New System.Data.SqlServerCe.SqlCeCommand("SELECT DISTINCT exercise FROM workout_ppc ORDER BY exercise ASC", conn)

        rdr = selcmd.ExecuteReader()
        ' Clearing first lets Button1 call this again without duplicating names.
        cmbDate.Items.Clear()
        While rdr.Read()

            ' A NULL exercise value would be DBNull, and converting it to String throws.
            exerciseName = rdr("exercise")

            cmbDate.Items.Add(exerciseName)

        End While
        rdr.Close()
        conn.Close()

    End Sub

    Private Sub FormatListView()
        lvwOrder.View = View.Details
        lvwOrder.Columns.Add("Date", 100, HorizontalAlignment.Center)
        ' A width of -2 sizes the column to fit its header text.
        lvwOrder.Columns.Add("Set#", -2, HorizontalAlignment.Center)
        lvwOrder.Columns.Add("Weight", -2, HorizontalAlignment.Center)
        lvwOrder.Columns.Add("Reps", -2, HorizontalAlignment.Center)
    End Sub

    Private Sub showDate()

        Dim conn As System.Data.SqlServerCe.SqlCeConnection = New System.Data.SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
        conn.Open()
        Dim rdr As System.Data.SqlServerCe.SqlCeDataReader
        Dim wtsholder As Int32
        Dim dateholder As String
        Dim repsholder As Int32
        Dim setholder As Int32


        Dim strSQLCeSelect As String

        ' The three pieces join into "...WHERE (exercise = @exercise) AND set_number!=0 ORDER BY
        ' date,exercise,set_number". Rows with set number 0 are left out, and the remaining rows
        ' are listed by date and then set.
        strSQLCeSelect = "SELECT date,exercise,weight,set_number,reps FROM workout_ppc WHERE "

        strSQLCeSelect = strSQLCeSelect + "(exercise = @exercise"

        strSQLCeSelect = strSQLCeSelect + ") AND set_number!=0 ORDER BY date,exercise,set_number"

        Dim selcmd3 As System.Data.SqlServerCe.SqlCeCommand = New System.Data.SqlServerCe.SqlCeCommand(strSQLCeSelect, conn)
        ' The selected name is passed as a parameter rather than being joined into the SQL text.
        selcmd3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("@exercise", cmbDate.Text))

        rdr = selcmd3.ExecuteReader()
        Dim row As ListViewItem
        lvwOrder.Items.Clear()

        While (rdr.Read())
            ' The datetime is converted to text using the device's current culture format.
            dateholder = rdr("date")
            row = New ListViewItem(dateholder)

            setholder = rdr("set_number")
            ' Integer values are implicitly converted to strings when added as subitems.
            row.SubItems.Add(setholder)


            wtsholder = rdr("weight")
            row.SubItems.Add(wtsholder)

            repsholder = rdr("reps")
            row.SubItems.Add(repsholder)

            lvwOrder.Items.Add(row)
        End While

        rdr.Close()
        conn.Close()

    End Sub

    Private Sub cmbDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDate.SelectedIndexChanged
        ' An index of -1 means nothing is selected, so the list is emptied instead of being
        ' queried.
        If cmbDate.SelectedIndex = -1 Then
            lvwOrder.Items.Clear()

        Else
            showDate()
        End If
    End Sub

#End Region

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Re-reads the exercise names so that exercises logged since the form loaded appear; the
        ' rows already in the list view are left as they are.
        LoadDate()
    End Sub
End Class
