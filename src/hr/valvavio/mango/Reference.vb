Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace hr.valvavio.mango
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetDictionaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values in order; Result reads only element 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates these. The results array is kept as
        ''' passed, not copied.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing the error and cancel flag to the base class is what lets
            ' RaiseExceptionIfNecessary in Result throw later.
            MyBase.New(exception, cancelled, userState)
            ' Result reads this array only after that check, so the array is never indexed for a
            ' failed call.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Must run before results are read: it throws if the call failed or was cancelled,
                ' so Result never returns data from an unsuccessful call.
                Me.RaiseExceptionIfNecessary
                ' Element 0 holds the method's return value. A non-DataSet value there throws
                ' InvalidCastException, and Nothing comes back as Nothing.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers receive the client as sender and read the version string from e.Result. e.UserState
    ''' tells concurrent calls apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub GetApplicationVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetApplicationVersionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub GetDictionaryCompletedEventHandler(ByVal sender As Object, ByVal e As GetDictionaryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SearchDictionaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The search reply's values, in order. Only element 0, the DataSet, is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Service.SearchDictionaryAsync builds this from the completion data of InvokeAsync.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Gives the DataSet the service returned for the text passed to SearchDictionaryAsync.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' As with the dictionary lookup, an error or cancellation surfaces here as an
                ' exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub SearchDictionaryCompletedEventHandler(ByVal sender As Object, ByVal e As SearchDictionaryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Partial Class PublishApplicationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Only Service.PublishApplicationAsync creates these, when the publish call ends.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Raises a failed or cancelled publish call instead of returning a string.
                Me.RaiseExceptionIfNecessary
                ' Nothing in element 0 is returned as Nothing, not an empty string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub PublishApplicationCompletedEventHandler(ByVal sender As Object, ByVal e As PublishApplicationCompletedEventArgs)
    
    Partial Public Class GetApplicationVersionCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the reply of GetApplicationVersion. Element 0 is the version string.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Throws TargetInvocationException wrapping the stored error, or
                ' InvalidOperationException when the call was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Nothing in element 0 comes back as Nothing. Any other value goes through Visual
                ' Basic string conversion, which can throw InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ' The client of the web service at Url: each XAsync raises XCompleted when the call ends.
    <WebServiceBinding([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Service
        Inherits SoapHttpClientProtocol

        ''' <summary>
        ''' Raised once per GetDictionaryAsync call, after the reply or failure arrives. If no
        ''' handler is attached, the result is dropped.
        ''' </summary>
        Public Event GetDictionaryCompleted As GetDictionaryCompletedEventHandler

        Public Event SearchDictionaryCompleted As SearchDictionaryCompletedEventHandler

        Public Event PublishApplicationCompleted As PublishApplicationCompletedEventHandler

        Public Event GetApplicationVersionCompleted As GetApplicationVersionCompletedEventHandler

        ''' <summary>
        ''' The attribute marks this as a document-style SOAP operation. Invoke finds the method by
        ''' the name string passed below, so that string must match the method name.
        ''' </summary>
        <SoapDocumentMethod()>  _
        Public Function GetDictionary() As DataSet
            ' Invoke sends an empty parameter list and returns the reply values as an array.
            ' Because Option Strict is Off, element 0 is converted to DataSet implicitly. Service
            ' errors show up here as exceptions, not through an event.
            Return Invoke("GetDictionary", {})(0)
        End Function

        ''' <summary>
        ''' Returns at once; the outcome arrives through GetDictionaryCompleted.
        ''' </summary>
        Public Sub GetDictionaryAsync(ByVal userState As Object)
            ' e is typed Object here, so Results, Error, Cancelled and UserState are resolved
            ' late-bound at run time on the completion arguments the base class passes in.
            InvokeAsync("GetDictionary", {}, Sub(e) RaiseEvent GetDictionaryCompleted(Me, New GetDictionaryCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState)), userState)
        End Sub

        <SoapDocumentMethod()>  _
        Public Function SearchDictionary(ByVal text As String) As DataSet
            ' text is sent as the single SOAP parameter.
            Return Invoke("SearchDictionary", {text})(0)
        End Function

        Public Sub SearchDictionaryAsync(ByVal text As String, ByVal userState As Object)
            ' Same wrapping as GetDictionaryAsync, but the event arguments expose the search
            ' DataSet.
            InvokeAsync("SearchDictionary", {text}, Sub(e) RaiseEvent SearchDictionaryCompleted(Me, New SearchDictionaryCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState)), userState)
        End Sub

        <SoapDocumentMethod()>  _
        Public Function PublishApplication(ByVal name As String, ByVal version As String) As String
            ' Invoke maps values to the method's parameters by position. The array order must
            ' therefore match the declaration: name, then version.
            Return Invoke("PublishApplication", {name, version})(0)
        End Function

        Public Sub PublishApplicationAsync(ByVal name As String, ByVal version As String, ByVal userState As Object)
            ' userState comes back unchanged as e.UserState on PublishApplicationCompleted.
            InvokeAsync("PublishApplication", {name, version}, Sub(e) RaiseEvent PublishApplicationCompleted(Me, New PublishApplicationCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState)), userState)
        End Sub

        <SoapDocumentMethod()>  _
        Public Function GetApplicationVersion(ByVal name As String) As String
            ' Returns the version string for name. Element 0 is converted by the same rules as
            ' GetApplicationVersionCompletedEventArgs.Result.
            Return Invoke("GetApplicationVersion", {name})(0)
        End Function

        Public Sub GetApplicationVersionAsync(ByVal name As String, ByVal userState As Object)
            ' The callback runs through the synchronization context captured when the call
            ' started. Handlers of GetApplicationVersionCompleted therefore run on that context,
            ' for example a UI thread.
            InvokeAsync("GetApplicationVersion", {name}, Sub(e) RaiseEvent GetApplicationVersionCompleted(Me, New GetApplicationVersionCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState)), userState)
        End Sub
    End Class

End Namespace
