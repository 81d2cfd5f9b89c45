Imports System.Data.SqlServerCe
Imports System.Reflection

Public Class JournalTests
    Inherits ProgramTest

    ''' <summary>
    ''' OpenJournal moves the first saved set to this date, which gives the journal exactly two
    ''' dates.
    ''' </summary>
    Private Shared ReadOnly LastWeek As Date = Date.Today.AddDays(-7)

    ''' <summary>Keys one set ("set,weight,reps") on a worksheet's keypad and saves it, answering No.</summary>
    Private Sub SaveSet(ByVal sheet As Form, ByVal keys As String)
        ' Commas become N and a final Save is added, so "1,100,10" taps 1, N, 1, 0, 0, N, 1, 0 and
        ' then Save.
        For Each key As String In keys.Replace(",", "N").Select(Function(c) CStr(c)).Concat({"Save"})
            ' No is queued before the Save tap because the save's message box appears during that
            ' tap, so the answering timer must already be running.
            If key = "Save" Then Answer("No")
            ' Keys map to picture numbers: N to 11, 0 to 10, Save to 13, and the digits 1 to 9 to
            ' themselves.
            Dim number As String = If(key = "N", "11", If(key = "0", "10", If(key = "Save", "13", key)))
            Tap(sheet.GetType().GetProperty("PictureBox" & number, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(sheet))
        Next
    End Sub

    ''' <summary>
    ''' Saves Squats 1x100x10, moved to last week, then Squats 1x120x6 and Bench Press 1x80x8 today,
    ''' and opens the journal from the start screen's logs picture.
    ''' </summary>
    Private Function OpenJournal() As wts
        Dim start = Opened(New WorkoutWizard)
        SaveSet(Opened(New Squats_Sheet), "1,100,10")
        Dim con As New SqlCeConnection("Data Source=" & DatabaseFile)
        con.Open()
        ' The "?" placeholders bind in the order the parameters are added, so the new date must be
        ' added before the old one. This re-dates the first Squats set to LastWeek, and the next
        ' two saves then land on today.
        Dim move As New SqlCeCommand("UPDATE workout_ppc SET date = ? WHERE date = ?", con)
        move.Parameters.AddWithValue("new", LastWeek)
        move.Parameters.AddWithValue("old", Date.Today)
        move.ExecuteNonQuery()
        con.Close()
        SaveSet(Opened(New Squats_Sheet), "1,120,6")
        SaveSet(Opened(New Bench_Press_Sheet), "1,80,8")
        ' Tapping the start screen's logs picture leaves the journal entry screen in frmwts, which
        ' is returned from there.
        Tap(start.logs)
        Return formTracker.frmwts
    End Function

    ''' <summary>Adds a note on the add-notes screen for the date at this place in its date box.</summary>
    Private Sub AddNote(ByVal screen As journal_addnotes, ByVal dateIndex As Integer, ByVal words As String)
        ' A date must be chosen before Worsheetbtn is tapped, since a tap with no date only raises
        ' a message. Yes is queued just before Button2 so that it answers the box that tap raises.
        screen.cmbDate.SelectedIndex = dateIndex
        Tap(screen.Worsheetbtn)
        screen.TextBox2.Text = words
        Answer("Yes")
        Tap(screen.Button2)
    End Sub

    Private Shared Function Listed(ByVal list As ListView) As String()
        ' Each row becomes its cells joined by spaces, for example "Squats 1 100 10".
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) String.Join(" ", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function

    Private Shared Function Dates(ByVal box As ComboBox) As Date()
        Return box.Items.Cast(Of Object).Select(Function(d) CDate(d)).ToArray()
    End Function

    <Fact>
    Public Sub WorkoutsByDateListsEachDateNewestFirstAndOnlyThatDatesSets()
        Tap(OpenJournal().Button1)
        Dim screen = formTracker.frmjournal_dates
        Assert.Equal({Date.Today, LastWeek}, Dates(screen.cmbDate))
        screen.cmbDate.SelectedIndex = 1
        Assert.Equal(LastWeek.ToLongDateString, screen.TextBox1.Text)
        Assert.Equal({"Squats 1 100 10"}, Listed(screen.lvwOrder))
        screen.cmbDate.SelectedIndex = 0
        Assert.Equal({"Bench Press 1 80 8", "Squats 1 120 6"}, Listed(screen.lvwOrder))
    End Sub

    <Fact>
    Public Sub ExerciseHistoryListsTheExercisesSetsOnEachDate()
        Tap(OpenJournal().Button2)
        Dim screen = formTracker.frmjournal_exercises
        screen.cmbDate.SelectedItem = "Squats"
        ' CStr of a midnight date gives only its date part in the current culture, which is the
        ' form these expected rows take.
        Assert.Equal({CStr(LastWeek) & " 1 100 10", CStr(Date.Today) & " 1 120 6"}, Listed(screen.lvwOrder))
    End Sub

    <Fact>
    Public Sub AddNotesNeedsADateThenSavesTheNoteForIt()
        Tap(OpenJournal().Button3)
        Dim screen = formTracker.frmjournal_addnotes
        ' With no date chosen, the tap must raise the refusal, answered with OK, and must save no
        ' note.
        Answer("OK")
        Tap(screen.Worsheetbtn)
        Assert.StartsWith("Sorry, notes can only be added to specific dates.", Messages.Last)
        Assert.Empty(Rows("SELECT words FROM notes", "words"))

        AddNote(screen, 1, "knees sore")
        ' Index 1 is LastWeek, the older of the two dates, so the note is stored against it.
        Assert.Equal({New Object() {LastWeek, "knees sore"}}, Rows("SELECT date, words FROM notes", "date", "words"))
    End Sub

    <Fact>
    Public Sub ViewNotesShowsEveryNoteOfTheChosenDateOnly()
        Dim journal = OpenJournal()
        Tap(journal.Button3)
        AddNote(formTracker.frmjournal_addnotes, 0, "bench moved fast")
        AddNote(formTracker.frmjournal_addnotes, 1, "knees sore")
        AddNote(formTracker.frmjournal_addnotes, 0, "squats slow")
        Tap(journal.Button4)
        Dim screen = formTracker.frmjournal_viewnotes
        Assert.Equal({Date.Today, LastWeek}, Dates(screen.cmbDate))
        screen.cmbDate.SelectedIndex = 0
        Assert.Equal(Date.Today.ToLongDateString, screen.TextBox1.Text)
        ' Only today's two notes appear, one per line in the order they were added; the LastWeek
        ' note is left out.
        Assert.Equal({"bench moved fast", "squats slow"}, screen.TextBox2.Lines)
        Assert.True(screen.TextBox2.ReadOnly)
    End Sub

    <Fact>
    Public Sub EraseADateRemovesItsSetsAndNotesAndKeepsTheOtherDate()
        Dim journal = OpenJournal()
        Tap(journal.Button3)
        AddNote(formTracker.frmjournal_addnotes, 0, "bench moved fast")
        AddNote(formTracker.frmjournal_addnotes, 1, "knees sore")
        Tap(journal.Button5)
        Dim screen = formTracker.frmjournal_erase_entry
        screen.cmbDate.SelectedIndex = 1
        Assert.Equal({"Squats 1 100 10"}, Listed(screen.lvwOrder))
        ' Erasing raises two boxes, Yes to confirm and OK to the closing message, and they are
        ' answered in the order queued.
        Answer("Yes")
        Answer("OK")
        Tap(screen.Button2)
        Assert.Equal("The page has been deleted.", Messages.Last)
        ' Only today's sets and today's note may remain after LastWeek is erased.
        Assert.Equal({Date.Today}, Rows("SELECT DISTINCT date FROM workout_ppc", "date").Select(Function(r) CDate(r(0))))
        Assert.Equal({"bench moved fast"}, Rows("SELECT words FROM notes", "words").Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub EraseAnEntryRemovesOneExerciseFromOneDate()
        Tap(OpenJournal().Button6)
        Dim screen = formTracker.frmjournal_erase_exercise
        screen.cmbDate.SelectedIndex = 0
        screen.cmbExercise.SelectedItem = "Squats"
        Answer("Yes")
        Answer("OK")
        Tap(screen.Button2)
        ' Ordering by date puts LastWeek's Squats first. Today's Squats rows must be gone while
        ' Bench Press remains.
        Assert.Equal({LastWeek & " Squats", Date.Today & " Bench Press"},
                     Rows("SELECT DISTINCT date, exercise FROM workout_ppc ORDER BY date", "date", "exercise").Select(Function(r) r(0) & " " & r(1)))
    End Sub

End Class
