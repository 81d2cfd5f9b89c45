Imports System.Reflection

Public Class WorksheetTests
    Inherits ProgramTest

    ''' <summary>Presses the keypad's keys in turn: a digit, "next" or "clear".</summary>
    Private Shared Sub Press(ByVal sheet As Squats_Sheet, ParamArray keys() As String)
        ' "0" is PictureBox10, "next" is PictureBox11 and "clear" is PictureBox12; a key name
        ' missing from this map throws KeyNotFoundException.
        Dim pad As New Dictionary(Of String, PictureBox) From {
            {"1", sheet.PictureBox1}, {"2", sheet.PictureBox2}, {"3", sheet.PictureBox3}, {"4", sheet.PictureBox4},
            {"5", sheet.PictureBox5}, {"6", sheet.PictureBox6}, {"7", sheet.PictureBox7}, {"8", sheet.PictureBox8},
            {"9", sheet.PictureBox9}, {"0", sheet.PictureBox10}, {"next", sheet.PictureBox11}, {"clear", sheet.PictureBox12}}
        For Each key As String In keys
            Tap(pad(key))
        Next
    End Sub

    ''' <summary>Raises a control's DoubleClick, as a quick second tap does, then lets the screens settle.</summary>
    Private Shared Sub TapAgainQuickly(ByVal control As Control)
        ' OnDoubleClick is protected, so it is reached by reflection; DoEvents then processes
        ' whatever the handlers posted before the test reads the boxes.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, New Object() {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub SavedSetsReachTheJournalTable()
        Opened(New WorkoutWizard)
        Dim sheet = Opened(New Squats_Sheet)
        ' Traced box by box, the entries are set 1, weight 135, reps 10, then set 2, weight 140,
        ' reps 8.
        Press(sheet, "1", "next", "1", "3", "5", "next", "1", "0", "next", "2", "next", "1", "4", "0", "next", "8")
        ' The reply is set before the save tap, because the prompt comes up during that tap.
        Answer("No")
        Tap(sheet.PictureBox13)

        Dim saved = Rows("SELECT user_name, date, exercise, set_number, weight, reps FROM workout_ppc ORDER BY exercise_id",
                         "user_name", "date", "exercise", "set_number", "weight", "reps")
        Assert.Equal(3, saved.Count)
        Assert.All(saved, Sub(row)
                              Assert.Equal("xxx", row(0))
                              Assert.Equal(Date.Today, row(1))
                              Assert.Equal("Squats", row(2))
                          End Sub)
        ' The first three columns are skipped, leaving set_number, weight and reps to compare as
        ' integers.
        Assert.Equal({1, 135, 10}, saved(0).Skip(3).Select(Function(v) CInt(v)))
        Assert.Equal({2, 140, 8}, saved(1).Skip(3).Select(Function(v) CInt(v)))
        ' A third row of zeros is saved even though no values were entered for it.
        Assert.Equal({0, 0, 0}, saved(2).Skip(3).Select(Function(v) CInt(v)))
        ' A successful save hides the sheet.
        Assert.False(sheet.Visible)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheFocusedBoxThenTheWholeSheet()
        Dim sheet = Opened(New Squats_Sheet)
        ' Focus is left in TextBox2 holding "95" when the first clear is pressed.
        Press(sheet, "3", "next", "9", "5")
        Press(sheet, "clear")
        Assert.Equal("3", sheet.TextBox1.Text)
        Assert.Equal("", sheet.TextBox2.Text)
        ' With the focused box already empty, clear now empties the whole sheet, including
        ' TextBox1.
        Press(sheet, "clear")
        Assert.Equal("", sheet.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub SquatsSheetKeyTappedTwiceQuicklyEntersTwoDigits()
        Dim sheet = Opened(New Squats_Sheet)
        Tap(sheet.PictureBox4)
        TapAgainQuickly(sheet.PictureBox4)
        ' The click and the double click each add a digit, so a quick second tap is not lost.
        Assert.Equal("44", sheet.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub SquatsAndChinsSheetSavesThatFailSaySoAndKeepTheSets()
        Opened(New WorkoutWizard)
        Dim con As New SqlServerCe.SqlCeConnection("Data Source=" & DatabaseFile)
        con.Open()
        ' Dropping the journal table makes every later save fail, and the connection is closed
        ' before the sheet opens.
        Call New SqlServerCe.SqlCeCommand("DROP TABLE workout_ppc", con).ExecuteNonQuery()
        con.Close()
        Dim sheet = Opened(New Squats_Sheet)
        Press(sheet, "1", "next", "9", "5")
        Answer("OK")
        Tap(sheet.PictureBox13)
        Answer("OK")
        Tap(sheet.PictureBox13)
        ' Each failed save shows its own message, and the typed sets stay in place so the user can
        ' try again.
        Assert.Equal(2, Messages.Count)
        Assert.All(Messages, Sub(text) Assert.StartsWith("Your Squats sets could not be saved.", text))
        Assert.Equal("95", sheet.TextBox2.Text)
        Assert.True(sheet.Visible)
        Dim chins = Opened(New Chins_Sheet)
        Answer("OK")
        Tap(chins.PictureBox13)
        Assert.StartsWith("Your Chins sets could not be saved.", Messages.Last())
    End Sub

    <Fact>
    Public Sub SquatsSheetTakesOnlyDigitsFromTheKeyboard()
        Dim sheet = Opened(New Squats_Sheet)
        Dim letter As New KeyPressEventArgs("a"c)
        Dim digit As New KeyPressEventArgs("7"c)
        Dim typed As MethodInfo = GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic)
        typed.Invoke(sheet.TextBox1, New Object() {letter})
        typed.Invoke(sheet.TextBox1, New Object() {digit})
        ' Handled set to True means the TextBox discards the letter, while the digit goes through.
        Assert.True(letter.Handled)
        Assert.False(digit.Handled)
    End Sub

    <Fact>
    Public Sub ChinsSheetHomeShowsANewStartScreen()
        Dim start = Opened(New WorkoutWizard)
        Tap(start.anatomy)
        ' The path runs from the start screen to the anatomy screen, then the lat exercise list,
        ' then the chins sheet, each reached through the instance formTracker holds.
        Tap(formTracker.frmanatomy.Button8)
        Tap(formTracker.frmLat_Exercises_All.PictureBox1)
        Tap(formTracker.frmChins_Sheet.MenuItem1)
        ' Home shows a new start screen instead of reshowing the one opened first.
        Assert.NotSame(start, formTracker.frmWorkoutWizard)
        Assert.True(formTracker.frmWorkoutWizard.Visible)
    End Sub

End Class
