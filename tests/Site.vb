Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>
''' The served site as a browser uses it: one cookie jar, and postbacks that send the page's inputs back
''' </summary>
Public Class Site
    Public Const Root As String = "http://127.0.0.1:8080/"
    Public Const Field As String = "ctl00$DoctorContentPlaceHolder$"

    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer})
    Public Html As String
    Public Address As Uri

    Public Sub New(Optional ByVal signIn As Boolean = True)
        If signIn Then Send(Root & "stubs/SignIn.aspx", New Dictionary(Of String, String) From {{"UserCode", "ADMIN"}, {"HoCode", "H1"}})
    End Sub

    Public Sub Open(ByVal path As String)
        Send(Root & path, Nothing)
    End Sub

    ''' <summary>Posts the form's text and hidden inputs as they stand, with the given fields and event over them</summary>
    Public Sub PostBack(ByVal target As String, Optional ByVal argument As String = "", Optional ByVal fields As Dictionary(Of String, String) = Nothing)
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim name = Attribute(input.Value, "name"), type = Attribute(input.Value, "type")
            If name <> "" AndAlso (type = "text" OrElse type = "hidden") Then form(name) = Attribute(input.Value, "value")
        Next
        form("__EVENTTARGET") = target
        form("__EVENTARGUMENT") = argument
        If fields IsNot Nothing Then
            For Each f In fields
                form(f.Key) = f.Value
            Next
        End If
        Send(Address.ToString, form)
    End Sub

    ''' <summary>The patient IDs that the grid lists, in order</summary>
    Public Function PatientIds() As List(Of String)
        Return Regex.Matches(Html, "class=""PLink""[^>]*data-ptno='([^']*)'").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToList
    End Function

    ''' <summary>The value that a search field shows</summary>
    Public Function FieldValue(ByVal id As String) As String
        Return Attribute(Regex.Match(Html, "<input\b[^>]*name=""" & Regex.Escape(Field & id) & """[^>]*>").Value, "value")
    End Function

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(tag, "\s" & name & "=""([^""]*)""").Groups(1).Value)
    End Function

    Private Sub Send(ByVal url As String, ByVal form As Dictionary(Of String, String))
        Dim response = If(form Is Nothing, _client.GetAsync(url), _client.PostAsync(url, New FormUrlEncodedContent(form))).Result
        Html = response.Content.ReadAsStringAsync.Result
        Address = response.RequestMessage.RequestUri
    End Sub
End Class
