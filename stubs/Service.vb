' Stand-in for the Mango web service, not the real one: a dictionary and published versions.
Imports System.Web.Services

Public Class Service
    Inherits WebService

    Private Shared ReadOnly Versions As Hashtable = Hashtable.Synchronized(New Hashtable())

    <WebMethod> Public Function GetDictionary() As DataSet
        GetDictionary = New DataSet()
        GetDictionary.ReadXml(Server.MapPath("Dictionary.xml"))
    End Function

    <WebMethod> Public Function SearchDictionary(ByVal text As String) As DataSet
        SearchDictionary = GetDictionary()
        For Each row As DataRow In SearchDictionary.Tables(0).Select()
            If InStr(row("Term"), text, CompareMethod.Text) = 0 AndAlso InStr(row("Translation"), text, CompareMethod.Text) = 0 Then row.Delete()
        Next
        SearchDictionary.AcceptChanges()
    End Function

    <WebMethod> Public Function PublishApplication(ByVal name As String, ByVal version As String) As String
        Versions(name) = version
        Return name & " " & version & " published"
    End Function

    <WebMethod> Public Function GetApplicationVersion(ByVal name As String) As String
        Return Versions(name)
    End Function
End Class
