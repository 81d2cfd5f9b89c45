Imports System.Data.SqlServerCe
Imports System.IO
''' <summary>
''' Worksheet for one exercise: nine text boxes in three rows of set, weight and reps, filled from
''' an on-screen pad. PictureBox1 to PictureBox9 enter digits 1 to 9 and PictureBox10 enters 0.
''' PictureBox11 moves to the next box, PictureBox12 clears and PictureBox13 saves the three rows.
''' </summary>
Public Class Reverse_Crunches_Sheet

    'variables to store the textbox value
    Dim textbox1Value As Integer
    ''' <summary>
    ''' Each field below mirrors its text box as an Integer and is 0 while the box is empty. The
    ''' save reads these fields, not the text.
    ''' </summary>
    Dim textbox2Value As Integer
    Dim textbox3Value As Integer
    Dim textbox4bValue As Integer
    Dim textbox5Value As Integer
    Dim textbox6Value As Integer
    Dim textbox7bValue As Integer
    Dim textbox8Value As Integer
    Dim textbox9Value As Integer


    ''' <summary>
    ''' 1 means the last clear press emptied the focused box, so the next clear press empties all
    ''' nine. A digit press or a box getting focus sets it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 for the length of a save and back to 0 after the prompt is answered. A save runs
    ''' only while it is 0.
    ''' </summary>
    Dim savecounter As Integer = 0

    'initialize workout variables for database
    Dim user_name As String
    ''' <summary>
    ''' Set at save time from Date.Today, so the time part is always midnight and every row from one
    ''' save carries the same date.
    ''' </summary>
    Dim workout_date As Date
    Dim thisexercise As String

    ''' <summary>
    ''' Copies of the nine field values taken when a save starts. Sets 1, 2 and 3 each become one
    ''' database row.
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
    ''' Entry point when this form is run on its own. Application.Run returns when this form closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Reverse_Crunches_Sheet)
    End Sub


#Region " BaseForm Menu Options Click Eventhandlers "

    'BaseForm Menu Options Click Eventhandlers

#Region " ******** form handles for forms in main menu in functional order ********** "

    'menu item 1
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Home always shows a fresh WorkoutWizard. An existing one is closed and replaced instead
        ' of being shown again.
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard()
            frmWorkoutWizard.Show()
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard()
            frmWorkoutWizard.Show()
        End If
    End Sub

    'menu item 4
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then
            frmshaping = New shaping()
        End If
        frmshaping.Show()
    End Sub
    'menu item 5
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
    'menu item 6
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs()
        End If
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'menu item 8
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos()
        End If
        frmexDemos.Show()

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'menu item 3
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain
        End If
        frmMuscleGain.Show()

    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'menu item 12
        If frmGetting_Started Is Nothing Then
            frmGetting_Started = New Getting_Started()
        End If
        frmGetting_Started.Show()
    End Sub
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'menu item 13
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

#End Region

