''' <summary>
''' Training journal notes: choosing a date that has notes shows every note saved for it.
''' </summary>
Public Class journal_viewnotes

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private dateText As String
    Private longDate As Date

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing = True Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' CreateDatabase must run first because LoadDate queries notes.
    ''' </summary>
    Private Sub wts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateDatabase()
        LoadDate()
    End Sub

    ''' <summary>
    ''' This runs only when the .sdf file is missing. Both tables are created together, so an
    ''' existing file is taken to already hold them.
    ''' </summary>
    Private Sub CreateDatabase()
        ' Determine whether the database exists.
        If System.IO.File.Exists("\My Documents\pww_dbase.sdf") = False Then
        Else
            Exit Sub
        End If

        'Create Database
        Dim eng As SqlServerCe.SqlCeEngine = _
        New SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
        eng.CreateDatabase()
        eng.Dispose()

        'Create Connection
        Dim con As SqlServerCe.SqlCeConnection = New _
        SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")

        Try
            con.Open()

            'Create SQL Command
            Dim sql As String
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
        SqlServerCe.SqlCeCommand("SELECT DISTINCT date FROM notes " & _
                                 "ORDER BY date DESC", con)

        Dim dr As SqlServerCe.SqlCeDataReader = cmd.ExecuteReader()

        'clear the cmbDate List
        cmbDate.Items.Clear()

        'Put the data into the list
        Do While dr.Read = True
            ' The date becomes text in the current culture and is parsed back by CDate in
            ' showNotes.
            dateText = dr("date")
            cmbDate.Items.Add(dateText)
        Loop
        dr.Close()

        con.Close()
    End Sub

    Private Sub showNotes()
        'Set Connection
        Dim con As SqlServerCe.SqlCeConnection = New SqlServerCe.SqlCeConnection( _
                            "Data Source=\My Documents\pww_dbase.sdf")
        con.Open()
        Try

            'Create SQL Command
            Dim sql As String
            sql = "SELECT words FROM notes WHERE "
            sql += "(date = ?"
            sql += ") "

            Dim cmd As SqlServerCe.SqlCeCommand = New SqlServerCe.SqlCeCommand(sql, con)
            cmd.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
            cmd.Parameters("date").Value = CDate(cmbDate.Text)
            Dim dr As SqlServerCe.SqlCeDataReader = cmd.ExecuteReader()

            'Load Data into text box
            longDate = CDate(cmbDate.Text)
            TextBox1.Text = longDate.ToLongDateString()

            ' Every note saved for the date is shown, each on its own line.
            TextBox2.Text = ""
            While dr.Read() = True
                If TextBox2.Text <> "" Then TextBox2.Text &= vbCrLf
                TextBox2.Text &= dr("words")
            End While
            dr.Close()
        Finally
            con.Close()
        End Try
    End Sub

    Private Sub cmbDate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDate.SelectedIndexChanged
        If cmbDate.SelectedIndex = -1 Then
            TextBox2.Text = ""
            TextBox1.Text = " "
        Else
            showNotes()
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        LoadDate()
    End Sub

End Class
