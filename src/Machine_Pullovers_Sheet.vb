Imports System.Data.SqlServerCe

''' <summary>
''' Worksheet form for one exercise. Nine text boxes form a 3 by 3 grid, one row per set: TextBox1
''' to TextBox3, TextBox4b to TextBox6, TextBox7b to TextBox9. The columns are set number, weight
''' and reps. PictureBox1 to PictureBox9 enter digits 1 to 9, PictureBox10 enters 0, PictureBox11
''' moves to the next box, PictureBox12 clears and PictureBox13 saves. The keys act only on
''' whichever text box has focus.
''' </summary>
Public Class Machine_Pullovers_Sheet
    'Input Values
    Dim textbox1Value As Integer
    ''' <summary>
    ''' The nine textboxNValue fields hold the numbers in the text boxes of the same name. Each
    ''' digit press stores the new value and each clear stores 0.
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
    ''' clrcounter is 0 or 1. It drives the two-press clear in PictureBox12_Clicked, and any digit
    ''' press or focus change sets it back to 0.
    ''' </summary>
    Dim clrcounter As Integer = 0
    ''' <summary>
    ''' savecounter is 1 only while a save press is being handled.
    ''' </summary>
    Dim savecounter As Integer = 0

    'Output Variables
    Dim user_name As String
    ''' <summary>
    ''' These are filled only when saving, from the fields above, and keep the last saved values
    ''' until the next save.
    ''' </summary>
    Dim workout_date As Date
    Dim thisexercise As String
    Dim exSet1 As Int32
    Dim exWeight1 As Int32
    Dim exReps1 As Int32
    Dim exSet2 As Int32
    Dim exWeight2 As Int32
    Dim exReps2 As Int32
    Dim exSet3 As Int32
    Dim exWeight3 As Int32
    Dim exReps3 As Int32

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ' The main entry point for the application.
    Shared Sub Main()
        ' When this form is run directly it is the main form, and closing it ends Application.Run.
        Application.Run(New Machine_Pullovers_Sheet)
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' An open home form is closed and replaced, so the home screen always starts from a new
        ' instance. This sheet stays open behind it.
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        formTracker.frmWorkoutWizard.Show()
    End Sub


    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If
        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If
        formTracker.frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If
        formTracker.frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        End If
        formTracker.frmMuscleGain.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmGetting_Started Is Nothing Then
            formTracker.frmGetting_Started = New Getting_Started
        End If
        formTracker.frmGetting_Started.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmFaqs Is Nothing Then
            formTracker.frmFaqs = New Faqs
        End If
        formTracker.frmFaqs.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then
            formTracker.frmSaving_and_Viewing_Workouts = New Saving_and_Viewing_Workouts
        End If
        formTracker.frmSaving_and_Viewing_Workouts.Show()
    End Sub

    Private Sub Machine_Pullovers_Sheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The keypad writes only into a focused box, so without this first focus the digit keys do
        ' nothing until the user taps a box.
        TextBox1.Focus()
    End Sub

    '****************************************************************************
    ' Create empty DB and workout_ppc table if the DB doesn't exist
    '*****************************************************************************
    Private Sub CreateDatabase()
        'If the file exists-no action
        If Not System.IO.File.Exists("\My Documents\pww_dbase.sdf") Then

            'Create empty DB & workout_ppc table in DB
            Dim sqlcekcmd As SqlCeCommand
            Dim sqlcestr As String
            'Create the new, empty database.
            Dim engine As SqlCeEngine = New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            ' This path must stay the same as the one in the save connection string. A different
            ' path here would create one file while the inserts open another.
            engine.CreateDatabase()
            engine.Dispose()
            Dim sqlceconn As New SqlCeConnection("Data Source=\My Documents\pww_dbase.sdf")
            Try
                sqlceconn.Open()
                ' The file check above is the only test, so a file that exists without this table is
                ' left as it is. IDENTITY(0,1) numbers rows from 0 up by 1: the first row gets
                ' exercise_id 0, the next 1. The comment column is left null by the inserts on this
                ' form.
                sqlcestr = "CREATE TABLE Workout_ppc " & _
                "(exercise_id int IDENTITY(0,1) Primary Key NOT NULL," & _
                "user_name nchar(30)," & _
                "date datetime," & _
                "exercise nchar(35)," & _
                "set_number int," & _
                "weight int," & _
                "reps int," & _
                "comment nchar(255))"
                sqlcekcmd = New SqlCeCommand(sqlcestr, sqlceconn)
                sqlcekcmd.CommandType = CommandType.Text
                sqlcekcmd.ExecuteNonQuery()
            Finally
                sqlceconn.Close()
            End Try
        End If


    End Sub


    ''' <summary>
    ''' Digit 1 key. It appends to the focused box and resets the two-press clear. Only one box can
    ''' hold focus, so at most one branch below runs.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox1.DoubleClick
        'reset the clear counter
        clrcounter = 0

        If TextBox1.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox1.Text = TextBox1.Text & "1"
            ' TextBox1.Text is a String compared with a number, so VB converts the text to a
            ' number before comparing. The cap includes 10000 itself: "1000" plus "0" gives 10000
            ' and is kept, while "1000" plus "1" gives 10001 and the box starts over at "1". Every
            ' digit key and every box uses this same test.
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "1"
            End If
            ' The text is converted to Integer when it is assigned. The cap above keeps it at or
            ' below 10000, so the conversion cannot overflow. Leading zeros drop out here: the
            ' text "07" stores 7.
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox2.Text = TextBox2.Text & "1"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "1"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox3.Text = TextBox3.Text & "1"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "1"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox4b.Text = TextBox4b.Text & "1"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "1"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox5.Text = TextBox5.Text & "1"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "1"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox6.Text = TextBox6.Text & "1"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "1"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox7b.Text = TextBox7b.Text & "1"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "1"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox8.Text = TextBox8.Text & "1"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "1"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox9.Text = TextBox9.Text & "1"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "1"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 2 key, handled the same way as the 1 key.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, PictureBox2.DoubleClick
        'reset the clear counter
        clrcounter = 0

        If TextBox1.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox1.Text = TextBox1.Text & "2"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "2"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox2.Text = TextBox2.Text & "2"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "2"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox3.Text = TextBox3.Text & "2"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "2"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox4b.Text = TextBox4b.Text & "2"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "2"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox5.Text = TextBox5.Text & "2"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "2"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox6.Text = TextBox6.Text & "2"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "2"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox7b.Text = TextBox7b.Text & "2"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "2"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox8.Text = TextBox8.Text & "2"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "2"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox9.Text = TextBox9.Text & "2"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "2"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 3 key, handled the same way as the 1 key.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox3.DoubleClick
        'reset the clear counter
        clrcounter = 0

        If TextBox1.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox1.Text = TextBox1.Text & "3"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "3"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox2.Text = TextBox2.Text & "3"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "3"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox3.Text = TextBox3.Text & "3"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "3"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox4b.Text = TextBox4b.Text & "3"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "3"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox5.Text = TextBox5.Text & "3"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "3"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox6.Text = TextBox6.Text & "3"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "3"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox7b.Text = TextBox7b.Text & "3"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "3"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox8.Text = TextBox8.Text & "3"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "3"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox9.Text = TextBox9.Text & "3"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "3"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 4 key, handled the same way as the 1 key.
    ''' </summary>
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, PictureBox4.DoubleClick
        'reset the clear counter
        clrcounter = 0

        If TextBox1.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox1.Text = TextBox1.Text & "4"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "4"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox2.Text = TextBox2.Text & "4"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "4"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox3.Text = TextBox3.Text & "4"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "4"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox4b.Text = TextBox4b.Text & "4"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "4"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox5.Text = TextBox5.Text & "4"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "4"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox6.Text = TextBox6.Text & "4"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "4"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox7b.Text = TextBox7b.Text & "4"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "4"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox8.Text = TextBox8.Text & "4"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "4"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox9.Text = TextBox9.Text & "4"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "4"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 5 key, handled the same way as the 1 key.
    ''' </summary>
    Private Sub PictureBox5_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, PictureBox5.DoubleClick
        'reset the clear counter
        clrcounter = 0

        If TextBox1.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox1.Text = TextBox1.Text & "5"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "5"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox2.Text = TextBox2.Text & "5"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "5"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox3.Text = TextBox3.Text & "5"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "5"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox4b.Text = TextBox4b.Text & "5"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "5"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox5.Text = TextBox5.Text & "5"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "5"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox6.Text = TextBox6.Text & "5"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "5"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox7b.Text = TextBox7b.Text & "5"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "5"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox8.Text = TextBox8.Text & "5"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "5"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox9.Text = TextBox9.Text & "5"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "5"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 6 key, handled the same way as the 1 key.
    ''' </summary>
    Private Sub PictureBox6_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click, PictureBox6.DoubleClick
        'reset the clear counter
        clrcounter = 0

        If TextBox1.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox1.Text = TextBox1.Text & "6"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "6"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox2.Text = TextBox2.Text & "6"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "6"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox3.Text = TextBox3.Text & "6"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "6"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox4b.Text = TextBox4b.Text & "6"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "6"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox5.Text = TextBox5.Text & "6"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "6"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox6.Text = TextBox6.Text & "6"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "6"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox7b.Text = TextBox7b.Text & "6"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "6"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox8.Text = TextBox8.Text & "6"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "6"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox9.Text = TextBox9.Text & "6"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "6"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 7 key, handled the same way as the 1 key.
    ''' </summary>
    Private Sub PictureBox7_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click, PictureBox7.DoubleClick
        'reset the clear counter
        clrcounter = 0

        If TextBox1.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox1.Text = TextBox1.Text & "7"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "7"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox2.Text = TextBox2.Text & "7"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "7"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox3.Text = TextBox3.Text & "7"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "7"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox4b.Text = TextBox4b.Text & "7"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "7"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox5.Text = TextBox5.Text & "7"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "7"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox6.Text = TextBox6.Text & "7"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "7"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox7b.Text = TextBox7b.Text & "7"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "7"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox8.Text = TextBox8.Text & "7"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "7"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox9.Text = TextBox9.Text & "7"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "7"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 8 key, handled the same way as the 1 key.
    ''' </summary>
    Private Sub PictureBox8_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click, PictureBox8.DoubleClick
        'reset the clear counter
        clrcounter = 0

        If TextBox1.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox1.Text = TextBox1.Text & "8"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "8"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox2.Text = TextBox2.Text & "8"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "8"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox3.Text = TextBox3.Text & "8"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "8"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox4b.Text = TextBox4b.Text & "8"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "8"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox5.Text = TextBox5.Text & "8"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "8"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox6.Text = TextBox6.Text & "8"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "8"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox7b.Text = TextBox7b.Text & "8"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "8"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox8.Text = TextBox8.Text & "8"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "8"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox9.Text = TextBox9.Text & "8"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "8"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 9 key, handled the same way as the 1 key.
    ''' </summary>
    Private Sub PictureBox9_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click, PictureBox9.DoubleClick
        'reset the clear counter
        clrcounter = 0

        If TextBox1.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox1.Text = TextBox1.Text & "9"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "9"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox2.Text = TextBox2.Text & "9"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "9"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox3.Text = TextBox3.Text & "9"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "9"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox4b.Text = TextBox4b.Text & "9"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "9"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox5.Text = TextBox5.Text & "9"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "9"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox6.Text = TextBox6.Text & "9"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "9"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox7b.Text = TextBox7b.Text & "9"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "9"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox8.Text = TextBox8.Text & "9"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "9"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox9.Text = TextBox9.Text & "9"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "9"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Digit 0 key. Leading zeros stay in the text but drop out of the stored value: 0 then 5 shows
    ''' "05" and stores 5. When the cap is passed the box starts over at "0".
    ''' </summary>
    Private Sub PictureBox10_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox10.DoubleClick
        'reset the clear counter
        clrcounter = 0

        If TextBox1.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox1.Text = TextBox1.Text & "0"
            If TextBox1.Text > 10000 Then
                TextBox1.Text = "0"
            End If
            textbox1Value = TextBox1.Text
        End If
        If TextBox2.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox2.Text = TextBox2.Text & "0"
            If TextBox2.Text > 10000 Then
                TextBox2.Text = "0"
            End If
            textbox2Value = TextBox2.Text
        End If
        If TextBox3.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox3.Text = TextBox3.Text & "0"
            If TextBox3.Text > 10000 Then
                TextBox3.Text = "0"
            End If
            textbox3Value = TextBox3.Text
        End If
        If TextBox4b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox4b.Text = TextBox4b.Text & "0"
            If TextBox4b.Text > 10000 Then
                TextBox4b.Text = "0"
            End If
            textbox4bValue = TextBox4b.Text
        End If
        If TextBox5.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox5.Text = TextBox5.Text & "0"
            If TextBox5.Text > 10000 Then
                TextBox5.Text = "0"
            End If
            textbox5Value = TextBox5.Text
        End If
        If TextBox6.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox6.Text = TextBox6.Text & "0"
            If TextBox6.Text > 10000 Then
                TextBox6.Text = "0"
            End If
            textbox6Value = TextBox6.Text
        End If
        If TextBox7b.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox7b.Text = TextBox7b.Text & "0"
            If TextBox7b.Text > 10000 Then
                TextBox7b.Text = "0"
            End If
            textbox7bValue = TextBox7b.Text
        End If
        If TextBox8.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox8.Text = TextBox8.Text & "0"
            If TextBox8.Text > 10000 Then
                TextBox8.Text = "0"
            End If
            textbox8Value = TextBox8.Text
        End If
        If TextBox9.Focused Then
            'append the digit; start over with it if the number goes over 10000
            TextBox9.Text = TextBox9.Text & "0"
            If TextBox9.Text > 10000 Then
                TextBox9.Text = "0"
            End If
            textbox9Value = TextBox9.Text
        End If
    End Sub

    ''' <summary>
    ''' Clear key. The first press empties the focused box, and a second press in a row empties all
    ''' nine.
    ''' </summary>
    Private Sub PictureBox12_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click, PictureBox12.DoubleClick
        ' clrcounter is 1 only when the last press cleared one box and no digit press or focus
        ' change came in between. Two clear presses in a row therefore empty the whole sheet.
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
            ' When the focus lands on TextBox1, the TextBox1 check below also runs and sets
            ' clrcounter back to 1, so a further press clears every box again.
            TextBox1.Focus()
        End If

        ' Only one box can hold focus, so at most one of these branches runs. With no box focused
        ' a press clears nothing and leaves clrcounter as it was.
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

    Private Sub TextBox1_focused(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        ' Moving to another box starts the two-press clear over, so the next clear press empties
        ' only the new box.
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
    ''' The next key walks the boxes row by row: set, weight and reps for set 1, then set 2, then
    ''' set 3. It wraps from TextBox9 back to TextBox1, and with no box focused it does nothing.
    ''' </summary>
    Private Sub PictureBox11_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click, PictureBox11.DoubleClick
        Dim notdone As Integer
        notdone = 0

        ' notdone stops the checks after one move. Once TextBox1 hands focus to TextBox2, the next
        ' If would see TextBox2 focused and move on again, so one press would run all the way
        ' round without it.
        If TextBox1.Focused And notdone = 0 Then
            TextBox2.Focus()
            notdone = 1
        End If
        If TextBox2.Focused And notdone = 0 Then
            TextBox3.Focus()
            notdone = 1
        End If
        If TextBox3.Focused And notdone = 0 Then
            TextBox4b.Focus()
            notdone = 1
        End If
        If TextBox4b.Focused And notdone = 0 Then
            TextBox5.Focus()
            notdone = 1
        End If
        If TextBox5.Focused And notdone = 0 Then
            TextBox6.Focus()
            notdone = 1
        End If
        If TextBox6.Focused And notdone = 0 Then
            TextBox7b.Focus()
            notdone = 1
        End If
        If TextBox7b.Focused And notdone = 0 Then
            TextBox8.Focus()
            notdone = 1
        End If
        If TextBox8.Focused And notdone = 0 Then
            TextBox9.Focus()
            notdone = 1
        End If
        If TextBox9.Focused And notdone = 0 Then
            TextBox1.Focus()
            notdone = 1
        End If
    End Sub

    '*****************************************************************************************************
    '  Handle save workout to database,  store user_name, date, exercise, set #, weight and reps for 3 sets
    '  then ask user if they want to enter more sets or exit back to the main screen
    '******************************************************************************************************
    Private Sub PictureBox13_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        Dim response As MsgBoxResult
        Dim sqlceconnect As SqlCeConnection
        Dim insertSet1 As SqlCeCommand
        Dim insertSet2 As SqlCeCommand
        Dim insertSet3 As SqlCeCommand

        ' This runs on every save press, before the savecounter check. It creates the file and
        ' table only when the file is missing.
        CreateDatabase()
        'set save counter high so info isn't saved more than once   (weird I know  - some problem with the enter key)
        If savecounter = 0 Then
            ' The save reads these textboxNValue fields, not the Text of the boxes. Only digits
            ' entered with the keypad, and the clear key, reach the database, and a box left empty
            ' saves as 0.
            savecounter = 1
            'load the variables from the inputboxes
            exSet1 = textbox1Value
            exWeight1 = textbox2Value
            exReps1 = textbox3Value
            exSet2 = textbox4bValue
            exWeight2 = textbox5Value
            exReps2 = textbox6Value
            exSet3 = textbox7bValue
            exWeight3 = textbox8Value
            exReps3 = textbox9Value
            ' Date.Today carries no time of day, so all sets saved on the same day share the same
            ' date value.
            workout_date = Date.Today()
            user_name = "xxx"
            thisexercise = "Machine Pullovers"
            sqlceconnect = Nothing      'sets variable to NULL to initialize it in db access
            Try
                sqlceconnect = New SqlCeConnection("Data Source =\My Documents\pww_dbase.sdf")
                insertSet1 = sqlceconnect.CreateCommand()
                insertSet2 = sqlceconnect.CreateCommand()
                insertSet3 = sqlceconnect.CreateCommand()

                'Setup for insert set 1 command
                insertSet1.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                insertSet1.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                insertSet1.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insertSet1.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                insertSet1.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insertSet1.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insertSet1.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                ' user_name, date and exercise are the same on all three rows; only set_number,
                ' weight and reps differ between them.
                insertSet1.Parameters.Item("user_name").Value = user_name
                insertSet1.Parameters.Item("date").Value = workout_date
                insertSet1.Parameters.Item("exercise").Value = thisexercise
                insertSet1.Parameters.Item("set_number").Value = exSet1
                insertSet1.Parameters.Item("weight").Value = exWeight1
                insertSet1.Parameters.Item("reps").Value = exReps1

                ' The connection opens only after set 1's command is built, and it stays open for
                ' all three inserts. The Finally block below closes it.
                sqlceconnect.Open()
                ' Each insert runs on its own with no transaction. If one fails, rows already
                ' inserted stay in the table and the later sets are not written. When all succeed,
                ' every save writes exactly three rows, including sets left at 0.
                insertSet1.ExecuteNonQuery()

                'Setup for insert set 2 command
                insertSet2.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                insertSet2.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                insertSet2.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insertSet2.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                insertSet2.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insertSet2.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insertSet2.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                insertSet2.Parameters.Item("user_name").Value = user_name
                insertSet2.Parameters.Item("date").Value = workout_date
                insertSet2.Parameters.Item("exercise").Value = thisexercise
                insertSet2.Parameters.Item("set_number").Value = exSet2
                insertSet2.Parameters.Item("weight").Value = exWeight2
                insertSet2.Parameters.Item("reps").Value = exReps2

                insertSet2.ExecuteNonQuery()

                'Setup for insert set 3 command
                insertSet3.CommandText = "Insert Into workout_ppc(user_name,date,exercise,set_number,weight,reps) Values (?,?,?,?,?,?)"
                insertSet3.Parameters.Add(New SqlCeParameter("user_name", SqlDbType.NChar, 30))
                insertSet3.Parameters.Add(New SqlCeParameter("date", SqlDbType.DateTime))
                insertSet3.Parameters.Add(New SqlCeParameter("exercise", SqlDbType.NChar, 35))
                insertSet3.Parameters.Add(New SqlCeParameter("set_number", SqlDbType.Int))
                insertSet3.Parameters.Add(New SqlCeParameter("weight", SqlDbType.Int))
                insertSet3.Parameters.Add(New SqlCeParameter("reps", SqlDbType.Int))
                insertSet3.Parameters.Item("user_name").Value = user_name
                insertSet3.Parameters.Item("date").Value = workout_date
                insertSet3.Parameters.Item("exercise").Value = thisexercise
                insertSet3.Parameters.Item("set_number").Value = exSet3
                insertSet3.Parameters.Item("weight").Value = exWeight3
                insertSet3.Parameters.Item("reps").Value = exReps3

                insertSet3.ExecuteNonQuery()

            Catch qerror As SqlCeException
                MsgBox("Your " & thisexercise & " sets could not be saved. " & qerror.Message, MsgBoxStyle.Exclamation, "Workout Wizard")
                savecounter = 0
                Exit Sub
            Finally
                If sqlceconnect.State = ConnectionState.Open Then
                    sqlceconnect.Close()
                End If
            End Try


            ' Style 3 shows Yes, No and Cancel. Yes clears the sheet for more sets and No hides
            ' the form. Cancel matches neither test, so the entries stay on screen and the next
            ' save press writes them again as new rows.
            response = MsgBox("Your " & thisexercise & " sets have been saved. Will you be adding more sets for this exercise?", 3, "Workout Wizard")
            If response = MsgBoxResult.Yes Then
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
            If response = MsgBoxResult.No Then
                ' Hide keeps the form instance and what is in its boxes, so the same entries are
                ' still there if this instance is shown again.
                Me.Hide()
            End If
            ' This is reset after the dialog returns, so the guard blocks only a second press
            ' while this handler is still running. Each later press saves again.
            savecounter = 0
        End If
    End Sub

End Class
