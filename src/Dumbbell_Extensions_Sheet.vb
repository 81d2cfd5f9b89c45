' Runs a workout sheet on which the user enters the set number, weight and reps for three sets in
' nine text boxes, then saves them as three rows in a local SQL Server Compact database. Picture
' boxes act as an on-screen keypad. The digit buttons append to whichever box has focus and store
' the parsed number in a matching integer field. One button moves focus through the boxes in a
' ring, and another clears the focused box, or every box when pressed twice in a row. The save
' handler makes sure the database exists, then copies the nine integer fields into per-set fields
' and inserts them, so those fields, not the box text, are what reach the database. The menu
' handlers open or reshow other forms held in shared form variables.
Partial Public Class Dumbbell_Extensions_Sheet
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Integer copy of TextBox1's text, written by the keypad and clr handlers. The save copies it
    ''' as the first set's set number. The eight fields below do the same for their own boxes, and a
    ''' box that is cleared or never filled leaves its field at 0.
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
    ''' Holds 1 only right after a clr press has emptied a focused box. Every digit press and every
    ''' GotFocus resets it to 0, so the full clear needs two clr presses with nothing in between.
    ''' </summary>
    Dim clrcounter As Integer = 0 'counts number of times textbox cleared.
    ''' <summary>
    ''' Set to 1 while a save is in progress and back to 0 when the save finishes or fails. A save
    ''' click that arrives while it is 1 inserts nothing.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' Filled in by the save handler just before the inserts, and written into all three rows.
    ''' </summary>
    Private user_name As String
    Private workout_date As Date
    Private thisexercise As String
    ''' <summary>
    ''' Set number, weight and reps of the three sets, copied from the integer fields at save time.
    ''' Boxes 1 to 3 feed set 1, boxes 4b to 6 feed set 2, and boxes 7b to 9 feed set 3.
    ''' </summary>
    Private exSet1 As Integer
    Private exWeight1 As Integer
    Private exReps1 As Integer
    Private exSet2 As Integer
    Private exWeight2 As Integer
    Private exReps2 As Integer
    Private exSet3 As Integer
    Private exWeight3 As Integer
    Private exReps3 As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Calisthenics worksheet specific code"
    ''' <summary>
    ''' Entry point that runs the message loop with a new sheet as the main form. When started this
    ''' way, closing this form ends the application.
    ''' </summary>
    Shared Sub Main()
        Application.Run(New Dumbbell_Extensions_Sheet)
    End Sub

    ''' <summary>
    ''' Always shows a fresh WorkoutWizard. An existing instance is closed and replaced rather than
    ''' reshown, unlike the other menu handlers.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
            frmWorkoutWizard.Show()
        Else
            frmWorkoutWizard.Close()

            frmWorkoutWizard = New WorkoutWizard
            frmWorkoutWizard.Show()
        End If
    End Sub


    ''' <summary>
    ''' Creates the form on first use and reshows the same instance on later clicks, because the
    ''' shared variable keeps the first instance. The handlers down to MenuItem14 use the same
    ''' create-once, reshow-after pattern, each for its own form variable.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then
            frmshaping = New shaping
            frmshaping.Show()
        Else
            frmshaping.Show()
        End If

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy
            frmanatomy.Show()
        Else
            frmanatomy.Show()
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the wts form. After the first click, the instance's earlier state is shown
    ''' again rather than a new one.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then
            frmwts = New wts
            frmwts.Show()
        Else
            frmwts.Show()
        End If

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs
            frmtraininglogs.Show()
        Else
            frmtraininglogs.Show()
        End If
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos
            frmexDemos.Show()
        Else
            frmexDemos.Show()
        End If
    End Sub


    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain
            frmMuscleGain.Show()
        Else
            frmMuscleGain.Show()
        End If
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmGetting_Started Is Nothing Then
            frmGetting_Started = New Getting_Started
            frmGetting_Started.Show()
        Else
            frmGetting_Started.Show()
        End If
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmFaqs Is Nothing Then
            frmFaqs = New Faqs
            frmFaqs.Show()
        Else
            frmFaqs.Show()
        End If
    End Sub

    ''' <summary>
    ''' Last of the menu handlers, following the same pattern for the saving and viewing help form.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmSaving_and_Viewing_Workouts Is Nothing Then
            frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
            frmSaving_and_Viewing_Workouts.Show()
        Else
            frmSaving_and_Viewing_Workouts.Show()
        End If
    End Sub

    ''' <summary>
    ''' Puts the caret in the first box at startup. The keypad handlers write only to the box that
    ''' has focus, so a digit press with no box focused changes nothing.
    ''' </summary>
    Private Sub Dumbbell_Extensions_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Creates the database file and the Workout_ppc table only when the file is missing from the
    ''' fixed path. If the file already exists, nothing is checked, so a file without the table is
    ''' left as it is and the later inserts fail with a SqlCeException.
    ''' </summary>
    Private Sub CreateDatabase()
        Dim cmdStr As String
        Dim cnn As SqlServerCe.SqlCeConnection
        'first create the database
        If IO.File.Exists("\My Documents\pww_dbase.sdf") = False Then
            ' The engine only builds the empty database file. It is disposed before a connection
            ' is opened on that file.
            Dim engine As SqlServerCe.SqlCeEngine = New SqlServerCe.SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            engine.Dispose()

            'then create the table
            cnn = New SqlServerCe.SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                cnn.Open()
                ' exercise_id is an identity that starts at 0 and steps by 1, so rows get 0, 1, 2
                ' and so on in insert order. The comment column is created, but the save handler
                ' never fills it, so it stays NULL.
                cmdStr = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL," _
                    & "user_name nchar(30)," _
                    & "date datetime," _
                    & "exercise nchar(35)," _
                    & "set_number int," _
                    & "weight int," _
                    & "reps int," _
                    & "comment nchar(255))"
                Dim cmd As SqlServerCe.SqlCeCommand = New SqlServerCe.SqlCeCommand(cmdStr, cnn)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()
            Finally
                ' Finally closes the connection even when Open or CREATE TABLE throws. The
                ' exception still reaches the caller, the save handler, which calls this method
                ' outside its own Try.
                cnn.Close()
            End Try
        End If

    End Sub


    'Update the value of the textbox by 1 when the 1 button is clicked
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit press ends any clr sequence, so the next clr press clears only the focused box.
        clrcounter = 0

        ' Each of the nine boxes is tested in turn, and only the focused one is changed. Since
        ' only one control holds focus at a time, one press changes at most one box.
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The text is compared with 10000 as a number. When the appended digit pushes the
            ' value above 10000, the box restarts with just the pressed digit. For example, 1000
            ' followed by 1 gives 10001, which becomes 1. Because this happens before the
            ' conversion below, keypad entry never hands the Integer conversion more than five
            ' digits.
            If TextBox1.Text > 10000 Then TextBox1.Text = "1"
            ' Converts the text to an Integer and stores it in the field. The save reads this
            ' field, not the box text.
            textbox1Value = TextBox1.Text
        End If

        ' Same append, limit and store steps as TextBox1, repeated below for each of the other
        ' eight boxes.
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "1"

            If TextBox2.Text > 10000 Then TextBox2.Text = "1"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "1"

            If TextBox3.Text > 10000 Then TextBox3.Text = "1"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "1"
            textbox4bValue = TextBox4b.Text
        End If

        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "1"
            If TextBox5.Text > 10000 Then TextBox5.Text = "1"
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "1"
            If TextBox6.Text > 10000 Then TextBox6.Text = "1"
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "1"
            textbox7bValue = TextBox7b.Text
        End If

        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "1"
            If TextBox8.Text > 10000 Then TextBox8.Text = "1"
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "1"
            If TextBox9.Text > 10000 Then TextBox9.Text = "1"
            textbox9Value = TextBox9.Text
        End If
    End Sub


    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0 'if clr button not clicked this will stay at 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "2"

            ' Past the limit the box restarts at 2. For example, 5000 followed by 2 gives 50002,
            ' which is replaced by 2.
            If TextBox1.Text > 10000 Then TextBox1.Text = "2"

            textbox1Value = TextBox1.Text
        End If

        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "2"

            If TextBox2.Text > 10000 Then TextBox2.Text = "2"

            textbox2Value = TextBox2.Text


        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "2"

            If TextBox3.Text > 10000 Then TextBox3.Text = "2"

            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "2"


            If TextBox4b.Text > 10000 Then TextBox4b.Text = "2"

            textbox4bValue = TextBox4b.Text

        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "2"
            If TextBox5.Text > 10000 Then TextBox5.Text = "2"
            textbox5Value = TextBox5.Text


        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "2"

            If TextBox6.Text > 10000 Then TextBox6.Text = "2"

            textbox6Value = TextBox6.Text

        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "2"

            If TextBox7b.Text > 10000 Then TextBox7b.Text = "2"


            textbox7bValue = TextBox7b.Text

        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "2"

            If TextBox8.Text > 10000 Then TextBox8.Text = "2"

            textbox8Value = TextBox8.Text


        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "2"

            If TextBox9.Text > 10000 Then TextBox9.Text = "2"

            textbox9Value = TextBox9.Text

        End If
    End Sub

    'Update the value of the textbox by 3 when the 3 button is clicked
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        ' Appends 3 with the same rules. For example, 3333 followed by 3 gives 33333, which is
        ' over 10000, so the box shows 3 and stores 3.
        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "3"


            If TextBox1.Text > 10000 Then TextBox1.Text = "3"

            textbox1Value = TextBox1.Text


        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "3"
            If TextBox2.Text > 10000 Then TextBox2.Text = "3"

            textbox2Value = TextBox2.Text


        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "3"
            If TextBox3.Text > 10000 Then TextBox3.Text = "3"

            textbox3Value = TextBox3.Text


        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "3"
            textbox4bValue = TextBox4b.Text


        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "3"

            If TextBox5.Text > 10000 Then TextBox5.Text = "3"

            textbox5Value = TextBox5.Text


        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "3"

            If TextBox6.Text > 10000 Then TextBox6.Text = "3"

            textbox6Value = TextBox6.Text


        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "3"

            If TextBox7b.Text > 10000 Then TextBox7b.Text = "3"

            textbox7bValue = TextBox7b.Text


        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "3"
            If TextBox8.Text > 10000 Then TextBox8.Text = "3"

            textbox8Value = TextBox8.Text


        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "3"

            If TextBox9.Text > 10000 Then TextBox9.Text = "3"

            textbox9Value = TextBox9.Text


        End If

    End Sub

    'Update the value of the textbox by 4 when the 4 button is clicked


    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        ' Appends 4. 2500 followed by 4 gives 25004, so the box restarts at 4, while 250 followed
        ' by 4 gives 2504 and is kept.
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "4"
            If TextBox1.Text > 10000 Then TextBox1.Text = "4"
            textbox1Value = TextBox1.Text

        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "4"
            If TextBox2.Text > 10000 Then TextBox2.Text = "4"
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "4"
            If TextBox3.Text > 10000 Then TextBox3.Text = "4"
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "4"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "4"
            If TextBox5.Text > 10000 Then TextBox5.Text = "4"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "4"
            If TextBox6.Text > 10000 Then TextBox6.Text = "4"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "4"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "4"
            If TextBox8.Text > 10000 Then TextBox8.Text = "4"
            textbox8Value = TextBox8.Text

        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "4"
            If TextBox9.Text > 10000 Then TextBox9.Text = "4"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    'Update the value of the textbox by 5 when the 5 button is clicked

    Private Sub PictureBox5_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        ' Appends 5. 999 followed by 5 gives 9995, which is within the limit, so the field stores
        ' 9995.
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "5"
            If TextBox1.Text > 10000 Then TextBox1.Text = "5"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "5"
            If TextBox2.Text > 10000 Then TextBox2.Text = "5"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "5"
            If TextBox3.Text > 10000 Then TextBox3.Text = "5"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "5"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "5"
            If TextBox5.Text > 10000 Then TextBox5.Text = "5"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "5"
            If TextBox6.Text > 10000 Then TextBox6.Text = "5"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "5"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "5"
            If TextBox8.Text > 10000 Then TextBox8.Text = "5"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "5"
            If TextBox9.Text > 10000 Then TextBox9.Text = "5"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    'Update the value of the textbox by 6 when the 6 button is clicked

    Private Sub PictureBox6_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        ' Appends 6. 1200 followed by 6 gives 12006, which is above 10000, so the box shows 6 and
        ' stores 6.
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "6"
            If TextBox1.Text > 10000 Then TextBox1.Text = "6"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "6"
            If TextBox2.Text > 10000 Then TextBox2.Text = "6"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "6"
            If TextBox3.Text > 10000 Then TextBox3.Text = "6"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "6"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "6"
            If TextBox5.Text > 10000 Then TextBox5.Text = "6"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "6"
            If TextBox6.Text > 10000 Then TextBox6.Text = "6"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "6"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "6"
            If TextBox8.Text > 10000 Then TextBox8.Text = "6"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "6"
            If TextBox9.Text > 10000 Then TextBox9.Text = "6"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    'Update the value of the textbox by 7 when the 7 button is clicked

    Private Sub PictureBox7_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        ' Appends 7. On an empty box this gives 7. With keypad entry only a fifth digit can push
        ' the value past 10000, because four digits reach at most 9999.
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "7"
            If TextBox1.Text > 10000 Then TextBox1.Text = "7"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "7"
            If TextBox2.Text > 10000 Then TextBox2.Text = "7"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "7"
            If TextBox3.Text > 10000 Then TextBox3.Text = "7"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "7"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "7"
            If TextBox5.Text > 10000 Then TextBox5.Text = "7"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "7"
            If TextBox6.Text > 10000 Then TextBox6.Text = "7"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "7"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "7"
            If TextBox8.Text > 10000 Then TextBox8.Text = "7"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "7"
            If TextBox9.Text > 10000 Then TextBox9.Text = "7"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    'Update the value of the textbox by 8 when the 8 button is clicked

    Private Sub PictureBox8_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        ' Appends 8. For example, 10 followed by 8 gives 108, which is stored as 108.
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "8"
            If TextBox1.Text > 10000 Then TextBox1.Text = "8"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "8"
            If TextBox2.Text > 10000 Then TextBox2.Text = "8"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "8"
            If TextBox3.Text > 10000 Then TextBox3.Text = "8"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "8"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "8"
            If TextBox5.Text > 10000 Then TextBox5.Text = "8"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "8"
            If TextBox6.Text > 10000 Then TextBox6.Text = "8"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "8"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "8"
            If TextBox8.Text > 10000 Then TextBox8.Text = "8"
            textbox8Value = TextBox8.Text

        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "8"
            If TextBox9.Text > 10000 Then TextBox9.Text = "8"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    'Update the value of the textbox by 9 when the 9 button is clicked

    Private Sub PictureBox9_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        ' Appends 9. 9999 followed by 9 gives 99999, so the box restarts at 9.
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "9"
            If TextBox1.Text > 10000 Then TextBox1.Text = "9"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "9"
            If TextBox2.Text > 10000 Then TextBox2.Text = "9"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "9"
            If TextBox3.Text > 10000 Then TextBox3.Text = "9"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "9"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "9"
            If TextBox5.Text > 10000 Then TextBox5.Text = "9"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "9"
            If TextBox6.Text > 10000 Then TextBox6.Text = "9"
            textbox6Value = TextBox6.Text

        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "9"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "9"
            If TextBox8.Text > 10000 Then TextBox8.Text = "9"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "9"
            If TextBox9.Text > 10000 Then TextBox9.Text = "9"
            textbox9Value = TextBox9.Text
        End If
    End Sub


    'Update the value of the textbox by 0 when the 0 button is clicked
    Private Sub PictureBox10_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        ' The zero button also ends any clr sequence, like the other digits.
        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "0"
            ' Zero shows the limit's edge. 1000 followed by 0 gives exactly 10000, which is not
            ' above the limit and stays, while 1001 followed by 0 gives 10010 and resets the box
            ' to 0. On an empty box, repeated zeros show 0, 00, 000 and all store 0.
            If TextBox1.Text > 10000 Then TextBox1.Text = "0"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "0"
            If TextBox2.Text > 10000 Then TextBox2.Text = "0"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "0"
            If TextBox3.Text > 10000 Then TextBox3.Text = "0"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If TextBox4b.Text > 10000 Then TextBox4b.Text = "0"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "0"
            If TextBox5.Text > 10000 Then TextBox5.Text = "0"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "0"
            If TextBox6.Text > 10000 Then TextBox6.Text = "0"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If TextBox7b.Text > 10000 Then TextBox7b.Text = "0"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "0"
            If TextBox8.Text > 10000 Then TextBox8.Text = "0"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "0"
            If TextBox9.Text > 10000 Then TextBox9.Text = "0"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    'Clear textboxes when clr button was clicked
    Private Sub PictureBox12_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick


        ' The full clear runs before the per-box checks below, so on the second press both parts
        ' apply.
        If clrcounter = 1 Then 'if clr button was clicked twice in a row then clear all textboxes 
            TextBox1.Text = "" 'clear all textboxes if clr button pressed twice in a row
            ' Assigning Nothing to an Integer sets it to 0, so a cleared box is saved as 0.
            textbox1Value = Nothing

            TextBox2.Text = ""
            textbox2Value = Nothing

            TextBox3.Text = ""
            textbox3Value = Nothing

            TextBox4b.Text = ""
            textbox4bValue = Nothing

            TextBox5.Text = ""
            textbox5Value = Nothing

            TextBox6.Text = ""
            textbox6Value = Nothing

            TextBox7b.Text = ""
            textbox7bValue = Nothing

            TextBox8.Text = ""
            textbox8Value = Nothing

            TextBox9.Text = ""
            textbox9Value = Nothing


            clrcounter = 0 ' re set counter
            ' When TextBox1 takes focus here, the TextBox1 check below also runs. It empties that
            ' box again and sets clrcounter back to 1, whatever GotFocus did, so a third clr press
            ' in a row clears all boxes once more.
            TextBox1.Focus()

        End If

        ' A single press empties only the focused box and arms clrcounter. If no box has focus,
        ' nothing is cleared and the counter keeps its value.
        If TextBox1.Focused Then
            TextBox1.Text = "" 'clear textbox1 if textbox1 has focus
            textbox1Value = Nothing
            clrcounter = 1 'set ClrCounter to 1, if user hits clr button twice in a row
            'it means user wants to clear all textboxes
        End If
        If TextBox2.Focused Then
            TextBox2.Text = ""

            textbox2Value = Nothing
            clrcounter = 1

        End If
        If TextBox3.Focused Then
            TextBox3.Text = ""

            textbox3Value = Nothing
            clrcounter = 1

        End If

        If TextBox4b.Focused Then
            TextBox4b.Text = ""
            textbox4bValue = Nothing
            clrcounter = 1
        End If

        If TextBox5.Focused Then
            TextBox5.Text = ""

            textbox5Value = Nothing
            clrcounter = 1

        End If
        If TextBox6.Focused Then
            TextBox6.Text = ""

            textbox6Value = Nothing
            clrcounter = 1

        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = ""

            textbox7bValue = Nothing
            clrcounter = 1

        End If

        If TextBox8.Focused Then
            TextBox8.Text = ""

            textbox8Value = Nothing
            clrcounter = 1

        End If
        If TextBox9.Focused Then
            TextBox9.Text = ""

            textbox9Value = Nothing
            clrcounter = 1

        End If
    End Sub

    ''' <summary>
    ''' Moving into a box disarms the double-press clear. For example, pressing clr, switching boxes
    ''' and pressing clr again clears only the new box.
    ''' </summary>
    Private Sub TextBox1_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        clrcounter = 0 'set clr button counter to 0
    End Sub
    ''' <summary>
    ''' The handlers for the remaining boxes reset the counter in the same way whenever their box
    ''' gains focus.
    ''' </summary>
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


    'When next button is hit set focus to next textbox.

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Characters are compared by code, so only 0 to 9 pass, along with control characters.
        ' Typed digits change only the Text. The integer fields are updated only by keypad digit
        ' or clr presses on that box, and typed text is not held to the 10000 limit until the next
        ' keypad digit.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub PictureBox11_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Without the flag, moving focus in one block would make the next block's Focused test
        ' true, and the chain would run on box after box. The flag makes each press advance
        ' exactly one box.
        Dim check As Integer = 0 ' this variable rechecks if textbox has focus. 
        If TextBox1.Focused And check = 0 Then
            TextBox2.Focus()
            check = 1
        End If
        If TextBox2.Focused And check = 0 Then
            TextBox3.Focus()
            check = 1
        End If
        If TextBox3.Focused And check = 0 Then
            TextBox4b.Focus()
            check = 1
        End If
        If TextBox4b.Focused And check = 0 Then
            TextBox5.Focus()

            check = 1
        End If
        If TextBox5.Focused And check = 0 Then
            TextBox6.Focus()
            check = 1
        End If
        If TextBox6.Focused And check = 0 Then
            TextBox7b.Focus()
            check = 1
        End If
        If TextBox7b.Focused And check = 0 Then
            TextBox8.Focus()
            check = 1
        End If
        If TextBox8.Focused And check = 0 Then
            TextBox9.Focus()
            check = 1
        End If


        ' TextBox9 wraps round to TextBox1, so the order is a ring: 1, 2, 3, 4b, 5, 6, 7b, 8, 9,
        ' then 1 again. If no box has focus, nothing moves.
        If TextBox9.Focused And check = 0 Then
            TextBox1.Focus()
            check = 1
        End If
    End Sub


    Private Sub PictureBox13_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        'add workout data to database

        CreateDatabase()

        ' CreateDatabase has already run outside the Try, so an error while creating the file or
        ' table is not handled by the Catch below. The guard is 1 only while this block runs.
        If savecounter = 0 Then
            savecounter = 1


            ' Boxes map to rows in groups of three: set, weight and reps. Any box never filled
            ' through the keypad contributes 0, so an untouched third set is still inserted as a
            ' row of zeros.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Today carries the date with the time at midnight, so all three rows share the same
            ' date value and saves made on one day cannot be told apart by time.
            workout_date = System.DateTime.Today
            Dim rslt As MsgBoxResult

            Dim dt As Date = workout_date
            ' The user name is a fixed literal and the exercise name is fixed for this sheet. Both
            ' go into every row.
            user_name = "xxx"
            thisexercise = "Dumbbell Extensions"

            Dim mycn As SqlServerCe.SqlCeConnection = Nothing
            Try
                'open connection and perform as many database operations as you wish 
                mycn = New SqlServerCe.SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                ' Three commands share one connection, one per set, and each has its own parameter
                ' collection.
                Dim mycm1 As SqlServerCe.SqlCeCommand = mycn.CreateCommand
                Dim mycm2 As SqlServerCe.SqlCeCommand = mycn.CreateCommand
                Dim mycm3 As SqlServerCe.SqlCeCommand = mycn.CreateCommand
                ' SQL Server Compact uses positional question marks, so values bind in the order
                ' the parameters are added. That order must match the column list: user_name,
                ' date, exercise, set_number, weight, reps. The parameter names are used only to
                ' look up each parameter when assigning its value.
                mycm1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                mycm1.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                mycm1.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                mycm1.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                mycm1.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                mycm1.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                mycm1.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))
                mycm1.Parameters("user_name").Value = user_name
                mycm1.Parameters("date").Value = workout_date
                mycm1.Parameters("exercise").Value = thisexercise
                mycm1.Parameters("set_number").Value = exSet1
                mycm1.Parameters("weight").Value = exWeight1
                mycm1.Parameters("reps").Value = exReps1

                ' The connection is opened just before the first insert and stays open for all
                ' three inserts.
                mycn.Open()
                mycm1.ExecuteNonQuery()
                ' The second and third rows repeat the same statement with their own set's values.
                ' The inserts are not wrapped in a transaction, so if a later insert fails, the
                ' rows already written stay in the table.
                mycm2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                mycm2.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                mycm2.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                mycm2.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                mycm2.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                mycm2.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                mycm2.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))
                mycm2.Parameters("user_name").Value = user_name
                mycm2.Parameters("date").Value = workout_date
                mycm2.Parameters("exercise").Value = thisexercise
                mycm2.Parameters("set_number").Value = exSet2
                mycm2.Parameters("weight").Value = exWeight2
                mycm2.Parameters("reps").Value = exReps2
                mycm2.ExecuteNonQuery()
                mycm3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                mycm3.Parameters.Add(New SqlServerCe.SqlCeParameter("user_name", SqlDbType.NChar, 30))
                mycm3.Parameters.Add(New SqlServerCe.SqlCeParameter("date", SqlDbType.DateTime))
                mycm3.Parameters.Add(New SqlServerCe.SqlCeParameter("exercise", SqlDbType.NChar, 35))
                mycm3.Parameters.Add(New SqlServerCe.SqlCeParameter("set_number", SqlDbType.Int))
                mycm3.Parameters.Add(New SqlServerCe.SqlCeParameter("weight", SqlDbType.Int))
                mycm3.Parameters.Add(New SqlServerCe.SqlCeParameter("reps", SqlDbType.Int))
                mycm3.Parameters("user_name").Value = user_name
                mycm3.Parameters("date").Value = workout_date
                mycm3.Parameters("exercise").Value = thisexercise
                mycm3.Parameters("set_number").Value = exSet3
                mycm3.Parameters("weight").Value = exWeight3
                mycm3.Parameters("reps").Value = exReps3
                mycm3.ExecuteNonQuery()
            Catch ex As SqlServerCe.SqlCeException
                ' Only SqlCeException is handled here. The message is shown, the guard is reset so
                ' the user can save again, and Exit Sub skips the success prompt, though the
                ' Finally block still runs first.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' Closes the connection only if it is open, on both the success path and the error
                ' path.
                If mycn.State = ConnectionState.Open Then
                    mycn.Close()
                End If
            End Try
            ' Yes empties every box for another round of sets, No hides the form and leaves its
            ' entries, and Cancel keeps the entries in place. After Cancel, saving again inserts
            ' the same three rows a second time.
            rslt = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If rslt = MsgBoxResult.Yes Then
                ' The text and its integer field are cleared together, so the next save cannot
                ' pick up the previous round's numbers.
                TextBox1.Text = ""
                textbox1Value = Nothing
                TextBox2.Text = ""
                textbox2Value = Nothing
                TextBox3.Text = ""
                textbox3Value = Nothing
                TextBox4b.Text = ""
                textbox4bValue = Nothing
                TextBox5.Text = ""
                textbox5Value = Nothing
                TextBox6.Text = ""
                textbox6Value = Nothing
                TextBox7b.Text = ""
                textbox7bValue = Nothing
                TextBox8.Text = ""
                textbox8Value = Nothing
                TextBox9.Text = ""
                textbox9Value = Nothing
                ' Focus returns to the first box so the next round of keypad entry starts there.
                TextBox1.Focus()
            End If
            ' Hide keeps this instance and its box contents, which are not cleared on this path.
            If rslt = MsgBoxResult.No Then Me.Hide()

            ' Reset for every prompt answer, so the next click can save again.
            savecounter = 0
        End If



    End Sub

#End Region


End Class
