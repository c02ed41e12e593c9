Imports Mango.hr.valvavio.mango
Imports Xunit

' Run against the stand-in: stubs/serve dotnet test tests
Public Class ServiceTests
    Private WithEvents Client As New Service With {.Url = "http://127.0.0.1:8080/Service.asmx"}
    ''' <summary>
    ''' An AutoResetEvent resets itself after each successful wait. Because of that, each Result()
    ''' call consumes exactly one completion, and a test can make two calls one after the other.
    ''' </summary>
    Private ReadOnly Done As New Threading.AutoResetEvent(False)
    ''' <summary>
    ''' Holds the event arguments of the most recent completion. Completed writes it, and Result
    ''' reads it only after the wait has succeeded.
    ''' </summary>
    Private Args As Object

    Private Sub Completed(ByVal sender As Object, ByVal e As Object) Handles Client.GetDictionaryCompleted,
            Client.SearchDictionaryCompleted, Client.PublishApplicationCompleted, Client.GetApplicationVersionCompleted
        Args = e
        Done.Set()
    End Sub

    Private Function Result() As Object
        ' If no completion arrives within 60 seconds, the assertion fails instead of the test
        ' hanging.
        Assert.True(Done.WaitOne(60000))
        Return Args.Result
    End Function

    <Fact> Public Sub GetDictionaryReturnsAll()
        Client.GetDictionaryAsync(Nothing)
        Assert.Equal(3, Result().Tables(0).Rows.Count)
    End Sub

    <Fact> Public Sub SearchDictionaryKeepsMatchesIgnoringCase()
        Client.SearchDictionaryAsync("WAT", Nothing)
        ' The lowercase term "voda" matches the uppercase search "WAT" only through its
        ' translation, compared without regard to case. Assert.Single also fails if any row other
        ' than that one remains.
        Assert.Equal("voda", Assert.Single(Result().Tables(0).Rows)("Term"))
    End Sub

    <Fact> Public Sub PublishThenGetApplicationVersion()
        Client.PublishApplicationAsync("tests", "2.0", Nothing)
        Assert.Equal("tests 2.0 published", Result())
        Client.GetApplicationVersionAsync("tests", Nothing)
        Assert.Equal("2.0", Result())
    End Sub

    <Fact> Public Sub FailedCallThrowsOnResult()
        ' Appending ".missing" points the request at an address the server does not serve, so the
        ' call completes with an error.
        Client.Url &= ".missing"
        Client.GetDictionaryAsync(Nothing)
        ' Reading Result rethrows the failure wrapped in a TargetInvocationException. Its
        ' InnerException is the same object the event arguments expose as Error.
        Dim e = Assert.Throws(Of Reflection.TargetInvocationException)(Function() Result())
        Assert.Same(Args.Error, e.InnerException)
    End Sub
End Class
