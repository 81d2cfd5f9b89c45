''' <summary>
''' Training journal by date: choosing a saved workout date lists that day's sets.
''' </summary>
Public Class journal_dates

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Dim dateText As String
    Dim longDate As Date

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing = True Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub

    Private Sub wts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The database file and table must exist before LoadDate queries them, and the columns
        ' must exist before any rows are added.
        CreateDatabase()
        FormatListView()
        LoadDate()

    End Sub

    ''' <summary>
    ''' Runs only when the file is missing; an existing file is used as it is.
    ''' </summary>
    Private Sub CreateDatabase()

        ' check for the existence of the DB file and
        ' create one if it doesn't exist
        If System.IO.File.Exists("\My Documents\pww_dbase.sdf") = False Then
            ' initialize the CreateEngine object used to create
            ' a local database file on the device
            Dim objCreateEngine As New SqlServerCe.SqlCeEngine _
                   ("data source=\My Documents\pww_dbase.sdf")

            ' create the database file
            objCreateEngine.CreateDatabase()
            objCreateEngine.Dispose()

            ' create a connection object that will connect
            ' to the new empty database
            Dim objCeConnection As New SqlServerCe.SqlCeConnection _
                          ("Data Source=\My Documents\pww_dbase.sdf")

            ' open the connection so we can send SQL to it
            Try
                objCeConnection.Open()

                Dim strCreateTableSQL As String
                ' build a string containing the SQL to create the table
                strCreateTableSQL = "CREATE TABLE Workout_ppc " & _
                           "(exercise_id int IDENTITY(0,1) Primary Key " & _
                           "NOT NULL,user_name nchar(30),date datetime,exercise " & _
                           "nchar(35),set_number int,weight int,reps" & _
                           " int,comment nchar(255))"

                ' create a command object that will create the required table
                Dim objCmd As New SqlServerCe.SqlCeCommand(strCreateTableSQL, _
                                                        objCeConnection)

                ' execute the SQL against the database by using our command object
                objCmd.CommandType = CommandType.Text
                objCmd.ExecuteNonQuery()

            Finally
                ' close the connection
                objCeConnection.Close()
            End Try
        End If
    End Sub


    '-----Load combobox with workout dates currently in workout_ppc table
    Private Sub LoadDate()

        ' initialize the connection object
        Dim objCeConnection As New SqlServerCe.SqlCeConnection _
            ("Data Source=\My Documents\pww_dbase.sdf")

        ' open the connection
        objCeConnection.Open()

        ' One entry per stored datetime value, newest first.
        Dim objCmd As New SqlServerCe.SqlCeCommand( _
            "SELECT DISTINCT date FROM workout_ppc ORDER BY date DESC", _
          objCeConnection)

        Dim dr As SqlServerCe.SqlCeDataReader

        ' use the ExecuteReader method of the command object to
        ' execute the SQL and return a reader to the resultset
        dr = objCmd.ExecuteReader

        ' Cleared before refilling so that Refresh never lists a date twice.
        cmbDate.Items.Clear()

        Do While dr.Read
            ' The date becomes text in the current culture; showDate parses this same text back.
            dateText = CStr(dr.Item("date"))

            cmbDate.Items.Add(dateText)

        Loop

        ' close the reader
        dr.Close()

        ' close the connection to the database
        objCeConnection.Close()

    End Sub


    ''' <summary>
    ''' Adds columns on every call, so it must run only once per form.
    ''' </summary>
    Private Sub FormatListView()
        ' set the view to show details
        lvwOrder.View = View.Details

        ' add the columns to the ListView control
        ' The widths add up to the list's inner width, so all four columns show without scrolling.
        lvwOrder.Columns.Add("Exercise", 88, HorizontalAlignment.Left)
        lvwOrder.Columns.Add("Set#", 36, HorizontalAlignment.Left)
        lvwOrder.Columns.Add("Weight", 48, HorizontalAlignment.Left)
        lvwOrder.Columns.Add("Reps", 40, HorizontalAlignment.Left)
    End Sub


    '----- Loads Workout info based on selection from combo box, filling txtbox and listview.
    Private Sub showDate()

        ' create a connection object
        Dim objCeConnection As New SqlServerCe.SqlCeConnection _
           ("Data Source=\My Documents\pww_dbase.sdf")

        ' open the connection
        objCeConnection.Open()
        Try

            Dim strSQL As String    '   Create SQL string.
            strSQL = "SELECT exercise,weight,set_number,reps " & _
                     "FROM workout_ppc WHERE "
            strSQL += "(date = @date"
            ' Rows with set number 0 are left out, and the rows come back grouped by exercise in set
            ' order.
            strSQL += ") AND set_number!=0 ORDER BY exercise, set_number"

            ' create a command object
            Dim objCmd As New SqlServerCe.SqlCeCommand( _
                                                 strSQL, objCeConnection)
            ' The chosen date is bound as a DateTime, which matches the stored datetime exactly.
            objCmd.Parameters.Add(New SqlServerCe.SqlCeParameter("@date", CDate(cmbDate.Text)))

            Dim dr As SqlServerCe.SqlCeDataReader

            ' use the ExecuteReader method of the command object to
            ' execute the SQL and return a reader to the resultset
            dr = objCmd.ExecuteReader

            '--------Show User the selected date in TextBox1.
            longDate = CDate(cmbDate.Text)
            TextBox1.Text = longDate.ToLongDateString

            ' Old rows are cleared so that switching dates never mixes two days in the list.
            lvwOrder.Items.Clear()
            ' loop through the resultset, popluating the listview
            Do While dr.Read

                Dim exercise As String
                Dim w As Integer
                Dim r As Integer
                Dim se As Integer

                exercise = CStr(dr.Item("exercise"))
                Dim objLItem As New System.Windows.Forms.ListViewItem(exercise)

                se = CInt(dr.Item("set_number"))
                objLItem.SubItems.Add(CStr(se))

                w = CInt(dr.Item("weight"))
                objLItem.SubItems.Add(CStr(w))

                r = CInt(dr.Item("reps"))
                objLItem.SubItems.Add(CStr(r))

                lvwOrder.Items.Add(objLItem)

            Loop

            ' close the reader
            dr.Close()

        Finally
            ' close the connection to the database
            objCeConnection.Close()
        End Try

    End Sub

    Private Sub cmbDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDate.SelectedIndexChanged

        If cmbDate.SelectedIndex = -1 Then
            lvwOrder.Items.Clear()
            TextBox1.Text = " "
        Else
            showDate()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Reads the dates again so that days saved or erased since the form loaded are shown.
        LoadDate()
    End Sub

End Class
