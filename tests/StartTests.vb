Imports System.IO
Imports System.Data.SqlServerCe

Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Public Sub FirstStartCreatesTheDatabaseAndALaterStartKeepsIt()
        ' Opening the start screen is what creates the database file; both journal tables start
        ' out with no rows.
        Opened(New WorkoutWizard)
        Assert.True(File.Exists(DatabaseFile))
        Assert.Empty(Rows("SELECT exercise FROM Workout_ppc", "exercise"))
        Assert.Empty(Rows("SELECT words FROM notes", "words"))

        ' A note is written straight through SQL CE with positional parameters and no exercise_id,
        ' so the second start below can be checked for keeping it.
        Dim con As New SqlCeConnection("Data Source=" & DatabaseFile)
        con.Open()
        Dim insert As New SqlCeCommand("Insert Into notes(user_name,date,words) Values (?,?,?)", con)
        insert.Parameters.AddWithValue("user_name", "xxx")
        insert.Parameters.AddWithValue("date", Date.Today)
        insert.Parameters.AddWithValue("words", "kept")
        insert.ExecuteNonQuery()
        con.Close()

        Opened(New WorkoutWizard)
        ' The row survives the second start, and its exercise_id reads back as 0.
        Dim notes = Rows("SELECT exercise_id, words FROM notes", "exercise_id", "words")
        Assert.Equal(1, notes.Count)
        Assert.Equal(0, CInt(notes(0)(0)))
        Assert.Equal("kept", notes(0)(1))
    End Sub

    <Fact>
    Public Sub CreatingADatabaseOverAnExistingFileRaisesSqlCeException()
        Opened(New WorkoutWizard)
        ' CreateDatabase refuses a file that already exists, so a start that recreated the
        ' database unconditionally would fail here.
        Assert.Throws(Of SqlCeException)(Sub() Call New SqlCeEngine("data source=" & DatabaseFile).CreateDatabase())
    End Sub

End Class
