' Runs a data-entry sheet for one exercise. It is a three-row grid of set number, weight and reps,
' filled from an on-screen keypad of picture boxes and saved as three rows in a local SQL Server
' Compact database. The digit handlers append to whichever of the nine text boxes has focus and
' store the parsed number in a matching field. The save handler reads only those stored fields,
' not the box text. The clear key and the boxes' focus handlers share clrcounter to tell a one-box
' clear from a clear-all, while savecounter blocks the save key from acting again during a save.
Imports System.Data.SqlServerCe
Imports System.IO

''' <summary>
''' A Windows Forms form. The save handler's copies show how the boxes map to the grid: boxes 1, 2,
''' 3 are set, weight and reps of the first row; 4b, 5, 6 are the second row; 7b, 8, 9 are the
''' third.
''' </summary>
Public Class Dumbbell_Wrist_Curls_Sheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Number last written into TextBox1 by the keypad code; the next eight fields pair with their
    ''' boxes the same way. Each is set to 0 whenever its box is cleared, and these fields, not the
    ''' text, are what get saved.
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
    ''' Is 1 only right after the clear key has emptied the focused box. Any digit key or a box
    ''' gaining focus sets it back to 0, so a second clear press empties every box only if nothing
    ''' else happened between the two presses.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' Is 1 while PictureBox13_Clicked is saving. It goes back to 0 when the save fails or once the
    ''' follow-up question has been answered.
    ''' </summary>
    Dim savecounter As Integer = 0
    ''' <summary>
    ''' User, date and exercise name written unchanged into each of the three rows of one save.
    ''' </summary>
    Dim user_name As String
    Dim workout_date As System.DateTime
    Dim thisexercise As String
    ''' <summary>
    ''' Copy of the nine stored numbers, taken at the start of a save. There is one set, weight and
    ''' reps trio for each inserted row.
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

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Menu algorithm "

    ''' <summary>
    ''' Entry point that runs the message loop with a new sheet as the main form; the application
    ''' ends when that form closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Dumbbell_Wrist_Curls_Sheet)
    End Sub

    ''' <summary>
    ''' Unlike the handlers below, this one closes any wizard already open and always shows a newly
    ''' built instance rather than reusing the old one.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Builds the form on first use, then keeps showing that same instance through the shared
    ''' reference. The handlers that follow use the same pattern for their own forms, so state left
    ''' on those forms stays between visits.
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

#End Region

