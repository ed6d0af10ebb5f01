Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>
''' The Standing Instruction page as a browser sees it: keeps the session cookie and posts the
''' form back with the page's hidden fields, its inputs and the event target, as the page's
''' script does.
''' </summary>
Public Class PageClient
    Public Const PageUrl As String = "http://127.0.0.1:8080/StandingInstruction.aspx"
    Private Const Prefix As String = "ctl00$CPH_HelpDesk$"
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})

    Public Property Html As String
    ''' <summary>Inputs to change with the next postback, by control ID.</summary>
    Public ReadOnly Property Inputs As New Dictionary(Of String, String)

    Public Sub New()
        Html = client.GetStringAsync(PageUrl).Result
    End Sub

    ''' <summary>Changes an auto-postback control.</summary>
    Public Sub Change(ByVal id As String, ByVal value As String)
        Inputs(id) = value
        Post(id, "", Nothing)
    End Sub

    Public Sub Click(ByVal buttonId As String)
        Post("", "", buttonId)
    End Sub

    ''' <summary>Raises a postback event, as a link or the grid's pager does.</summary>
    Public Sub Raise(ByVal id As String, Optional ByVal argument As String = "")
        Post(id, argument, Nothing)
    End Sub

    Private Sub Post(ByVal target As String, ByVal argument As String, ByVal button As String)
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input [^>]*>")
            If Attribute(input.Value, "type") <> "submit" Then
                form(Attribute(input.Value, "name")) = Attribute(input.Value, "value")
            End If
        Next
        For Each list As Match In Regex.Matches(Html, "<select name=""([^""]+)"".*?</select>", RegexOptions.Singleline)
            Dim items = ListOptions(list.Value)
            If items.Count > 0 Then form(list.Groups(1).Value) = SelectedOr(list.Value, items(0).Key)
        Next
        For Each pair As KeyValuePair(Of String, String) In Inputs
            form(Prefix & pair.Key) = pair.Value
        Next
        Inputs.Clear()
        form("__EVENTTARGET") = If(target = "", "", Prefix & target)
        form("__EVENTARGUMENT") = argument
        If button IsNot Nothing Then form(Prefix & button) = button
        Dim response = client.PostAsync(PageUrl, New FormUrlEncodedContent(form)).Result
        Html = response.Content.ReadAsStringAsync().Result
        response.EnsureSuccessStatusCode()
    End Sub

    ''' <summary>The tag of the control, or Nothing where the page does not show it.</summary>
    Public Function Tag(ByVal id As String) As String
        Dim m = Regex.Match(Html, "<[a-z]+ [^>]*id=""ctl00_CPH_HelpDesk_" & id & """[^>]*>")
        Return If(m.Success, m.Value, Nothing)
    End Function

    ''' <summary>A text box's text, or a list's selected value (its first where none is marked).</summary>
    Public Function Value(ByVal id As String) As String
        Dim list = ListHtml(id)
        If list IsNot Nothing Then Return SelectedOr(list, ListOptions(list)(0).Key)
        Return Attribute(Tag(id), "value")
    End Function

    Public Function Options(ByVal id As String) As List(Of KeyValuePair(Of String, String))
        Return ListOptions(ListHtml(id))
    End Function

    ''' <summary>The text of a link or label.</summary>
    Public Function Text(ByVal id As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(Html, "id=""ctl00_CPH_HelpDesk_" & id & """[^>]*>([^<]*)<").Groups(1).Value)
    End Function

    Public Function Alerts() As List(Of String)
        Return Regex.Matches(Html, "alert\('([^']*)'\)").Cast(Of Match).Select(Function(m) Regex.Unescape(m.Groups(1).Value)).ToList()
    End Function

    ''' <summary>The schedule grid's rows on this page: serial number, date, status and its tag.</summary>
    Public Function ScheduleRows() As List(Of String())
        Return Regex.Matches(Html, "<td[^>]*>(\d+)</td><td[^>]*>([^<]*)</td><td[^>]*>\s*<span id=""[^""]*uxStatus[^""]*""([^>]*)>([^<]*)</span>") _
            .Cast(Of Match).Select(Function(m) {m.Groups(1).Value, m.Groups(2).Value, m.Groups(4).Value, m.Groups(3).Value}).ToList()
    End Function

    Private Function ListHtml(ByVal id As String) As String
        Dim m = Regex.Match(Html, "<select [^>]*id=""ctl00_CPH_HelpDesk_" & id & """.*?</select>", RegexOptions.Singleline)
        Return If(m.Success, m.Value, Nothing)
    End Function

    Private Shared Function ListOptions(ByVal list As String) As List(Of KeyValuePair(Of String, String))
        Return Regex.Matches(list, "<option (?:selected=""selected"" )?value=""([^""]*)"">([^<]*)</option>").Cast(Of Match) _
            .Select(Function(m) New KeyValuePair(Of String, String)(WebUtility.HtmlDecode(m.Groups(1).Value), WebUtility.HtmlDecode(m.Groups(2).Value))).ToList()
    End Function

    Private Shared Function SelectedOr(ByVal list As String, ByVal otherwise As String) As String
        Dim m = Regex.Match(list, "<option selected=""selected"" value=""([^""]*)""")
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value), otherwise)
    End Function

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Dim m = Regex.Match(tag, " " & name & "=""([^""]*)""")
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value), "")
    End Function
End Class
