' Records up to three sets of leg extensions, each a set number, weight and reps, and saves them
' as rows in a local SQL Server Compact database file. Nine entry boxes form three rows of three.
' Picture boxes act as an on-screen keypad: the digit keys append to whichever box has focus and
' copy its parsed value into a matching integer field, a clear key empties one box or all of them,
' and a next key moves focus through the boxes in a cycle. The save key creates the database file
' and table if the file is missing, inserts one row per set from the integer fields, then asks
' whether more sets follow. The menu handlers open other forms through instance references kept in
' formTracker.
Imports System.IO
Imports System.Data.SqlServerCe


Partial Public Class Leg_Extensions_Sheet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Numeric copies of the entry boxes, kept in step by the keypad and clear handlers and read by
    ''' the save handler. TextBox1, TextBox2 and TextBox3 hold the set number, weight and reps of
    ''' the first saved row.
    ''' </summary>
    Dim textbox1Value, textbox2Value As Integer
    Dim textbox3Value As Integer
    ''' <summary>
    ''' TextBox4b, TextBox5 and TextBox6 supply the set number, weight and reps of the second saved
    ''' row.
    ''' </summary>
    Dim textbox4bValue, textbox5Value As Integer
    Dim textbox6Value As Integer
    ''' <summary>
    ''' TextBox7b, TextBox8 and TextBox9 supply the set number, weight and reps of the third saved
    ''' row.
    ''' </summary>
    Dim textbox7bValue, textbox8Value, textbox9Value As Integer

    ''' <summary>
    ''' A value of 1 means the last clear press emptied the focused box and nothing has happened
    ''' since, so the next clear press empties every box. Each digit press and each box gaining
    ''' focus sets it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while a save is running, and the save handler returns at once if it is not 0. It
    ''' goes back to 0 after a failed insert or after the user answers the confirmation prompt.
    ''' </summary>
    Dim savecounter As Integer = 0

    ''' <summary>
    ''' Both are filled in only by the save handler, just before the rows are inserted.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As DateTime

    ''' <summary>
    ''' Entry point that runs this form as the application's main window.
    ''' </summary>
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Leg_Extensions_Sheet)
    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, this one closes any wizard that is already open and builds a
    ''' new one, so a click here starts with a fresh wizard in both branches.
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
    ''' Show-or-create pattern used by the menu handlers below: the form instance kept in
    ''' formTracker is reused when it exists, so repeated clicks show one instance instead of
    ''' creating another.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
            formTracker.frmshaping.Show()
        Else
            formTracker.frmshaping.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same reuse pattern for the anatomy form reference.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
            formTracker.frmanatomy.Show()
        Else
            formTracker.frmanatomy.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same reuse pattern for the wts form reference.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
            formTracker.frmwts.Show()
        Else
            formTracker.frmwts.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same reuse pattern for the traininglogs form reference.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
            formTracker.frmtraininglogs.Show()
        Else
            formTracker.frmtraininglogs.Show()
        End If
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
            formTracker.frmexDemos.Show()
        Else
            formTracker.frmexDemos.Show()
        End If
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
            formTracker.frmMuscleGain.Show()
        Else
            formTracker.frmMuscleGain.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same reuse pattern for the Getting_Started form reference.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started
            formTracker.frmGetting_Started.Show()
        Else
            formTracker.frmGetting_Started.Show()
        End If
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs
            formTracker.frmFaqs.Show()
        Else
            formTracker.frmFaqs.Show()
        End If
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
            formTracker.frmSaving_and_Viewing_Workouts.Show()
        Else
            formTracker.frmSaving_and_Viewing_Workouts.Show()
        End If
    End Sub

    ''' <summary>
    ''' Starting focus matters because every keypad handler acts only on the focused box, so the
    ''' first digit pressed goes into the first row's set box.
    ''' </summary>
    Private Sub Leg_Extensions_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Makes sure the database file exists before a save. Exceptions are not caught here, so they
    ''' reach the save handler before its own Try block.
    ''' </summary>
    Private Sub CreateDatabase()

        ' Only the file's presence is tested. An existing file is used as it is, without checking
        ' that the table is in it.
        If File.Exists("\My Documents\pww_dbase.sdf") Then

        Else
            ' SqlCeEngine writes a new, empty database file at the path, and the engine is
            ' disposed before a connection is opened on that file.
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            engine.Dispose()

            Dim conn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                conn.Open()

                ' exercise_id counts up from 0 in steps of 1 and is filled by the database, so
                ' inserts leave it out. The nchar columns are fixed width, and the save handler's
                ' inserts never fill the comment column.
                Dim createTableSql As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"

                Dim CreateTableCmd As New SqlCeCommand(createTableSql, conn)

                CreateTableCmd.CommandType = CommandType.Text
                CreateTableCmd.ExecuteNonQuery()

            Finally
                ' Runs whether or not the CREATE TABLE succeeds, so the connection is released on
                ' both paths.
                conn.Close()
            End Try


        End If

    End Sub

    'number picture box array
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' Any digit press cancels a pending clear-all (see PictureBox12_Clicked). Of the nine
        ' blocks below, only the one for the focused box changes anything.
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The string is compared as a number, which caps an entry at 10000. Worked example:
            ' "1000" becomes "10001", which is greater than 10000, so the box restarts at "1".
            ' "1000" followed by a 0 gives "10000", which is kept.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The text is converted to Integer here, and the save handler later reads this field,
            ' not the text.
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "1"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "1"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If


        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "1"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "1"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "1"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "1"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If


    End Sub
    'number picture box array
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        ' Same append, cap and copy steps as the 1 key, using 2. Worked example: "5001" becomes
        ' "50012", which is over 10000, so the box restarts at "2".
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "2"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "2"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = TextBox4b.Text
        End If


        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "2"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "2"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "2"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "2"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    'number picture box array
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        ' Same steps using 3. Worked example: "999" becomes "9993", which is under the cap and is
        ' kept as 9993.
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "3"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "3"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = TextBox4b.Text
        End If


        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "3"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "3"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "3"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "3"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub
    'number picture box array
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        ' Same steps using 4. Worked example: an empty box becomes "4", and the field holds 4.
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "4"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "4"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "4"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = TextBox4b.Text
        End If


        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "4"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "4"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "4"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "4"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub
    'number picture box array
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        ' Same steps using 5. Worked example: "1234" becomes "12345", which is over 10000, so the
        ' box restarts at "5".
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "5"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "5"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "5"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = TextBox4b.Text
        End If


        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "5"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "5"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "5"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "5"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    'number picture box array
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        ' Same steps using 6. Worked example: "20" becomes "206", which is kept.
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "6"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "6"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "6"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = TextBox4b.Text
        End If


        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "6"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "6"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "6"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "6"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    'number picture box array
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        ' Same steps using 7. Worked example: "8000" becomes "80007", which is over the cap, so
        ' the box restarts at "7".
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "7"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "7"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "7"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = TextBox4b.Text
        End If


        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "7"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "7"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "7"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "7"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    'number picture box array
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        ' Same steps using 8. Worked example: "100" becomes "1008", which is kept as 1008.
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "8"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "8"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "8"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = TextBox4b.Text
        End If


        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "8"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "8"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "8"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "8"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    'number picture box array
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        ' Same steps using 9. Worked example: "9999" becomes "99999", which is over the cap, so
        ' the box restarts at "9".
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "9"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "9"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "9"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = TextBox4b.Text
        End If


        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "9"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "9"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "9"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "9"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub
    'number picture box array
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        ' Same steps using 0. Worked example: an empty box becomes "0", and the field holds 0.
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "0"
            ' Worked example: "1000" becomes "10000", which is not greater than 10000, so it
            ' stays. "1001" becomes "10010", which is over the cap, so the box restarts at "0".
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "0"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "0"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = TextBox4b.Text
        End If


        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "0"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "0"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "0"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = TextBox8.Text
        End If


        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "0"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Clear key with two stages. The first press empties only the focused box and arms clrcounter,
    ''' and a second press in a row empties all nine boxes. A digit press or a focus change between
    ''' the two presses disarms it.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick

        ' Second press: every box and every integer field is reset, which is also what the save
        ' handler's "Yes" branch does.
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
            ' If TextBox1 takes focus here, the per-box checks below run for it in the same click,
            ' so it is emptied again and clrcounter ends at 1 instead of 0.
            TextBox1.Focus()
        End If

        ' First press: empty the focused box and arm the clear-all for the next press.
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
    ''' A focus change between two clear presses disarms the clear-all, so the next clear press
    ''' empties only the newly focused box.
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
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            ' Marking the event handled drops the character before it reaches the box.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next key: moves focus one step through the cycle TextBox1, 2, 3, 4b, 5, 6, 7b, 8, 9 and then
    ''' back to TextBox1.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Each Focus call changes which box the following checks see as focused. Without this
        ' flag, one click would run on through every later check, moving focus down the whole
        ' chain in a single press.
        Dim Afocused As Integer = 0
        If textbox1.Focused = True And Afocused = 0 Then
            textbox2.Focus()
            Afocused = 1
        End If
        If textbox2.Focused = True And Afocused = 0 Then
            textbox3.Focus()
            Afocused = 1
        End If

        If textbox3.Focused = True And Afocused = 0 Then
            textbox4b.Focus()
            Afocused = 1
        End If

        If textbox4b.Focused = True And Afocused = 0 Then
            textbox5.Focus()
            Afocused = 1
        End If

        If textbox5.Focused = True And Afocused = 0 Then
            textbox6.Focus()
            Afocused = 1
        End If

        If textbox6.Focused = True And Afocused = 0 Then
            textbox7b.Focus()
            Afocused = 1
        End If

        If textbox7b.Focused = True And Afocused = 0 Then
            textbox8.Focus()
            Afocused = 1
        End If

        If textbox8.Focused = True And Afocused = 0 Then
            textbox9.Focus()
            Afocused = 1
        End If
        ' The last box wraps round to the first, so repeated presses cycle without end.
        If textbox9.Focused = True And Afocused = 0 Then
            textbox1.Focus()
            Afocused = 1
        End If

    End Sub

    ''' <summary>
    ''' Hold the exercise name and the three sets' values while the save handler inserts them. Set
    ''' n's fields take the values of the n-th row of boxes.
    ''' </summary>
    Dim thisexercise As String
    Dim exSet1, exWeight1, exReps1 As Integer
    Dim exSet2, exWeight2, exReps2 As Integer
    Dim exSet3, exWeight3, exReps3 As Integer


    ''' <summary>
    ''' Save key: ensures the database exists, inserts three rows for today (one per row of boxes),
    ''' then asks the user what comes next.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Called before the guard, so the database file exists even when the save is skipped.
        CreateDatabase()
        ' Blocks a second save while this one is still in progress.
        If savecounter <> 0 Then
            Exit Sub
        End If
        savecounter = 1

        ' Values come from the integer fields kept by the keypad and clear handlers. The box text
        ' is not read again here.
        exSet1 = textbox1Value
        exWeight1 = textbox2Value
        exReps1 = textbox3Value

        exSet2 = textbox4bValue
        exWeight2 = textbox5Value
        exReps2 = textbox6Value

        exSet3 = textbox7bValue
        exWeight3 = textbox8Value
        exReps3 = textbox9Value

        ' DateTime.Today has a time of midnight, so all three rows, and any later save on the same
        ' day, share the same date value.
        workout_date = DateTime.Today
        Dim savevar As MsgBoxResult

        ' We are saving three records at once
        user_name = "xxx"
        ' Each row in this save gets the fixed user name set just above and this exercise name,
        ' which is 14 characters and fits the nchar(35) column.
        thisexercise = "Leg Extensions"
        Dim cn As SqlCeConnection = Nothing

        Try
            ' Same file that CreateDatabase creates.
            cn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")

            ' One command for each set row. All three are bound to the same connection, which is
            ' opened once before the first insert.
            Dim cmd1 As SqlCeCommand = cn.CreateCommand
            Dim cmd2 As SqlCeCommand = cn.CreateCommand
            Dim cmd3 As SqlCeCommand = cn.CreateCommand

            ' The ? markers are filled by position, so the parameters must be added in the same
            ' order as the column list. The comment and exercise_id columns are left out.
            cmd1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
            ' Sizes and types match the nchar(30), nchar(35), datetime and int columns created in
            ' CreateDatabase.
            cmd1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
            cmd1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
            cmd1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
            cmd1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
            cmd1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
            cmd1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
            cmd1.Parameters("user_name").Value = user_name
            cmd1.Parameters("date").Value = workout_date
            cmd1.Parameters("exercise").Value = thisexercise
            cmd1.Parameters("set_number").Value = exSet1
            cmd1.Parameters("weight").Value = exWeight1
            cmd1.Parameters("reps").Value = exReps1

            ' Opened after cmd1 is built but before any command runs. Commands do not need an open
            ' connection until they execute.
            cn.Open()

            ' No transaction wraps the three inserts, so a row already inserted stays in the table
            ' when a later insert throws.
            cmd1.ExecuteNonQuery()
            ' Second row, from the TextBox4b, TextBox5 and TextBox6 values.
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

            ' Third row, from the TextBox7b, TextBox8 and TextBox9 values.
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
            ' Resetting savecounter allows another try. Exit Sub still runs the Finally block, so
            ' the connection is closed.
            MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.OkOnly, "Workout Wizard")
            savecounter = 0
            Exit Sub

        Finally
            ' A SqlCeException from any insert is shown to the user, the remaining inserts are
            ' skipped and the confirmation below is not shown. Other exception
            ' types are not caught and leave this handler before the message.
            If cn.State = ConnectionState.Open Then
                ' Reached on success and on a caught SqlCeException, so the connection is not left
                ' open once the save handler returns.
                cn.Close()
            End If
        End Try

        ' Yes clears the boxes so more sets can be entered, No hides the form, and Cancel leaves
        ' the entered values as they are.
        savevar = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
        ' The field resets matter: the next save reads the integer fields, so clearing only the
        ' text would leave the old numbers in place.
        If savevar = MsgBoxResult.Yes Then 'Yes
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
            ' Returns keypad input to the first row's set box, as on load.
            TextBox1.Focus()
        End If

        ' Hide only hides the form, so its fields and box contents remain as they were.
        If savevar = MsgBoxResult.No Then 'No
            Me.Hide()
        End If
        ' Reached for all three answers, so the save key works again after the prompt closes.
        savecounter = 0

    End Sub

End Class
