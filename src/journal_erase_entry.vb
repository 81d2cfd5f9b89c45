Public Class journal_erase_entry

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim testdateholder As String
    Dim dateText As String
    Dim longDate As Date
    Dim longDate2 As Date

    'Create a method to Open New Form
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Home closes any open instance and shows a new one, so it always starts with fresh state.
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The existing instance is reused; one is created only on first use.
        If frmshaping Is Nothing Then
            frmshaping = New shaping
        End If
        frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy
        End If
        frmanatomy.Show()
    End Sub


    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then
            frmwts = New wts
        End If
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs
        End If
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos
        End If
        frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmGetting_Started Is Nothing Then
            frmGetting_Started = New Getting_Started
        End If
        frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmFaqs Is Nothing Then
            frmFaqs = New Faqs
        End If
        frmFaqs.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmSaving_and_Viewing_Workouts Is Nothing Then
            frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        frmSaving_and_Viewing_Workouts.Show()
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

                ' IDENTITY(0,1) numbers rows from 0 in steps of 1, so the first row saved gets id 0.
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

        ' DISTINCT gives one entry per stored datetime value, newest first; rows saved on the same
        ' day with different times show as separate entries.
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
            ' The date becomes text in the current culture; showDate and the delete both use this
            ' same text.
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
        lvwOrder.Columns.Add("Exercise", 130, HorizontalAlignment.Left)
        ' A width of -2 sizes the column to fit its header text; Exercise keeps a fixed 130
        ' pixels.
        lvwOrder.Columns.Add("Set#", -2, HorizontalAlignment.Left)
        lvwOrder.Columns.Add("Weight", -2, HorizontalAlignment.Left)
        lvwOrder.Columns.Add("Reps", -2, HorizontalAlignment.Left)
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
            ' The combo text's date is bound as a parameter instead of being joined into the SQL string.
            objCmd.Parameters.AddWithValue("@date", CDate(cmbDate.Text))

            Dim dr As SqlServerCe.SqlCeDataReader

            ' use the ExecuteReader method of the command object to
            ' execute the SQL and return a reader to the resultset
            dr = objCmd.ExecuteReader

            '--------Show User the selected date in TextBox1.
            longDate = CDate(cmbDate.Text)
            ' The combo text is parsed back into a Date so the chosen day can be shown in long form.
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

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' An empty combo, or text that is not a date, stops here before any connection is opened.
        If Not IsDate(cmbDate.Text) Then
            MsgBox("Please select the date that you wish to delete.", , "Workout Wizard")
        Else
            Dim btnclick As MsgBoxResult
            btnclick = MsgBox("Are you sure you want to erase this page from your training journal? All entries made on " & _
                               cmbDate.Text & " will be permanently deleted.", MsgBoxStyle.YesNoCancel, "Workout Wizard")

            ' Only Yes deletes; No and Cancel both leave the data untouched.
            If btnclick = MsgBoxResult.Yes Then
                Dim objCmd As SqlServerCe.SqlCeCommand
                Dim dr As SqlServerCe.SqlCeDataReader

                Dim objCeConnection As New SqlServerCe.SqlCeConnection _
                       ("Data Source=\My Documents\pww_dbase.sdf")

                objCeConnection.Open()

                'Create SQL String
                Dim strSQL As String    '   Create SQL string.
                strSQL = "DELETE FROM workout_ppc WHERE "
                strSQL += "(date = @date"
                strSQL += ") "

                '-----Delete the date and all related entries
                objCmd = New SqlServerCe.SqlCeCommand( _
                     strSQL, objCeConnection)
                ' The parameter is the date CDate reads from the combo text LoadDate built, so
                ' rows match only when that text converts back to the same datetime.
                objCmd.Parameters.AddWithValue("@date", CDate(cmbDate.Text))
                dr = objCmd.ExecuteReader

                ' Notes for the same date are removed next, on the same connection; no transaction
                ' wraps the two commands, so a failure here leaves the workout rows already
                ' deleted.
                strSQL = "DELETE FROM notes WHERE "
                strSQL += "(date = @date"
                strSQL += ") "

                '-----Delete the date and all related entries
                objCmd = New SqlServerCe.SqlCeCommand( _
                     strSQL, objCeConnection)
                objCmd.Parameters.AddWithValue("@date", CDate(cmbDate.Text))
                dr = objCmd.ExecuteReader

                ' close the reader
                dr.Close()
                ' close the connection to the database
                objCeConnection.Close()

                MsgBox("The page has been deleted.", , "Workout Wizard")
            End If
        End If
    End Sub
End Class