#Region " Algorithms "
    ''' <summary>
    ''' Gives TextBox1 focus at start, because every keypad handler acts only on a focused box; with
    ''' no box focused, the first digits would be dropped.
    ''' </summary>
    Private Sub Dumbbell_Wrist_Curls_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Makes the database file and its only table when the file is missing, and does nothing
    ''' otherwise. The check looks at the file alone, so the table is created only on the same call
    ''' that creates the file. IDENTITY(0,1) numbers rows from 0 upward in steps of 1. The comment
    ''' column is defined, but no insert in this class fills it.
    ''' </summary>
    Private Sub CreateDatabase()
        If File.Exists("\My Documents\pww_dbase.sdf") = False Then
            ' The path is rooted at the device's My Documents folder. The same literal appears in
            ' the connection strings here and in the save handler, so all of them must change
            ' together.
            Dim engine As SqlCeEngine = New SqlCeEngine("data source=" & "\My Documents\pww_dbase.sdf")
            Dim conn As SqlCeConnection = Nothing
            Try
                ' Writes an empty database file; the table can only be made afterwards, over a
                ' connection opened on that file.
                engine.CreateDatabase()
                conn = New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")

                conn.Open()
                Dim sqlstring As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"

                Dim cmd As SqlCeCommand = New SqlCeCommand(sqlstring, conn)
                cmd.CommandType = System.Data.CommandType.Text
                cmd.ExecuteNonQuery()
            Finally
                If Not conn Is Nothing Then
                    conn.Close()
                End If
                engine.Dispose()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keypad key 1 appends its digit to the focused box, then stores that box's number. It is
    ''' bound to DoubleClick too, because a fast second tap raises DoubleClick, so two quick taps
    ''' still give two digits. Only one box holds focus at a time, so at most one block below acts.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        ' A digit cancels any pending clear-all, so the next clear press again empties only the
        ' focused box.
        clrcounter = 0
        If TextBox1.Focused = True Then
            ' Appending to an empty box gives just "1".
            TextBox1.Text = TextBox1.Text + "1"
            ' The limit check converts to Double, so digit strings beyond Integer range can still
            ' be compared. Anything over 10000 restarts from the pressed digit alone: "2000" + "1"
            ' = "20001" becomes "1". "1000" + "0" = "10000" is kept, so 10000 is the largest value
            ' a box reaches through the keypad.
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The save handler writes this stored value to the database, not the text shown in the
            ' box.
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "1"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "1"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "1"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "1"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "1"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "1"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "1"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        ' TextBox9 is the reps box of the third row. It follows exactly the same append, limit and
        ' store steps as the other eight boxes.
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "1"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Key 2, with the same steps as key 1. For example, "5000" + "2" = "50002" goes over 10000 and
    ''' leaves "2"; "999" + "2" = "9992" is kept and stored as 9992.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "2"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "2"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "2"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "2"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "2"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "2"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "2"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "2"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "2"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Key 3, with the same steps as key 1. For example, "10" + "3" = "103" is stored as 103;
    ''' "3333" + "3" = "33333" goes over 10000 and leaves "3".
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "3"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "3"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "3"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "3"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "3"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "3"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "3"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "3"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "3"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Key 4, with the same steps as key 1. For example, "4" + "4" = "44" is stored as 44; "1234" +
    ''' "4" = "12344" goes over 10000 and leaves "4".
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "4"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "4"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "4"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "4"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "4"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "4"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "4"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "4"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "4"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Key 5, with the same steps as key 1. For example, "" + "5" = "5" is stored as 5; "1500" +
    ''' "5" = "15005" goes over 10000 and leaves "5".
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "5"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "5"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "5"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "5"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "5"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "5"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "5"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "5"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "5"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Key 6, with the same steps as key 1. For example, "60" + "6" = "606" is stored as 606;
    ''' "6000" + "6" = "60006" goes over 10000 and leaves "6".
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "6"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "6"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "6"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "6"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "6"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "6"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "6"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "6"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "6"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Key 7, with the same steps as key 1. For example, "7" + "7" = "77" is stored as 77; "7777" +
    ''' "7" = "77777" goes over 10000 and leaves "7".
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "7"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "7"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "7"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "7"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "7"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "7"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "7"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "7"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "7"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Key 8, with the same steps as key 1. For example, "100" + "8" = "1008" is kept; "1008" + "8"
    ''' = "10088" goes over 10000 and leaves "8".
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "8"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "8"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "8"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "8"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "8"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "8"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "8"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "8"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "8"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Key 9, with the same steps as key 1. For example, "999" + "9" = "9999" is kept, just under
    ''' the limit; one more 9 gives "99999" and the box restarts at "9".
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "9"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "9"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "9"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "9"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "9"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "9"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "9"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "9"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "9"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' Key 0. Here the reset leaves "0", so a box that overflows shows 0 rather than going empty.
    ''' For example, "1001" + "0" = "10010" gives "0", while "1000" + "0" = "10000" stays. A leading
    ''' zero stays in the text: pressing 0 then 5 on an empty box shows "05" and stores 5.
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        clrcounter = 0
        If TextBox1.Focused = True Then
            TextBox1.Text = TextBox1.Text + "0"
            If CType(TextBox1.Text, Double) > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = CType(TextBox1.Text, Integer)
        End If
        If TextBox2.Focused = True Then
            TextBox2.Text = TextBox2.Text + "0"
            If CType(TextBox2.Text, Double) > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = CType(TextBox2.Text, Integer)
        End If
        If TextBox3.Focused = True Then
            TextBox3.Text = TextBox3.Text + "0"
            If CType(TextBox3.Text, Double) > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = CType(TextBox3.Text, Integer)
        End If
        If TextBox4b.Focused = True Then
            TextBox4b.Text = TextBox4b.Text + "0"
            If CType(TextBox4b.Text, Double) > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = CType(TextBox4b.Text, Integer)
        End If
        If TextBox5.Focused = True Then
            TextBox5.Text = TextBox5.Text + "0"
            If CType(TextBox5.Text, Double) > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = CType(TextBox5.Text, Integer)
        End If
        If TextBox6.Focused = True Then
            TextBox6.Text = TextBox6.Text + "0"
            If CType(TextBox6.Text, Double) > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = CType(TextBox6.Text, Integer)
        End If
        If TextBox7b.Focused = True Then
            TextBox7b.Text = TextBox7b.Text + "0"
            If CType(TextBox7b.Text, Double) > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = CType(TextBox7b.Text, Integer)
        End If
        If TextBox8.Focused = True Then
            TextBox8.Text = TextBox8.Text + "0"
            If CType(TextBox8.Text, Double) > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = CType(TextBox8.Text, Integer)
        End If
        If TextBox9.Focused = True Then
            TextBox9.Text = TextBox9.Text + "0"
            If CType(TextBox9.Text, Double) > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = CType(TextBox9.Text, Integer)
        End If
    End Sub

    ''' <summary>
    ''' The clear key has two stages. The first press empties only the focused box and sets
    ''' clrcounter to 1. A second press, with no digit or focus change in between, empties all nine
    ''' boxes, zeroes their stored values and moves focus to TextBox1.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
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
            ' The counter is zeroed before focus moves. If TextBox1 then holds focus, its block
            ' below runs in this same call and sets the counter back to 1, so a third press clears
            ' all boxes again.
            clrcounter = 0
            TextBox1.Focus()
        End If
        ' These blocks run whether or not the full clear above happened. Only the focused box's
        ' block acts, and it arms the clear-all for the next press.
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
    ''' Moving into a box, whether tapped or reached with the next key, cancels a pending clear-all.
    ''' This way a second clear press after changing boxes empties only the new box.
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

    ''' <summary>
    ''' Completes the nine focus handlers. All of them reset the same single counter, so there is
    ''' one pending clear-all per form, not one per box.
    ''' </summary>
    Private Sub TextBox9_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus
        clrcounter = 0
    End Sub

    ''' <summary>
    ''' Only digits and control keys such as backspace can be typed straight into a box, so the
    ''' keypad handlers can always convert the text.
    ''' </summary>
    Private Sub TextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4b.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7b.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress
        ' Setting Handled drops the character before it reaches the box; backspace and other
        ' control characters pass through unchanged.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The next key moves focus one box along: 1, 2, 3, 4b, 5, 6, 7b, 8, 9, then from 9 back to 1.
    ''' Focus() can make the newly focused box report Focused within this same call. Without
    ''' donewithflag, that box's check would also pass and focus would run on through every later
    ''' box. The flag allows exactly one move per press, and nothing moves when no box has focus.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        Dim donewithflag As Integer = 0
        If TextBox1.Focused And donewithflag = 0 Then
            TextBox2.Focus()
            donewithflag = 1
        End If
        If TextBox2.Focused And donewithflag = 0 Then
            TextBox3.Focus()
            donewithflag = 1
        End If
        If TextBox3.Focused And donewithflag = 0 Then
            TextBox4b.Focus()
            donewithflag = 1
        End If
        If TextBox4b.Focused And donewithflag = 0 Then
            TextBox5.Focus()
            donewithflag = 1
        End If
        If TextBox5.Focused And donewithflag = 0 Then
            TextBox6.Focus()
            donewithflag = 1
        End If
        If TextBox6.Focused And donewithflag = 0 Then
            TextBox7b.Focus()
            donewithflag = 1
        End If
        If TextBox7b.Focused And donewithflag = 0 Then
            TextBox8.Focus()
            donewithflag = 1
        End If
        If TextBox8.Focused And donewithflag = 0 Then
            TextBox9.Focus()
            donewithflag = 1
        End If
        ' The wrap from TextBox9 back to TextBox1 is the last check, so when TextBox1 gets focus
        ' here no earlier check runs again in this call.
        If TextBox9.Focused And donewithflag = 0 Then
            TextBox1.Focus()
            donewithflag = 1
        End If
    End Sub

    ''' <summary>
    ''' The save key writes the grid as three rows in Workout_ppc. Each row gets the same user, date
    ''' and exercise name plus its own set, weight and reps, and then the user is asked whether more
    ''' sets follow. Values come from the stored fields, so an empty box is saved as 0. A press
    ''' while savecounter is 1 does nothing.
    ''' </summary>
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ' Runs on every press, before the connection below opens, so the file and table exist for
        ' the inserts.
        CreateDatabase()

        If savecounter = 0 Then
            savecounter = 1

            ' Copied before any database work, so the rows hold what the boxes held at the moment
            ' of the press.
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value

            ' Date.Today carries midnight as its time, so every row saved on the same day gets the
            ' same date value.
            workout_date = Date.Today
            ' Every row is stored under this fixed user name.
            user_name = "xxx"
            ' Exercise name written into each row and shown in both messages. It is 20 characters,
            ' which fits the nchar(35) column; that column pads the stored value with trailing
            ' spaces.
            thisexercise = "Dumbbell Wrist Curls"
            ' Declared outside the Try so the Finally block can reach it.
            Dim conn As SqlCeConnection = Nothing

            Try

                conn = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                Dim cmd1 As SqlCeCommand = conn.CreateCommand()
                Dim cmd2 As SqlCeCommand = conn.CreateCommand()
                Dim cmd3 As SqlCeCommand = conn.CreateCommand()

                ' The ? placeholders are positional. SQL Server Compact binds them in the order
                ' the parameters are added, so the Add calls must follow the column list. The
                ' columns not named here get values from the table: exercise_id from its identity,
                ' and comment stays null.
                cmd1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                ' The sizes match the nchar(30) and nchar(35) columns that CreateDatabase makes.
                cmd1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                cmd1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                cmd1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                cmd1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                cmd1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))


                ' Values are set by parameter name after the Add calls. The name only selects the
                ' parameter; its position still decides which placeholder it fills.
                cmd1.Parameters("user_name").Value = user_name
                cmd1.Parameters("date").Value = workout_date
                cmd1.Parameters("exercise").Value = thisexercise
                cmd1.Parameters("set_number").Value = exSet1
                cmd1.Parameters("weight").Value = exWeight1
                cmd1.Parameters("reps").Value = exReps1

                ' Opened once the first command is ready; cmd2 and cmd3 then run on this same open
                ' connection.
                conn.Open()
                ' Inserts the first grid row, from boxes 1, 2 and 3.
                cmd1.ExecuteNonQuery()

                ' Inserts the second row, from boxes 4b, 5 and 6. It is built as a separate
                ' command with its own parameter set, using the same text and order as cmd1.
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

                ' Inserts the third row, from boxes 7b, 8 and 9, the same way.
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

                ' The three inserts run as separate statements with no transaction around them, so
                ' a failure on cmd2 or cmd3 leaves the earlier rows in the table.
                cmd3.ExecuteNonQuery()

            Catch ex As SqlCeException
                ' Shows the engine's message and clears savecounter so the key works again. It
                ' then returns before the follow-up question, and the boxes keep their values for
                ' another try.
                MsgBox("Your " & thisexercise & " sets could not be saved. " & ex.Message, MsgBoxStyle.Critical, "Workout Wizard")
                savecounter = 0
                Return
            Finally
                ' Runs both after a successful save and after the Return in the Catch; it closes
                ' the connection only if it is open.
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
            End Try

            Dim answer As MsgBoxResult
            ' Yes clears the grid for more sets, No hides the form, and Cancel leaves everything
            ' as it is. savecounter is reset in all three cases.
            answer = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", MsgBoxStyle.YesNoCancel, "Workout Wizard")
            If answer = MsgBoxResult.Yes Then
                ' The same full clear as the clear key's second press. It ends with focus on
                ' TextBox1 so the next set starts in the first box.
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
            If answer = MsgBoxResult.No Then
                ' Hide keeps the instance and its fields, so showing this form again brings back
                ' the same grid and stored values.
                Me.Hide()

            End If
            ' Reached only after a successful save; the failure path resets the counter in the
            ' Catch before returning.
            savecounter = 0

        End If
    End Sub
#End Region

End Class