#End Region

    Private Sub Reverse_Crunches_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts with the set 1 box focused, because pad keys only write into a focused box. With
        ' no box focused, a key press changes no field.
        TextBox1.Focus()
    End Sub

    Private Sub CreateDatabase()

        ' The table is only created together with a new file. If the file already exists, nothing
        ' here runs, whatever tables it holds.
        If Not File.Exists("\My Documents\pww_dbase.sdf") Then
            ' This path must match the connection string used when saving, or the insert opens a
            ' different file. Windows CE paths have no drive letter and start at the root.
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            Try
                engine.CreateDatabase()
            Finally
                engine.Dispose()
            End Try
            Dim cn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")

            Try
                cn.Open()
                ' Column names and sizes here must match the insert in the save handler. IDENTITY(0,1)
                ' numbers rows from 0 upward. The comment column is never written by this form, so it
                ' stays NULL.
                Dim strSQLcmd As String = "CREATE TABLE Workout_ppc " & _
                   "(exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
                   "user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                Dim mycmd1 As New SqlCeCommand(strSQLcmd, cn)
                mycmd1.CommandType = CommandType.Text
                mycmd1.ExecuteNonQuery()
            Finally
                cn.Close()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Pad key 1. Only a box that is focused when the key is tapped takes the digit. Any digit
    ''' press cancels a pending clear-all by setting clrcounter to 0.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick

        ' assign user input from touchscreen numerical pad to textbox1
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "1"
            ' If appending pushes the value past 10000, the box restarts with just this digit.
            ' Example: 1000 then 1 gives 10001, which becomes 1, while 1000 then 0 gives 10000,
            ' which is kept.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "1"
            End If
            ' Leading zeros stay in the text but not in the value. Pressing 0 then 5 shows 05 and
            ' stores 5.
            textbox1Value = CInt(TextBox1.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox2
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "1"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox3
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "1"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox4b
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox5
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "1"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox6
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "1"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox7b
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox8
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "1"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox9
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "1"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Pad key 2. It follows the same per-box append, cap and store steps as key 1.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick

        ' assign user input from touchscreen numerical pad to textbox1
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "2"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox2
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "2"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox3
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "2"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox4
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox5
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "2"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox6
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "2"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox7b
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox8
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "2"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox9
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "2"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If

    End Sub

    ''' <summary>
    ''' Pad key 3. It follows the same steps as key 1, with the cap resetting the box to 3.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick

        ' assign user input from touchscreen numerical pad to textbox1
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "3"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox2
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "3"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox3
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "3"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox4
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox5
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "3"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox6
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "3"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox7b
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox8
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "3"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox9
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "3"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Pad key 4. It follows the same steps as key 1, with the cap resetting the box to 4.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick

        ' assign user input from touchscreen numerical pad to textbox1
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "4"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox2
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "4"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox3
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "4"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox4b
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox5
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "4"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox6
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "4"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox7b
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If
        'assign user input from touchscreen numerical pad to textbox8
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "4"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox9
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "4"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Pad key 5. It follows the same steps as key 1, with the cap resetting the box to 5.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick

        ' assign user input from touchscreen numerical pad to textbox1
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "5"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox2
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "5"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox3
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "5"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox4b
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox5
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "5"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox6
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "5"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox7b
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox8
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "5"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox9
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "5"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Pad key 6. It follows the same steps as key 1, with the cap resetting the box to 6.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick

        ' assign user input from touchscreen numerical pad to textbox1
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "6"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox2
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "6"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox3
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "6"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox4b
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox5
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "6"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox6
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "6"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox7b
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox8
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "6"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox9
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "6"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Pad key 7. It follows the same steps as key 1, with the cap resetting the box to 7.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick

        ' assign user input from touchscreen numerical pad to textbox1
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "7"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox2
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "7"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox3
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "7"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox4b
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox5
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "7"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox6
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "7"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox7b
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox8
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "7"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox9
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "7"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Pad key 8. It follows the same steps as key 1, with the cap resetting the box to 8.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick

        ' assign user input from touchscreen numerical pad to textbox1
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "8"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox2
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "8"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox3
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "8"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox4b
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox5
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "8"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox6
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "8"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox7b
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox8
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "8"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox9
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "8"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Pad key 9. It follows the same steps as key 1, with the cap resetting the box to 9.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick

        ' assign user input from touchscreen numerical pad to textbox1
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "9"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox2
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "9"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox3
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "9"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox4b
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If
        'assign user input from touchscreen numerical pad to textbox5
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "9"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox6
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "9"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox7b
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox8
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "9"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox9
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "9"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Pad key 0. With the cap, 1000 then 0 gives 10000 and is kept, while one more 0 gives 100000,
    ''' which resets the box to 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick

        ' assign user input from touchscreen numerical pad to textbox1
        clrcounter = 0
        If (TextBox1.Focused) Then
            TextBox1.Text = TextBox1.Text + "0"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CInt(TextBox1.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox2
        If (TextBox2.Focused) Then
            TextBox2.Text = TextBox2.Text + "0"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CInt(TextBox2.Text)
        End If

        ' assign user input from touchscreen numerical pad to textbox3
        If (TextBox3.Focused) Then
            TextBox3.Text = TextBox3.Text + "0"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CInt(TextBox3.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox4b
        If (TextBox4b.Focused) Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CInt(TextBox4b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox5
        If (TextBox5.Focused) Then
            TextBox5.Text = TextBox5.Text + "0"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CInt(TextBox5.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox6
        If (TextBox6.Focused) Then
            TextBox6.Text = TextBox6.Text + "0"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CInt(TextBox6.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox7b
        If (TextBox7b.Focused) Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CInt(TextBox7b.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox8
        If (TextBox8.Focused) Then
            TextBox8.Text = TextBox8.Text + "0"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CInt(TextBox8.Text)
        End If

        'assign user input from touchscreen numerical pad to textbox9
        If (TextBox9.Focused) Then
            TextBox9.Text = TextBox9.Text + "0"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CInt(TextBox9.Text)
        End If
    End Sub

    ''' <summary>
    ''' Clear key. The first press empties the focused box. A second press in a row, with no digit
    ''' press or focus change between them, empties all nine.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' This is the second press in a row: it empties every box and value, then returns focus to
        ' set 1.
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
            ' When the focus move succeeds, the checks below see TextBox1 focused, empty it again
            ' and leave clrcounter at 1. So after a clear-all, one more clear press empties all
            ' nine boxes again.
            TextBox1.Focus()
        End If

        ' This is the first press: it empties only the focused box and arms the clear-all. If no
        ' box is focused, nothing changes and clrcounter keeps its value.
        If (TextBox1.Focused) Then
            TextBox1.Text = ""
            textbox1Value = 0
            clrcounter = 1
        End If
        If (TextBox2.Focused) Then
            TextBox2.Text = ""
            textbox2Value = 0
            clrcounter = 1
        End If
        If (TextBox3.Focused) Then
            TextBox3.Text = ""
            textbox3Value = 0
            clrcounter = 1
        End If
        If (TextBox4b.Focused) Then
            TextBox4b.Text = ""
            textbox4bValue = 0
            clrcounter = 1
        End If
        If (TextBox5.Focused) Then
            TextBox5.Text = ""
            textbox5Value = 0
            clrcounter = 1
        End If
        If (TextBox6.Focused) Then
            TextBox6.Text = ""
            textbox6Value = 0
            clrcounter = 1
        End If

        If (TextBox7b.Focused) Then
            TextBox7b.Text = ""
            textbox7bValue = 0
            clrcounter = 1
        End If

        If (TextBox8.Focused) Then
            TextBox8.Text = ""
            textbox8Value = 0
            clrcounter = 1
        End If

        If (TextBox9.Focused) Then
            TextBox9.Text = ""
            textbox9Value = 0
            clrcounter = 1
        End If

    End Sub

    ''' <summary>
    ''' Each box getting focus cancels a pending clear-all. The second clear press only empties all
    ''' nine if no box gained focus since the first.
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
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Next key. It moves focus row by row through set, weight and reps, and from the set 3 reps
    ''' box back to set 1. With no box focused, nothing moves.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        Dim hit As Integer

        hit = 0

        ' hit stops the chain after one move. Focused is read again by every later check, so once
        ' TextBox2 has the focus its own check would match and push the focus on. Without hit, a
        ' single press could run through every box in turn.
        If (TextBox1.Focused And hit = 0) Then
            TextBox2.Focus()
            hit = 1
        End If
        If (TextBox2.Focused And hit = 0) Then
            TextBox3.Focus()
            hit = 1
        End If
        If (TextBox3.Focused And hit = 0) Then
            TextBox4b.Focus()
            hit = 1
        End If
        If (TextBox4b.Focused And hit = 0) Then
            TextBox5.Focus()
            hit = 1
        End If
        If (TextBox5.Focused And hit = 0) Then
            TextBox6.Focus()
            hit = 1
        End If
        If (TextBox6.Focused And hit = 0) Then
            TextBox7b.Focus()
            hit = 1
        End If
        If (TextBox7b.Focused And hit = 0) Then
            TextBox8.Focus()
            hit = 1
        End If
        If (TextBox8.Focused And hit = 0) Then
            TextBox9.Focus()
            hit = 1
        End If
        If (TextBox9.Focused And hit = 0) Then
            TextBox1.Focus()
            hit = 1
        End If

    End Sub

    ''' <summary>
    ''' Save key. CreateDatabase runs first so the table exists on first use. Three rows are always
    ''' written, one per set, even when a row is blank. Blank or cleared boxes hold 0, so such a row
    ''' is stored with zeros.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        'create database if one hasn't been created
        CreateDatabase()
        'save entry into database
        If savecounter = 0 Then
            ' savecounter stays 1 until the prompt below has been answered.
            savecounter = 1

            'populate workout variables for database
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value

            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value

            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value


            workout_date = Date.Today

            Dim objresult As MsgBoxResult
            Dim thisdate As Date = workout_date
            user_name = "xxx"
            ' Stored in an nchar(35) column, which pads the name with spaces to 35 characters.
            thisexercise = "Reverse Crunches"

            Dim strConnection As String = _
              "Data Source =\My Documents\pww_dbase.sdf"

            Dim cn As SqlCeConnection = Nothing

            'insert 1
            Try
                ' All three inserts share this one connection and run without a transaction. Rows
                ' written before a failing insert stay in the table.
                cn = New SqlCeConnection(strConnection)

                'Create 3 SqlCommand objects
                Dim setOne As SqlCeCommand = cn.CreateCommand
                ' These commands are created before the connection is opened and run only after
                ' cn.Open() below.
                Dim setTwo As SqlCeCommand = cn.CreateCommand
                Dim setThree As SqlCeCommand = cn.CreateCommand

                'Use parameterized queries
                setOne.CommandText = _
                  "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
                  "Values (?,?,?,?,?,?)"

                'Add the parameters
                setOne.Parameters.Add(New SqlCeParameter _
                  ("user_name", SqlDbType.NChar, 30))
                setOne.Parameters.Add(New SqlCeParameter _
                 ("date", SqlDbType.DateTime))
                setOne.Parameters.Add(New SqlCeParameter _
                 ("exercise", SqlDbType.NChar, 35))
                setOne.Parameters.Add(New SqlCeParameter _
                  ("set_number", SqlDbType.Int))
                setOne.Parameters.Add(New SqlCeParameter _
                    ("weight", SqlDbType.Int))
                setOne.Parameters.Add(New SqlCeParameter _
                  ("reps", SqlDbType.Int))

                ' The values are looked up by name here, but the ? markers in CommandText are
                ' filled by position. The Add calls must stay in the same order as the column
                ' list.
                setOne.Parameters("user_name").Value = user_name
                setOne.Parameters("date").Value = workout_date
                setOne.Parameters("exercise").Value = thisexercise
                setOne.Parameters("set_number").Value = exSet1
                setOne.Parameters("weight").Value = exWeight1
                setOne.Parameters("reps").Value = exReps1
                ' Opened once here and reused for setTwo and setThree.
                cn.Open()
                setOne.ExecuteNonQuery()

                'Use parameterized queries
                setTwo.CommandText = _
                  "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
                  "Values (?,?,?,?,?,?)"

                'Add the parameters
                setTwo.Parameters.Add(New SqlCeParameter _
                  ("user_name", SqlDbType.NChar, 30))
                setTwo.Parameters.Add(New SqlCeParameter _
                  ("date", SqlDbType.DateTime))
                setTwo.Parameters.Add(New SqlCeParameter _
                  ("exercise", SqlDbType.NChar, 35))
                setTwo.Parameters.Add(New SqlCeParameter _
                  ("set_number", SqlDbType.Int))
                setTwo.Parameters.Add(New SqlCeParameter _
                 ("weight", SqlDbType.Int))
                setTwo.Parameters.Add(New SqlCeParameter _
                  ("reps", SqlDbType.Int))

                setTwo.Parameters("user_name").Value = user_name
                setTwo.Parameters("date").Value = workout_date
                setTwo.Parameters("exercise").Value = thisexercise
                setTwo.Parameters("set_number").Value = exSet2
                setTwo.Parameters("weight").Value = exWeight2
                setTwo.Parameters("reps").Value = exReps2

                setTwo.ExecuteNonQuery()

                'Use parameterized queries
                setThree.CommandText = _
                  "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & _
                  "Values (?,?,?,?,?,?)"

                'Add the parameters
                setThree.Parameters.Add(New SqlCeParameter _
                  ("user_name", SqlDbType.NChar, 30))
                setThree.Parameters.Add(New SqlCeParameter _
                  ("date", SqlDbType.DateTime))
                setThree.Parameters.Add(New SqlCeParameter _
                  ("exercise", SqlDbType.NChar, 35))
                setThree.Parameters.Add(New SqlCeParameter _
                 ("set_number", SqlDbType.Int))
                setThree.Parameters.Add(New SqlCeParameter _
                  ("weight", SqlDbType.Int))
                setThree.Parameters.Add(New SqlCeParameter _
                  ("reps", SqlDbType.Int))

                setThree.Parameters("user_name").Value = user_name
                setThree.Parameters("date").Value = workout_date
                setThree.Parameters("exercise").Value = thisexercise
                setThree.Parameters("set_number").Value = exSet3
                setThree.Parameters("weight").Value = exWeight3
                setThree.Parameters("reps").Value = exReps3

                ' An SqlCeException from any insert skips the inserts after it, shows the error and
                ' returns without the prompt below.
                setThree.ExecuteNonQuery()
            Catch ex As SqlCeException
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' Runs whether or not an insert failed, and closes only a connection that reached
                ' the open state.
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
            End Try


            ' Yes clears the boxes for another three sets, No hides this form, and Cancel leaves
            ' the entries in place.
            objresult = MsgBox("Your " + thisexercise + " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")


            If objresult = MsgBoxResult.Yes Then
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
            If objresult = MsgBoxResult.No Then
                ' Hide keeps this form instance and the values still in its boxes; the form is not
                ' closed.
                Me.Hide()
            End If
            ' Reset for every answer, so the next press of the save key runs again.
            savecounter = 0
        End If

    End Sub

End Class
