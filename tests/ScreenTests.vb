Public Class ScreenTests
    Inherits ProgramTest

    ''' <summary>The start screen comes first, as it makes the database the journal screens read.</summary>
    <Fact>
    Public Sub EveryScreenShowsAndCloses()
        Opened(New WorkoutWizard)
        Dim failures As New List(Of String)
        For Each screen As Type In GetType(WorkoutWizard).Assembly.GetTypes().Where(Function(t) t.IsSubclassOf(GetType(Form)))
            Try
                Opened(DirectCast(Activator.CreateInstance(screen), Form)).Close()
            Catch ex As Exception
                failures.Add(screen.Name & ": " & ex.GetBaseException().ToString())
            End Try
        Next
        Assert.True(failures.Count = 0, String.Join(Environment.NewLine, failures))
    End Sub

End Class
