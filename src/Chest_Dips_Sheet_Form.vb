' Implements a data-entry sheet that logs three sets of chest dips, where each set is a set
' number, a weight and a rep count typed into three text boxes. On-screen picture-box keys append
' digits to the focused box and copy its text into a matching Integer field. A clear key wipes one
' box or all of them, and a next key steps focus through the nine boxes in a fixed cycle. The save
' key makes sure the local SQL Server Compact file and its table exist, then inserts one row per
' set from those Integer fields. clrcounter ties the clear key to the digit keys and the GotFocus
' handlers, and savecounter guards the save handler against re-entry.
Option Explicit On
Imports System.Data.SqlServerCe
Imports System.IO

Partial Public Class Chest_Dips_Sheet

    ''' <summary>
    ''' Builds the form's controls through the designer call, so the text boxes and picture boxes
    ''' the handlers below use exist once this returns.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Integer copies of the nine entry boxes, written only by the picture-box keypad handlers, the
    ''' clear handler and the save prompt, and read by the save handler. Boxes 1 to 3 hold set
    ''' number, weight and reps for the first row, 4b to 6 for the second, and 7b to 9 for the
    ''' third. Text typed straight into a box with the device keyboard does not reach these fields.
    ''' </summary>
    Private textbox1Value As Integer
    Private textbox2Value As Integer
    Private textbox3Value As Integer
    Private textbox4bValue As Integer
    Private textbox5Value As Integer
    Private textbox6Value As Integer
    Private textbox7bValue As Integer
    Private textbox8Value As Integer
    Private textbox9Value As Integer
    Private clrcounter As Integer = 0 '// used to determine whether or not the previous click was
    'Clr and as such prevents the clr button event from being 
    'executed repeatedly
    Private savecounter As Integer = 0 '// used to prevent save message from being repeated if save button event clicked twice.

    ''' <summary>
    ''' Values shared by all three inserted rows, assigned in the save handler just before the
    ''' commands are built.
    ''' </summary>
    Private user_name As String
    Private workout_date As DateTime
    Private thisexercise As String


    ''' <summary>
    ''' Per-row snapshot taken from the textbox fields when save is pressed, so every insert uses
    ''' the values as they stood at that moment.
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


    ''' <summary>
    ''' Entry point when this form is the startup object: it runs a message loop with a new sheet as
    ''' the main form and returns when that form closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Chest_Dips_Sheet)
    End Sub

#Region " Menu Events "

    ''' <summary>
    ''' Each click closes any open wizard and builds a new one, so the wizard always starts from its
    ''' initial state. The handlers further down instead keep and reuse one instance.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            ' The old wizard is closed before its reference is overwritten, so this menu does not
            ' leave an earlier wizard on screen.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If

        frmWorkoutWizard.Show()

    End Sub

    ''' <summary>
    ''' Creates the target form on first use and shows that same instance on later clicks. Each
    ''' remaining handler in this region follows the same lazy pattern with its own form variable.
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

#End Region
    ''' <summary>
    ''' Gives the first box focus at start, because every keypad handler acts only on a box that
    ''' reports Focused and otherwise changes nothing.
    ''' </summary>
    Private Sub Chest_Dips_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Creates the database file and the Workout_ppc table only when the file is missing. If the
    ''' file already exists, nothing inside it is checked, so the table is assumed to be present.
    ''' The save handler calls this at the start of every save.
    ''' </summary>
    Private Sub CreateDatabase()
        If Not File.Exists("\My Documents\pww_dbase.sdf") Then
            ' SqlCeEngine writes an empty database at this path. The engine is disposed before a
            ' separate connection opens the same file to add the table.
            Dim engine As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            engine.CreateDatabase()
            engine.Dispose()

            Dim conn1 As Data.SqlServerCe.SqlCeConnection
            conn1 = New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                conn1.Open()


                '// Create tables
                Dim tablestr As [String] = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"
                ' The identity column starts at 0 and steps by 1, so the first row ever saved gets
                ' id 0. The comment column is not in the save handler's insert list and so stays
                ' null.
                Dim cmd As New SqlCeCommand(tablestr, conn1)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()


            Finally
                ' Close runs whether or not CREATE TABLE succeeds, and any exception from it still
                ' leaves this method.
                conn1.Close()
            End Try
        End If
    End Sub

    '// Populates numeric textboxes''

    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        clrcounter = 0 '// the buttons have been clicked and as such should satisfy the requirement of clr button - see above declaration as to its meaning
        ' Each block appends the digit to its box when that box has focus. If the result exceeds
        ' 10000, the box falls back to the digit alone. For example, 1000 followed by 1 gives
        ' 10001, which is over the limit, so the box becomes 1.
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "1"
            ' A digit was just appended, so the text is never empty when CDbl reads it, even if
            ' the box started blank.
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "1"
            End If

            ' Implicit String to Integer conversion, which compiles only with Option Strict off.
            ' After the check above, the value is at most 10000, so it always fits.
            textbox1Value = TextBox1.Text
        End If
        ' The blocks are separate Ifs rather than ElseIf. Only one control holds focus at a time,
        ' so one box changes per click.
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "1"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "1"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "1"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "1"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "1"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "1"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Same scheme as the 1 key, with digit 2. For example, 5000 followed by 2 gives 50002, which
    ''' is over 10000, so the box resets to 2 and its field becomes 2.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "2"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "2"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "2"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "2"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "2"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "2"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "2"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Same scheme with digit 3. For example, 999 followed by 3 gives 9993, which is under the
    ''' limit, so the text is kept and textbox1Value, or whichever field matches, becomes 9993.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "3"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "3"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "3"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "3"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "3"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "3"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "3"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Same scheme with digit 4. An empty box followed by 4 gives 4, because concatenating onto an
    ''' empty string leaves just the digit.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "4"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "4"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "4"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "4"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "4"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "4"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "4"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Same scheme with digit 5. For example, 1200 followed by 5 gives 12005, so the box resets to
    ''' 5.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "5"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "5"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "5"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "5"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "5"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "5"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "5"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Same scheme with digit 6. A leading zero is kept in the text: 0 followed by 6 shows 06,
    ''' while CDbl and the Integer field both read 6.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "6"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "6"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "6"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "6"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "6"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "6"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "6"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Same scheme with digit 7. For example, 2500 followed by 7 gives 25007, which is over the
    ''' limit, so the box restarts at 7.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "7"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "7"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "7"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "7"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "7"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "7"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "7"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Same scheme with digit 8. For example, 80 followed by 8 gives 808, which is kept, and the
    ''' field becomes 808.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "8"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "8"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "8"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "8"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "8"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "8"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "8"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Same scheme with digit 9. For example, 9999 followed by 9 gives 99999, so the box resets to
    ''' 9.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "9"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "9"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "9"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "9"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "9"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "9"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "9"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If


    End Sub

    ''' <summary>
    ''' Same scheme with digit 0. The test is strictly greater than, so 1000 followed by 0 gives
    ''' exactly 10000, which is kept. 10000 followed by 0 gives 100000, so the box resets to 0 and
    ''' its field to 0.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text & "0"
            If CDbl(TextBox1.Text) > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text & "0"
            If CDbl(TextBox2.Text) > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = TextBox2.Text
        End If

        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text & "0"
            If CDbl(TextBox3.Text) > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = TextBox3.Text
        End If

        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If CDbl(TextBox4b.Text) > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text & "0"
            If CDbl(TextBox5.Text) > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = TextBox5.Text
        End If

        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text & "0"
            If CDbl(TextBox6.Text) > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = TextBox6.Text
        End If

        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If CDbl(TextBox7b.Text) > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text & "0"
            If CDbl(TextBox8.Text) > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = TextBox8.Text
        End If

        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text & "0"
            If CDbl(TextBox9.Text) > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = TextBox9.Text
        End If


    End Sub

    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick

        '// clicking the clr button once clears the focused textbox.
        '// clicking the clr button twice clears all textboxes and resets all values to zero.

        If clrcounter = 1 Then '// this means that the last button clicked was the clr button and as such all textboxes and textbox values are cleared
            ' Text and field are cleared together for each box, so a later save writes 0 for every
            ' row instead of the old values.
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
            clrcounter = 0 '// reset the clrcounter '''
            ' Returns focus to the first box so the keypad has a target after a full clear.
            TextBox1.Focus()
        End If

        ' These single-box checks also run right after a full clear, on whichever box holds focus
        ' then. Clearing one box sets clrcounter to 1, so an immediate second press takes the
        ' full-clear branch above.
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
    ''' Whenever a box gains focus, whether by tap or by the next key, the pending double-press
    ''' state is dropped. A clear pressed after moving to another box then wipes only that box. The
    ''' eight handlers below do the same for their own boxes.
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

    '// Clicking the next(->) button focuses the textbox to the right each time.

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Setting Handled stops the box from inserting the character. Backspace and other control
        ' characters still pass, so typed editing works, but such edits change only the text and
        ' not the Integer fields the save handler reads.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' uniqueint limits each click to one move. After TextBox1.Focus(), TextBox2 reports
        ' Focused, and without the flag the next If would advance again and so on down the chain.
        ' Each move also fires the target's GotFocus handler, which resets clrcounter.
        Dim uniqueint As Integer = 0
        If TextBox1.Focused = True And uniqueint = 0 Then
            TextBox2.Focus()
            uniqueint = 1
        End If
        If TextBox2.Focused = True And uniqueint = 0 Then
            TextBox3.Focus()
            uniqueint = 1
        End If
        If TextBox3.Focused = True And uniqueint = 0 Then
            TextBox4b.Focus()
            uniqueint = 1
        End If
        If TextBox4b.Focused = True And uniqueint = 0 Then
            TextBox5.Focus()
            uniqueint = 1
        End If

        If TextBox5.Focused = True And uniqueint = 0 Then
            TextBox6.Focus()
            uniqueint = 1
        End If
        If TextBox6.Focused = True And uniqueint = 0 Then
            TextBox7b.Focus()
            uniqueint = 1
        End If
        If TextBox7b.Focused = True And uniqueint = 0 Then
            TextBox8.Focus()
            uniqueint = 1
        End If
        If TextBox8.Focused = True And uniqueint = 0 Then
            TextBox9.Focus()
            uniqueint = 1
        End If
        ' The last box wraps round to the first, so repeated presses cycle through all nine boxes
        ' in order.
        If TextBox9.Focused = True And uniqueint = 0 Then
            TextBox1.Focus()
            uniqueint = 1
        End If
    End Sub

    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Runs before the guard on every click, so the file and table exist before any insert is
        ' tried.
        CreateDatabase()

        ' savecounter stays 1 from here until the catch or the end of the block, so a re-entrant
        ' click during the save or its prompts skips the whole block.
        If savecounter = 0 Then
            savecounter = 1

            ' Boxes 1 to 3 become row one, 4b to 6 row two, and 7b to 9 row three. A field not
            ' written since the last clear or reset holds 0, so that row is still inserted, with
            ' zeros.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today carries no time of day, so all rows saved on the same day share one date
            ' value.
            workout_date = Date.Today
            ' user_name gets a fixed literal, not a value entered on this form.
            user_name = "xxx"
            thisexercise = "Chest Dips"
            Dim SqlCeCon As SqlCeConnection = Nothing
            Dim cmd1 As SqlCeCommand = Nothing '// command 1 - attach value to SQL parameter of a cmd
            Dim cmd1b As SqlCeCommand = Nothing
            Dim cmd1c As SqlCeCommand = Nothing

            ' SqlCe fills the six ? markers by position, in the order the parameters are added
            ' below. The Add order must therefore follow the column list, and the names serve only
            ' to look parameters up in the collection.
            Dim cmd1str As String = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) " & "Values (?,?,?,?,?,?)"
            ' Each insert runs on its own, with no transaction around the three. If one throws a
            ' SqlCeException, the rows already written stay and the remaining inserts are skipped.
            ' The catch reports the error and leaves, so the message below is shown only on success.
            Try
                ' This names the same file that CreateDatabase checks and creates, written with a
                ' space before the equals sign.
                SqlCeCon = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                cmd1 = SqlCeCon.CreateCommand()
                cmd1b = SqlCeCon.CreateCommand() '// create a second cmd object
                cmd1c = SqlCeCon.CreateCommand() '// create a third cmd object

                cmd1.CommandText = cmd1str
                ' The NChar sizes, 30 and 35, match the user_name and exercise columns of the
                ' CREATE TABLE text.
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
                ' The connection opens only after cmd1 is fully set up. cmd1b and cmd1c were
                ' created from this connection and run while it stays open.
                SqlCeCon.Open()
                cmd1.ExecuteNonQuery()


                '// Insert a second row of same exercise into database
                cmd1b.CommandText = cmd1str

                '// populate a new(second) set of parameters
                cmd1b.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                ' The parameter layout matches cmd1 exactly. Across the three rows, only
                ' set_number, weight and reps differ.
                cmd1b.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd1b.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd1b.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd1b.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd1b.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                '// attach values to second set of parameters
                cmd1b.Parameters("user_name").Value = user_name
                cmd1b.Parameters("date").Value = workout_date
                cmd1b.Parameters("exercise").Value = thisexercise
                ' Row two draws on the middle trio of boxes, 4b, 5 and 6, through their snapshot
                ' fields.
                cmd1b.Parameters("set_number").Value = exSet2
                cmd1b.Parameters("weight").Value = exWeight2
                cmd1b.Parameters("reps").Value = exReps2

                '// execute cmd1b
                cmd1b.ExecuteNonQuery()


                '// Insert a third row of same exercise into database
                cmd1c.CommandText = cmd1str

                '// populate a new(third) set of parameters
                cmd1c.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                ' The same six parameters a third time, again added in column-list order so the
                ' positional markers line up.
                cmd1c.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd1c.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd1c.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd1c.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd1c.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))

                '// attach values to third set of parameters
                cmd1c.Parameters("user_name").Value = user_name
                cmd1c.Parameters("date").Value = workout_date
                cmd1c.Parameters("exercise").Value = thisexercise
                ' Row three draws on the last trio of boxes, 7b, 8 and 9.
                cmd1c.Parameters("set_number").Value = exSet3
                cmd1c.Parameters("weight").Value = exWeight3
                cmd1c.Parameters("reps").Value = exReps3

                '// execute cmd1c
                cmd1c.ExecuteNonQuery()


            Catch ex As SqlCeException
                ' The database's own message is appended for the user. savecounter is reset so the
                ' same entries can be saved again, and Exit Sub skips the success prompt; the
                ' Finally block still runs before leaving.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                ' State is checked because the exception may occur before Open is reached, in
                ' which case there is nothing to close.
                If SqlCeCon.State = ConnectionState.Open Then
                    SqlCeCon.Close()
                End If
            End Try

            ' Yes clears the sheet for another three sets, No hides the form, and Cancel leaves
            ' the entries on screen unchanged.
            Dim boxresult As MsgBoxResult = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")

            If boxresult = MsgBoxResult.Yes Then

                '// clear all textboxes and reset all integer values to 0.
                TextBox1.Text = ""
                ' Fields are zeroed along with the boxes, so pressing save again without new input
                ' writes zeros rather than repeating the last rows.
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
                ' Puts focus back on the first box so keypad entry can resume at once.
                TextBox1.Focus()


            End If

            If boxresult = MsgBoxResult.No Then
                ' Hide only makes the form invisible, so its current values remain in place if it
                ' is shown again.
                Me.Hide()
            End If

            ' Reached after every prompt answer, so save is enabled again whatever the user chose.
            savecounter = 0
        End If


    End Sub


End Class
