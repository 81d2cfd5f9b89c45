Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test runs in its own temporary working directory, where the program's database file
''' lands, and leaves no screen open or held in formTracker behind it.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected Const DatabaseFile As String = "\My Documents\pww_dbase.sdf"
    Private ReadOnly previousDirectory As String = Environment.CurrentDirectory
    Private ReadOnly workDirectory As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly answers As New List(Of String)
    ''' <summary>The text of each message box answered so far, in order.</summary>
    Protected ReadOnly Messages As New List(Of String)
    Private WithEvents answerer As New Timer With {.Interval = 50}

    Protected Sub New()
        Directory.CreateDirectory(workDirectory)
        Environment.CurrentDirectory = workDirectory
    End Sub

    ''' <summary>Raises a control's Click as a user's tap does, then lets the screens settle.</summary>
    Protected Shared Sub Tap(ByVal control As Object)
        If TypeOf control Is Button Then
            DirectCast(control, Button).PerformClick()
        ElseIf TypeOf control Is MenuItem Then
            DirectCast(control, MenuItem).PerformClick()
        Else
            GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, New Object() {EventArgs.Empty})
        End If
        Application.DoEvents()
    End Sub

    ''' <summary>Shows a screen as the program does and lets it finish loading.</summary>
    Protected Shared Function Opened(Of T As Form)(ByVal form As T) As T
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>The next message box the program shows is answered with this button, as a user would.</summary>
    Protected Sub Answer(ByVal button As String)
        answers.Add(button)
        answerer.Start()
    End Sub

    Private Sub answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answerer.Tick
        For Each box As Form In Application.OpenForms
            If Not box.GetType().Name.EndsWith("MessageBoxForm") Then Continue For
            Messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
            For Each c As Control In box.Controls
                If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = answers(0) Then
                    answers.RemoveAt(0)
                    If answers.Count = 0 Then answerer.Stop()
                    DirectCast(c, Button).PerformClick()
                    Return
                End If
            Next
            ' A box without the wanted button is closed, so the test fails on its checks instead of waiting.
            box.Close()
            Return
        Next
    End Sub

    ''' <summary>Every row a query gives, each as its columns' values in order.</summary>
    Protected Shared Function Rows(ByVal sql As String, ParamArray columns() As String) As List(Of Object())
        Dim result As New List(Of Object())
        Dim con As New SqlServerCe.SqlCeConnection("Data Source=" & DatabaseFile)
        con.Open()
        Dim reader As SqlServerCe.SqlCeDataReader = New SqlServerCe.SqlCeCommand(sql, con).ExecuteReader()
        While reader.Read()
            result.Add(Array.ConvertAll(columns, Function(c) reader(c)))
        End While
        reader.Close()
        con.Close()
        Return result
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        answerer.Dispose()
        For Each slot As FieldInfo In GetType(WorkoutWizard).Assembly.GetType("PocketWorkoutWizardv3.formTracker").GetFields(BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public)
            If slot.GetValue(Nothing) IsNot Nothing Then DirectCast(slot.GetValue(Nothing), Form).Dispose()
            slot.SetValue(Nothing, Nothing)
        Next
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            form.Dispose()
        Next
        Application.DoEvents()
        Environment.CurrentDirectory = previousDirectory
        Directory.Delete(workDirectory, True)
    End Sub

End Class
