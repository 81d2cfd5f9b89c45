' Runs a data-entry sheet for one exercise. Nine text boxes hold set, weight and reps for three
' sets, and they are filled from an on-screen keypad of picture boxes. Each digit press appends to
' whichever box has focus and mirrors the result into a matching Integer field. A clear key
' empties one box, or every box when pressed twice in a row, and a next key moves focus round the
' boxes in a fixed order. The save key creates the database file and table if the file is missing,
' copies the nine Integer fields into per-set fields and inserts three rows dated today. The
' clrcounter flag links the clear key to the digit and focus handlers, and savecounter is held at
' 1 for the length of a save.
Imports System.String
Imports System.Data.SqlServerCe
Imports PocketWorkoutWizardv3.formTracker

Public Class Rear_Dumbbell_Raises_Sheet

    ''' <summary>
    ''' Controls exist only after InitializeComponent, so any setup that touches TextBox1 through
    ''' TextBox9 has to follow that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Integer mirrors of the nine boxes, in the order set, weight, reps for the first, second and
    ''' third set (boxes 1 to 3, 4b to 6, 7b to 9). The save reads these fields rather than the box
    ''' text. Only the keypad digit handlers, the clear key and the post-save reset write them, so a
    ''' digit typed straight into a box changes its text without changing its mirror.
    ''' </summary>
    Dim textbox1Value, textbox2Value, textbox3Value, textbox4bValue, textbox5Value, _
    textbox6Value, textbox7bValue, textbox8Value, textbox9Value As Integer

    ''' <summary>
    ''' Only 0 and 1 are used. The clear key sets 1 after emptying the focused box, and any digit
    ''' press or any box gaining focus sets 0. A clear press reaches the clear-all branch only when
    ''' the previous press was also a clear press and focus has not moved since.
    ''' </summary>
    Dim clrcounter As Integer = 0 'indicates if a textbox already has a cleared flag passed in it
    ''' <summary>
    ''' Set to 1 at the start of a save and back to 0 when the save fails or its closing dialog
    ''' returns. While it is 1, the save handler does nothing.
    ''' </summary>
    Dim savecounter As Integer = 0 'will be used as a check on the multiple past of 1 when saving

    ''' <summary>
    ''' Written into the user_name column, which the table defines as nchar(30). The save assigns it
    ''' a fixed value before each insert.
    ''' </summary>
    Dim user_name As String
    ''' <summary>
    ''' Set to DateTime.Today on save, so the stored time of day is always midnight and every row
    ''' from one save shares the same value.
    ''' </summary>
    Dim workout_date As Date
    Dim thisexercise As String 'exercise name, set when saving
    ''' <summary>
    ''' Per-set copies taken from the nine mirrors at save time. For example, exSet2, exWeight2 and
    ''' exReps2 come from TextBox4b, TextBox5 and TextBox6 and become the second inserted row.
    ''' </summary>
    Dim exSet1, exWeight1, exReps1, exSet2, exWeight2, exReps2, exSet3, exWeight3, exReps3 As Integer
    'strings used when saving

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Unlike the other menu handlers, this one never reuses an open instance. An existing form
        ' is closed and replaced, so whatever it held is discarded and the shared variable always
        ' ends up pointing at a freshly shown form.
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
            frmWorkoutWizard.Show()
        Else
            ' The old instance is closed before the replacement is assigned, so afterwards the
            ' variable never refers to the closed form.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
            frmWorkoutWizard.Show()
        End If
    End Sub

    ''' <summary>
    ''' Creates the form only when its shared variable is Nothing and shows the same instance on
    ''' every later call, so the form keeps whatever state it already holds.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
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

    ''' <summary>
    ''' Focus starts in TextBox1 because the keypad handlers act only on the box that reports
    ''' Focused. With no box focused, digit, clear and next presses change nothing.
    ''' </summary>
    Private Sub Rear_Dumbbell_Raises_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Prepares the database on first use. The file's existence is the only test, so the table is
    ''' created only in the same call that creates the file, and an existing file is left as it is
    ''' whatever tables it holds. The save handler calls this before every save.
    ''' </summary>
    Private Sub CreateDatabase()

        ' The path is rooted at the device's My Documents folder. The same literal path is
        ' repeated in both connection strings here and in the save handler, so moving the database
        ' means changing every copy.
        If Not System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then
            ' SqlCeEngine.CreateDatabase writes an empty database file. The engine is disposed
            ' before a separate connection opens that file to add the table.
            Dim eng As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            eng.CreateDatabase()
            eng.Dispose()

            Dim connect As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                connect.Open()

                ' exercise_id is an identity column that starts at 0 and rises by 1, so the first
                ' row ever stored gets 0. The nchar columns are fixed-length, so shorter names are
                ' stored padded to 30 or 35 characters. The comment column has no default and is
                ' not part of this form's insert.
                Dim sqlTable As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL," + _
                "user_name nchar(30)," + _
                "date datetime," + _
                "exercise nchar(35)," + _
                "set_number int," + _
                "weight int," + _
                "reps int," + _
                "comment nchar(255))"


                Dim command As New SqlCeCommand(sqlTable, connect)
                command.CommandType = CommandType.Text
                ' Try has no Catch, so a failure while creating the table still closes the
                ' connection in Finally but then propagates out of this method.
                command.ExecuteNonQuery()
            Finally
                connect.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keypad key for digit 1; the keys for 2 to 9 and 0 below repeat this shape with their own
    ''' digit. PictureBox controls do not take focus, so a tap leaves focus in the box being edited
    ''' and the Focused tests find it. At most one box is focused, so at most one branch runs per
    ''' tap. Handling DoubleClick too means a second tap that the system reports as a double click
    ''' still adds a digit.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick

        ' Any digit breaks a pending clear-all, so the next clear press empties only the focused
        ' box.
        clrcounter = 0

        If TextBox1.Focused Then
            ' Appending builds the number left to right: with "12" in the box, a tap gives "121".
            TextBox1.Text += "1"
            ' Parsing as Double before the Integer conversion caps entries at 10000. "1000" plus a
            ' tap of 1 becomes "10001", which is over the limit, so the box restarts with just
            ' "1". The text is never empty here, because a digit was just appended.
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The mirror is refreshed after every tap. Leading zeros stay in the text but not in
            ' the value, so a box can show "05" while 5 is stored.
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "1"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "1"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        ' TextBox4b begins the second set's group. The keypad treats it exactly like the other
        ' boxes.
        If TextBox4b.Focused Then
            TextBox4b.Text += "1"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "1"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "1"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "1"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "1"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "1"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Digit 2 key, with the same append, cap and mirror steps. "9999" followed by 2 becomes
    ''' "99992", which is over 10000, so the box restarts at "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick

        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text += "2"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "2"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "2"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "2"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "2"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "2"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "2"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "2"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "2"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If

    End Sub


    ''' <summary>
    ''' Digit 3 key, same steps. Taps of 3, 3, 3 on an empty box give "333" in the text and 333 in
    ''' the mirror.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick

        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text += "3"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "3"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "3"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "3"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "3"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "3"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "3"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "3"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "3"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Digit 4 key. With "2500" in the box, a tap gives "25004", which is over the 10000 cap, so
    ''' the box restarts at "4".
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick

        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text += "4"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "4"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "4"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "4"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "4"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "4"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "4"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "4"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "4"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Digit 5 key. "999" plus 5 is "9995", which is under the cap, so it is kept and the mirror
    ''' becomes 9995.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick

        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text += "5"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "5"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "5"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "5"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "5"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "5"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "5"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "5"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "5"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Digit 6 key. The cap check runs after every append, so "6000" plus 6 restarts at "6" instead
    ''' of storing 60006.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick

        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text += "6"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "6"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "6"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "6"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "6"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "6"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "6"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "6"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "6"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Digit 7 key. Because every keypad append passes the same cap, a mirror written by these
    ''' handlers only ever holds values from 0 to 10000.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick

        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text += "7"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "7"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "7"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "7"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "7"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "7"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "7"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "7"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "7"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Digit 8 key. Typed text counts toward the number too: if "123" was typed and 8 is then
    ''' tapped, the box becomes "1238" and the mirror becomes 1238.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick

        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text += "8"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "8"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "8"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "8"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "8"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "8"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "8"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "8"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "8"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Digit 9 key. A box holding "10000" becomes "100009" and restarts at "9", so once the cap is
    ''' reached every further tap starts a new number.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick

        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text += "9"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "9"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "9"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "9"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "9"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "9"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "9"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "9"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "9"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Digit 0 key. The cap test is strictly greater than 10000, so "1000" followed by 0 gives
    ''' "10000" and is kept, the largest value a box can hold. Another 0 gives "100000", and the box
    ''' restarts at "0". An empty box tapped with 0 shows "0" with a mirror of 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick

        clrcounter = 0

        If TextBox1.Focused Then
            TextBox1.Text += "0"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused Then
            TextBox2.Text += "0"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused Then
            TextBox3.Text += "0"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text += "0"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused Then
            TextBox5.Text += "0"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused Then
            TextBox6.Text += "0"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text += "0"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused Then
            TextBox8.Text += "0"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused Then
            TextBox9.Text += "0"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Clear key with two levels. A first press empties the focused box, zeroes its mirror and sets
    ''' clrcounter to 1. A second press straight after, with no digit and no focus change in
    ''' between, finds 1 and empties all nine boxes.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick

        ' This block runs before the per-box checks, so on a second press every box is emptied
        ' first.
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

            ' If any box holds focus once this block ends, the per-box checks below still run on
            ' it. They empty that box again and set clrcounter back to 1, so yet another press
            ' clears all boxes again.
            clrcounter = 0
            TextBox1.Focus() 'sets focus to first textbox

        End If

        ' The focused box is emptied as a whole rather than shortened by one digit, and its mirror
        ' goes to 0 with it.
        If TextBox1.Focused Then
            TextBox1.Text = ""
            textbox1Value = 0
            clrcounter = 1
        End If
        If TextBox2.Focused Then
            TextBox2.Text = ""
            textbox2Value = 0
            clrcounter = 1
        End If
        If TextBox3.Focused Then
            TextBox3.Text = ""
            textbox3Value = 0
            clrcounter = 1
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = ""
            textbox4bValue = 0
            clrcounter = 1
        End If
        If TextBox5.Focused Then
            TextBox5.Text = ""
            textbox5Value = 0
            clrcounter = 1
        End If
        If TextBox6.Focused Then
            TextBox6.Text = ""
            textbox6Value = 0
            clrcounter = 1
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = ""
            textbox7bValue = 0
            clrcounter = 1
        End If
        If TextBox8.Focused Then
            TextBox8.Text = ""
            textbox8Value = 0
            clrcounter = 1
        End If
        If TextBox9.Focused Then
            TextBox9.Text = ""
            textbox9Value = 0
            clrcounter = 1
        End If

    End Sub

    ''' <summary>
    ''' Moving into a box cancels a pending clear-all, so a single clear press after changing boxes
    ''' affects only the new box. Each of the nine boxes has one such handler, and the next key's
    ''' Focus calls trigger them too.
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
        ' The comparison is on characters, so among printable keys only '0' to '9' get through.
        ' Setting Handled stops any other character reaching the box. Keystrokes that pass change
        ' only the box text, and the box's Integer mirror keeps its previous value.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Moves focus one box forward in the order 1, 2, 3, 4b, 5, 6, 7b, 8, 9 and wraps from 9 back
    ''' to 1. With no box focused, it does nothing.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick

        'This subroutine is used to scroll thru the textboxes

        Dim tbFocus As Integer = 0 'tbFocus is set to 0 ,set to 1 after change of focus

        ' The tests run in sequence within one press, and Focus makes the next box focused at
        ' once. Without the tbFocus guard, a press in TextBox1 would move to 2, then 3, and on
        ' through every box back to TextBox1. Comparison binds tighter than And, so each test
        ' reads as Focused And ((tbFocus = 0) = True).
        If TextBox1.Focused And tbFocus = 0 = True Then
            TextBox2.Focus()
            tbFocus = 1
        End If

        If TextBox2.Focused And tbFocus = 0 = True Then
            TextBox3.Focus()
            tbFocus = 1
        End If

        If TextBox3.Focused And tbFocus = 0 = True Then
            TextBox4b.Focus()
            tbFocus = 1
        End If

        If TextBox4b.Focused And tbFocus = 0 = True Then
            TextBox5.Focus()
            tbFocus = 1
        End If

        If TextBox5.Focused And tbFocus = 0 = True Then
            TextBox6.Focus()
            tbFocus = 1
        End If

        If TextBox6.Focused And tbFocus = 0 = True Then
            TextBox7b.Focus()
            tbFocus = 1
        End If

        If TextBox7b.Focused And tbFocus = 0 = True Then
            TextBox8.Focus()
            tbFocus = 1
        End If

        If TextBox8.Focused And tbFocus = 0 = True Then
            TextBox9.Focus()
            tbFocus = 1
        End If

        ' This wrap-around step comes last, but the guard still matters: a press starting in
        ' TextBox8 moves to TextBox9 and must not then jump on to TextBox1.
        If TextBox9.Focused And tbFocus = 0 = True Then
            TextBox1.Focus()
            tbFocus = 1
        End If

    End Sub


    ''' <summary>
    ''' Save key, which handles Click only. It makes sure the database exists, writes one row per
    ''' set in the order first, second, third, and then asks whether more sets follow.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click

        ' This call runs before the guard and outside the Try, so an error while creating the file
        ' or table is not caught by the SqlCeException handler below and savecounter is not
        ' touched.
        Call CreateDatabase()

        ' savecounter becomes 1 here and returns to 0 either in the Catch or after the closing
        ' dialog. A press while it is 1 skips the whole save.
        If savecounter = 0 Then 'checks first time after save pass
            savecounter = 1

            ' The copies are taken once, before any insert, so the three rows reflect the mirrors
            ' as they stood at the press. set_number receives whatever was keyed into TextBox1,
            ' TextBox4b and TextBox7b, not a fixed 1, 2 or 3. An empty box gives 0, since its
            ' mirror is 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            workout_date = System.DateTime.Today

            Dim msgboxValue As MsgBoxResult

            ' Every row from this form carries the same fixed user name and exercise name. The
            ' exercise name also appears in both message boxes.
            user_name = "xxx"
            thisexercise = "Rear Dumbbell Raises"

            Dim cmdSet1, cmdSet2, cmdSet3 As System.Data.SqlServerCe.SqlCeCommand

            'declare connection here
            Dim sqlConnection1 As SqlCeConnection = Nothing


            'SAVING PROTOCOL is below
            'there are three strings which must be passed for each entry 
            'One string includes the total data for the first set for teh specified user 
            'and " ?," indictaes that data will come later
            'Two string includes the total data for the second set for teh specified user 
            'and " ?," indictaes that data will come later
            'Three string includes the total data for the third set for teh specified user 
            'and " ?," indictaes that data will come later

            Try
                ' The connection is created here but not opened. It opens just before the first
                ' insert, and the Finally block closes it.
                sqlConnection1 = New SqlCeConnection _
                 ("Data Source =\My Documents\pww_dbase.sdf")

                cmdSet1 = sqlConnection1.CreateCommand
                cmdSet2 = sqlConnection1.CreateCommand
                cmdSet3 = sqlConnection1.CreateCommand

                ' SQL Server Compact binds '?' placeholders by position, so the six parameters
                ' must be added in the same order as the column list. The names given are used
                ' only to look them up for the value assignments below. Sizes 30 and 35 match the
                ' table's nchar columns.
                cmdSet1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmdSet1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmdSet1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmdSet1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdSet1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdSet1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdSet1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmdSet1.Parameters.Item("user_name").Value = user_name
                cmdSet1.Parameters.Item("date").Value = workout_date
                cmdSet1.Parameters.Item("exercise").Value = thisexercise
                cmdSet1.Parameters.Item("set_number").Value = exSet1
                cmdSet1.Parameters.Item("weight").Value = exWeight1
                cmdSet1.Parameters.Item("reps").Value = exReps1


                ' Open comes after the first command is fully built and before its execution. The
                ' two later commands, created from the same connection, run on it while it stays
                ' open.
                sqlConnection1.Open()
                cmdSet1.ExecuteNonQuery()

                ' The second and third rows repeat the same statement with their own set's values.
                ' Each command has its own parameter collection, so no values carry over between
                ' them.
                cmdSet2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmdSet2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmdSet2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmdSet2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdSet2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdSet2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdSet2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmdSet2.Parameters.Item("user_name").Value = user_name
                cmdSet2.Parameters.Item("date").Value = workout_date
                cmdSet2.Parameters.Item("exercise").Value = thisexercise
                cmdSet2.Parameters.Item("set_number").Value = exSet2
                cmdSet2.Parameters.Item("weight").Value = exWeight2
                cmdSet2.Parameters.Item("reps").Value = exReps2

                ' Each insert stands on its own, with no transaction around the three. If this
                ' insert or the third one throws, the rows already written stay in the table while
                ' the user is told the sets could not be saved.
                cmdSet2.ExecuteNonQuery()

                cmdSet3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                cmdSet3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmdSet3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmdSet3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmdSet3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmdSet3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmdSet3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                cmdSet3.Parameters.Item("user_name").Value = user_name
                cmdSet3.Parameters.Item("date").Value = workout_date
                cmdSet3.Parameters.Item("exercise").Value = thisexercise
                cmdSet3.Parameters.Item("set_number").Value = exSet3
                cmdSet3.Parameters.Item("weight").Value = exWeight3
                cmdSet3.Parameters.Item("reps").Value = exReps3

                cmdSet3.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' Shows the engine's message, clears savecounter so the key works again, and
                ' leaves through Exit Sub. The Finally block still runs first and closes the
                ' connection. The boxes keep their values, so pressing save again inserts all
                ' three rows again, including any already written.
                MsgBox("Your " + thisexercise + " sets could not be saved. " + ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Exit Sub

            Finally
                ' Checks the state rather than closing outright, since the failure may come before
                ' Open is reached.
                If sqlConnection1.State = ConnectionState.Open Then
                    sqlConnection1.Close()
                End If

            End Try
            ' Shown after the Try only when all the inserts succeeded. Yes clears
            ' the sheet for more sets and No hides the form. Cancel leaves the entries in place,
            ' so saving again would write the same rows a second time.
            msgboxValue = MsgBox("Your " + thisexercise + " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            'next line checks if ok to add more
            If msgboxValue = MsgBoxResult.Yes Then

                ' Yes empties every box and its mirror together, so a later save starts from zero
                ' values, and focus returns to TextBox1 for the next entry.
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
            'next line checks if done for now

            If msgboxValue = MsgBoxResult.No Then
                ' Hide keeps the form instance alive rather than closing it, and the boxes are not
                ' emptied on this path, so their contents remain if the same instance is shown
                ' again.
                Me.Hide()
            End If

            ' Reset for every dialog answer, including Cancel, so another save can run.
            savecounter = 0
        End If



    End Sub

End Class
