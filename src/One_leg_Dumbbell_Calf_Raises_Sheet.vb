' Records three sets of one exercise (set number, weight and reps for each) on a touch form and
' saves them as three rows in a local SQL Server CE database file. Digit pictures append to
' whichever of the nine text boxes has focus, and each handler copies the box's new number into a
' matching Integer field. A clear picture empties the focused box on the first tap and every box
' on a second tap in a row, with clrcounter remembering the first tap. A next picture moves focus
' round the boxes in order. The save picture first makes sure the database and table exist, then
' inserts one row per set from the Integer fields and asks whether more sets follow.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.SqlServerCe

Partial Public Class One_leg_Dumbbell_Calf_Raises_Sheet
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Integer copies of the nine boxes, written only by the keypad and clear handlers and read by
    ''' the save handler instead of the boxes' text. Boxes 1 to 3 hold set, weight and reps of the
    ''' first set, 4b to 6 the second and 7b to 9 the third.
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
    ''' 1 only right after a clear tap emptied a single box, so the next clear tap empties all
    ''' boxes. Any digit tap or any box getting focus puts it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Set to 1 while a save runs so a repeated tap cannot insert the same sets twice. It is set
    ''' back to 0 when the save fails or finishes.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' Values for the row being inserted, filled in by the save handler just before the inserts.
    ''' </summary>
    Private user_name As String
    Private workout_date As DateTime
    Private thisexercise As String
    ''' <summary>
    ''' Snapshots of the nine Integer fields taken at save time: exSetN, exWeightN and exRepsN go
    ''' into row N.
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
    ''' Entry point: runs this form as the application's main form, so closing it ends the message
    ''' loop.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New One_leg_Dumbbell_Calf_Raises_Sheet)

    End Sub

    ''' <summary>
    ''' Unlike the other menu handlers, this one closes any wizard form already held and always
    ''' shows a new instance.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click


        ' The "Is Nothing = True" test only checks whether the shared variable has been set, not
        ' whether the form is still open.
        If frmWorkoutWizard Is Nothing = True Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If

        frmWorkoutWizard.Show()
    End Sub
    ''' <summary>
    ''' Each of these menu handlers creates its form only the first time and shows the same instance
    ''' on later calls.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmshaping Is Nothing = True Then frmshaping = New shaping

        frmshaping.Show()
    End Sub
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmanatomy Is Nothing = True Then frmanatomy = New anatomy

        frmanatomy.Show()
    End Sub
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmwts Is Nothing = True Then frmwts = New wts

        frmwts.Show()
    End Sub
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmtraininglogs Is Nothing = True Then frmtraininglogs = New traininglogs

        frmtraininglogs.Show()
    End Sub
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmexDemos Is Nothing = True Then frmexDemos = New exDemos

        frmexDemos.Show()
    End Sub
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmMuscleGain Is Nothing = True Then frmMuscleGain = New musclegain

        frmMuscleGain.Show()
    End Sub
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmGetting_Started Is Nothing = True Then frmGetting_Started = New Getting_Started

        frmGetting_Started.Show()
    End Sub
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmFaqs Is Nothing = True Then frmFaqs = New Faqs


        frmFaqs.Show()
    End Sub
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If frmSaving_and_Viewing_Workouts Is Nothing = True Then frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts

        frmSaving_and_Viewing_Workouts.Show()
    End Sub


    ''' <summary>
    ''' Puts focus on the first box so keypad taps have a target as soon as the form appears.
    ''' </summary>
    Private Sub One_leg_Dumbbell_Calf_Raises_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Makes the database file and its one table on first use; the save handler calls it before
    ''' every save.
    ''' </summary>
    Private Sub CreateDatabase()

        ' The table is created only together with a new file, so if the file already exists the
        ' table is assumed to be there and is not checked.
        If System.IO.File.Exists("\My Documents\pww_dbase.sdf") = False Then
            ' The engine is disposed right after the file is made; the table is then created over
            ' a separate connection.
            Dim clientengine As SqlCeEngine = New SqlCeEngine("data source=" & "\My Documents\pww_dbase.sdf")
            clientengine.CreateDatabase()
            clientengine.Dispose()

            Dim MyConnection As SqlCeConnection = New SqlCeConnection("Data Source=" & "\My Documents\pww_dbase.sdf")
            Try
                MyConnection.Open()
                ' exercise_id starts at 0 and goes up by 1 per row. The save handler never fills
                ' comment, so it stays null, and the nchar sizes 30 and 35 match its parameter
                ' sizes.
                Dim mySQL As String = _
                    "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"

                Dim myCommand As New SqlCeCommand(mySQL, MyConnection)
                myCommand.CommandType = CommandType.Text
                myCommand.ExecuteNonQuery()
            Finally
                ' Runs even when CREATE TABLE throws, so the file is not left open, but the
                ' exception still leaves this method.
                MyConnection.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 1: appends "1" to the focused box and keeps its number at 10000 or below.
    ''' Example: "1000" becomes "10001", which is over 10000, so the box restarts as "1".
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick

        ' Typing a digit breaks a pending double clear, so a later clear tap only empties one box
        ' again.
        clrcounter = 0

        ' Each box is tested on its own; only the focused one changes, and if no box has focus the
        ' tap does nothing.
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "1"
            ' The text is never empty here because a digit was just appended, so CDbl has a number
            ' to convert. The limit keeps the value within five digits, and 10000 itself is
            ' allowed.
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "1"
            ' The string is converted to Integer implicitly; after the cap it always fits.
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "1"
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "1"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "1"
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "1"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "1"
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "1"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "1"
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "1"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "1"
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "1"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "1"
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "1"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "1"
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "1"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "1"
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "1"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 2, same rule as digit 1: "2000" plus "2" gives "20002", which is over 10000, so
    ''' the box restarts as "2".
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick

        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "2"
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "2"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "2"
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "2"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "2"
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "2"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "2"
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "2"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "2"
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "2"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "2"
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "2"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "2"
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "2"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "2"
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "2"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "2"
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "2"
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Keypad digit 3, same append-and-cap rule; for example "999" becomes "9993", which stays
    ''' because it is not over 10000.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick

        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "3"
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "3"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "3"
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "3"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "3"
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "3"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "3"
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "3"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "3"
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "3"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "3"
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "3"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "3"
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "3"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "3"
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "3"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "3"
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "3"
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Keypad digit 4, same append-and-cap rule; "1500" plus "4" is 15004, so the box restarts as
    ''' "4".
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick

        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "4"
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "4"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "4"
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "4"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "4"
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "4"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "4"
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "4"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "4"
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "4"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "4"
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "4"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "4"
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "4"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "4"
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "4"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "4"
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "4"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 5, same append-and-cap rule; an empty box becomes "5" and its field becomes 5.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick

        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "5"
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "5"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "5"
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "5"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "5"
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "5"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "5"
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "5"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "5"
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "5"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "5"
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "5"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "5"
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "5"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "5"
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "5"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "5"
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "5"
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Keypad digit 6, same append-and-cap rule; "10" becomes "106" and the field becomes 106.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick

        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "6"
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "6"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "6"
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "6"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "6"
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "6"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "6"
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "6"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "6"
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "6"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "6"
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "6"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "6"
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "6"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "6"
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "6"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "6"
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "6"
            textbox9Value = TextBox9.Text
        End If

    End Sub

    ''' <summary>
    ''' Keypad digit 7, same append-and-cap rule; "2500" plus "7" is 25007, so the box restarts as
    ''' "7".
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick

        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "7"
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "7"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "7"
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "7"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "7"
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "7"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "7"
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "7"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "7"
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "7"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "7"
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "7"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "7"
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "7"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "7"
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "7"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "7"
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "7"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 8, same append-and-cap rule; "80" becomes "808", well under the limit.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick

        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "8"
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "8"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "8"
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "8"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "8"
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "8"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "8"
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "8"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "8"
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "8"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "8"
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "8"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "8"
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "8"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "8"
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "8"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "8"
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "8"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 9, same append-and-cap rule; "9999" plus "9" is 99999, so the box restarts as
    ''' "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick

        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "9"
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "9"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "9"
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "9"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "9"
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "9"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "9"
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "9"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "9"
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "9"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "9"
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "9"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "9"
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "9"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "9"
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "9"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "9"
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "9"
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Keypad digit 0. "1000" plus "0" gives exactly 10000, which is kept, while "10000" plus "0"
    ''' is 100000 and the box restarts as "0". A leading zero is allowed: an empty box becomes "0",
    ''' and a following "5" makes "05", stored as 5.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick

        clrcounter = 0
        If TextBox1.Focused Then
            TextBox1.Text = TextBox1.Text & "0"
            If CDbl(TextBox1.Text) > 10000 Then TextBox1.Text = "0"
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            TextBox2.Text = TextBox2.Text & "0"
            If CDbl(TextBox2.Text) > 10000 Then TextBox2.Text = "0"
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            TextBox3.Text = TextBox3.Text & "0"
            If CDbl(TextBox3.Text) > 10000 Then TextBox3.Text = "0"
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            TextBox4b.Text = TextBox4b.Text & "0"
            If CDbl(TextBox4b.Text) > 10000 Then TextBox4b.Text = "0"
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            TextBox5.Text = TextBox5.Text & "0"
            If CDbl(TextBox5.Text) > 10000 Then TextBox5.Text = "0"
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            TextBox6.Text = TextBox6.Text & "0"
            If CDbl(TextBox6.Text) > 10000 Then TextBox6.Text = "0"
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            TextBox7b.Text = TextBox7b.Text & "0"
            If CDbl(TextBox7b.Text) > 10000 Then TextBox7b.Text = "0"
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            TextBox8.Text = TextBox8.Text & "0"
            If CDbl(TextBox8.Text) > 10000 Then TextBox8.Text = "0"
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            TextBox9.Text = TextBox9.Text & "0"
            If CDbl(TextBox9.Text) > 10000 Then TextBox9.Text = "0"
            textbox9Value = TextBox9.Text
        End If
    End Sub
    ''' <summary>
    ''' Clear key, working in two steps through clrcounter: one tap empties the focused box and sets
    ''' clrcounter to 1, and a second tap with no digit or focus change in between empties all nine.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick


        ' Second tap in a row: resets every box and field to empty and 0, then returns focus to
        ' the first box.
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
            ' The reset and the Focus call come before the single-box checks below, so those
            ' checks then run again for whichever box now has focus.
            clrcounter = 0
            TextBox1.Focus()
        End If

        ' First tap: empties only the focused box and marks that a further clear tap should empty
        ' everything.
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
    ''' Moving to another box cancels a pending double clear. Each GotFocus handler below does the
    ''' same for its own box.
    ''' </summary>
    Private Sub TextBox1_focused(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles TextBox1.GotFocus
        clrcounter = 0
    End Sub
    Private Sub TextBox2_focused(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles TextBox2.GotFocus
        clrcounter = 0
    End Sub
    Private Sub TextBox3_focued(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles TextBox3.GotFocus
        clrcounter = 0
    End Sub
    Private Sub TextBox4b_focused(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles TextBox4b.GotFocus
        clrcounter = 0
    End Sub
    Private Sub TextBox5_focused(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles TextBox5.GotFocus
        clrcounter = 0
    End Sub
    Private Sub TextBox6_focused(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles TextBox6.GotFocus
        clrcounter = 0
    End Sub
    Private Sub TextBox7b_focused(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles TextBox7b.GotFocus
        clrcounter = 0
    End Sub
    Private Sub TextBox8_focused(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles TextBox8.GotFocus
        clrcounter = 0
    End Sub
    Private Sub TextBox9_focused(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles TextBox9.GotFocus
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
    ''' Next key: moves focus one box forward, from 1 through 9 and back from 9 to 1.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        ' Guards against moving more than once per tap. Without it, focusing TextBox2 would make
        ' the next line see TextBox2 as focused and move on again, so focus would run through to
        ' the end of the chain.
        Dim fctr As Integer = 0
        If TextBox1.Focused And fctr = 0 Then TextBox2.Focus() : fctr = 1
        If TextBox2.Focused And fctr = 0 Then TextBox3.Focus() : fctr = 1
        If TextBox3.Focused And fctr = 0 Then TextBox4b.Focus() : fctr = 1
        If TextBox4b.Focused And fctr = 0 Then TextBox5.Focus() : fctr = 1
        If TextBox5.Focused And fctr = 0 Then TextBox6.Focus() : fctr = 1
        If TextBox6.Focused And fctr = 0 Then TextBox7b.Focus() : fctr = 1
        If TextBox7b.Focused And fctr = 0 Then TextBox8.Focus() : fctr = 1
        If TextBox8.Focused And fctr = 0 Then TextBox9.Focus() : fctr = 1
        ' The last box wraps round to the first, so entry can go round the nine boxes without
        ' stopping.
        If TextBox9.Focused And fctr = 0 Then TextBox1.Focus() : fctr = 1
    End Sub

    ''' <summary>
    ''' Save key: writes the three sets as three rows, then asks whether more sets of this exercise
    ''' follow.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click


        ' Runs before every save so the first save on a device makes the file and table; when the
        ' file exists it only checks for it.
        CreateDatabase()
        ' Skips the whole save while one is already in progress.
        If savecounter = 0 Then
            savecounter = 1


            ' Values come from the Integer fields, not the boxes' text, so a box left empty is
            ' saved as 0.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Today's date with the time part at midnight, so all sets saved on one day share the
            ' same date value.
            workout_date = DateTime.Today
            ' Every row is saved under this fixed user name.
            user_name = "xxx"
            ' Stored in the nchar(35) exercise column; the name is 28 characters long, so it fits.
            thisexercise = "One-leg Dumbbell Calf Raises"


            ' Starts as Nothing so the Finally block below can refer to it.
            Dim insertConnection As SqlCeConnection = Nothing
            Try
                Dim Command1 As SqlCeCommand
                Dim Command2 As SqlCeCommand
                Dim Command3 As SqlCeCommand
                ' Same file path as CreateDatabase; the two must stay the same or the inserts go
                ' to a file with no table.
                insertConnection = New SqlCeConnection("Data Source =" & "\My Documents\pww_dbase.sdf")
                Command1 = insertConnection.CreateCommand
                Command2 = insertConnection.CreateCommand
                Command3 = insertConnection.CreateCommand


                ' The ? markers are positional, so the parameters must be added in the same order
                ' as the column list. Their names are used only to set the values below.
                Command1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                ' The sizes 30 and 35 match the nchar lengths of user_name and exercise in the
                ' table.
                Command1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("user_name", System.Data.SqlDbType.NChar, 30))
                Command1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("date", System.Data.SqlDbType.DateTime))
                Command1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("exercise", System.Data.SqlDbType.NChar, 35))
                Command1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("set_number", System.Data.SqlDbType.Int))
                Command1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("weight", System.Data.SqlDbType.Int))
                Command1.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("reps", System.Data.SqlDbType.Int))

                Command1.Parameters.Item("user_name").Value = user_name
                Command1.Parameters.Item("date").Value = workout_date
                Command1.Parameters.Item("exercise").Value = thisexercise
                Command1.Parameters.Item("set_number").Value = exSet1
                Command1.Parameters.Item("weight").Value = exWeight1
                Command1.Parameters.Item("reps").Value = exReps1
                ' Opened once, after the first command is ready; all three commands share this
                ' connection, which stays open for the second and third inserts.
                insertConnection.Open()
                Command1.ExecuteNonQuery()


                ' Second set: same statement and parameters, values from exSet2, exWeight2 and
                ' exReps2.
                Command2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                Command2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("user_name", System.Data.SqlDbType.NChar, 30))
                Command2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("date", System.Data.SqlDbType.DateTime))
                Command2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("exercise", System.Data.SqlDbType.NChar, 35))
                Command2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("set_number", System.Data.SqlDbType.Int))
                Command2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("weight", System.Data.SqlDbType.Int))
                Command2.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("reps", System.Data.SqlDbType.Int))

                Command2.Parameters.Item("user_name").Value = user_name
                Command2.Parameters.Item("date").Value = workout_date
                Command2.Parameters.Item("exercise").Value = thisexercise
                Command2.Parameters.Item("set_number").Value = exSet2
                Command2.Parameters.Item("weight").Value = exWeight2
                Command2.Parameters.Item("reps").Value = exReps2
                Command2.ExecuteNonQuery()

                ' Third set: same statement and parameters, values from exSet3, exWeight3 and
                ' exReps3.
                Command3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"

                Command3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("user_name", System.Data.SqlDbType.NChar, 30))
                Command3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("date", System.Data.SqlDbType.DateTime))
                Command3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("exercise", System.Data.SqlDbType.NChar, 35))
                Command3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("set_number", System.Data.SqlDbType.Int))
                Command3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("weight", System.Data.SqlDbType.Int))
                Command3.Parameters.Add(New System.Data.SqlServerCe.SqlCeParameter("reps", System.Data.SqlDbType.Int))
                Command3.Parameters.Item("user_name").Value = user_name
                Command3.Parameters.Item("date").Value = workout_date
                Command3.Parameters.Item("exercise").Value = thisexercise
                Command3.Parameters.Item("set_number").Value = exSet3
                Command3.Parameters.Item("weight").Value = exWeight3
                Command3.Parameters.Item("reps").Value = exReps3

                Command3.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' Only SqlCeException is caught here; the message shows the exercise name and the
                ' database error text.
                MsgBox("Your " + thisexercise + " sets could not be saved. " + ex.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                ' Clears the in-progress flag so the user can tap save again.
                savecounter = 0
                ' Leaves before the "saved" dialog; the Finally block still runs first.
                Exit Sub
            Finally
                ' Closes the connection only if Open succeeded, on both success and error.
                If insertConnection.State = ConnectionState.Open Then
                    insertConnection.Close()
                End If
            End Try

            ' Yes clears the boxes for more sets, No hides the form, and Cancel leaves the saved
            ' values on screen.
            Dim result As MsgBoxResult = MsgBox("Your " + thisexercise + " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            ' Clears both text and fields, the same way as the double clear, and refocuses the
            ' first box for the next sets.
            If result = MsgBoxResult.Yes Then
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
            ' Hides rather than closes, so the form object and its fields stay alive.
            If result = MsgBoxResult.No Then


                Me.Hide()

            End If
            ' Reset after every answer. After Cancel the values are still shown, so tapping save
            ' again inserts the same three rows a second time.
            savecounter = 0
        End If
    End Sub

End Class
