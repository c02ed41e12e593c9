' Example.exe URL dictionary | search TEXT | publish NAME VERSION | version NAME: prints the result.
Imports Mango.hr.valvavio.mango

Module Program
    ''' <summary>
    ''' Main blocks on this event until Completed sets it, so the process stays alive until the
    ''' asynchronous call has finished.
    ''' </summary>
    Private ReadOnly Done As New Threading.ManualResetEvent(False)
    Private WithEvents Client As Service

    ''' <summary>
    ''' A single handler serves all four completion events. Because e is typed Object, e.Result is
    ''' resolved at run time. If the call failed, reading Result throws a TargetInvocationException,
    ''' and GetBaseException reaches the underlying error message.
    ''' </summary>
    Private Sub Completed(ByVal sender As Object, ByVal e As Object) Handles Client.GetDictionaryCompleted,
            Client.SearchDictionaryCompleted, Client.PublishApplicationCompleted, Client.GetApplicationVersionCompleted
        Try
            Dim result = e.Result
            ' The publish and version calls return strings, which are printed as they are. A
            ' DataSet is printed one line per row of its first table, with the values separated by
            ' tabs.
            If TypeOf result IsNot DataSet Then Console.WriteLine(result) : Exit Try
            For Each row As DataRow In result.Tables(0).Rows
                Console.WriteLine(String.Join(vbTab, row.ItemArray))
            Next
        Catch ex As Exception
            Console.Error.WriteLine(ex.GetBaseException().Message)
            Environment.ExitCode = 1
        End Try
        ' The event is set after the Try block, so Main wakes on failure as well as on success.
        Done.Set()
    End Sub

    Sub Main(ByVal args() As String)
        Client = New Service With {.Url = args(0)}
        Select Case args(1)
            Case "dictionary" : Client.GetDictionaryAsync(Nothing)
            Case "search" : Client.SearchDictionaryAsync(args(2), Nothing)
            Case "publish" : Client.PublishApplicationAsync(args(2), args(3), Nothing)
            Case "version" : Client.GetApplicationVersionAsync(args(2), Nothing)
            ' Exiting here matters because no call was started, so no completion would ever set
            ' Done and WaitOne would block forever.
            Case Else : Console.Error.WriteLine("unknown operation: " & args(1)) : Environment.Exit(2)
        End Select
        Done.WaitOne()
    End Sub
End Module
