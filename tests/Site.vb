Imports System.IO
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>Posts forms to the running site as the posting site does, and reads what it wrote.</summary>
Module Site
    ReadOnly Client As New HttpClient With {.BaseAddress = New Uri(Environment.GetEnvironmentVariable("DALVATIA_URL"))}

    Function Post(page As String, ParamArray fields As String()) As String
        Dim form As New List(Of KeyValuePair(Of String, String))
        For n = 0 To fields.Length - 1 Step 2
            form.Add(New KeyValuePair(Of String, String)(fields(n), fields(n + 1)))
        Next
        Dim response = Client.PostAsync(page, New FormUrlEncodedContent(form)).Result
        response.EnsureSuccessStatusCode()
        Return response.Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>The text of the span with this id, or Nothing when the page doesn't render it.</summary>
    Function Span(html As String, id As String) As String
        Dim found = Regex.Match(html, "<span id=""" & id & """[^>]*>(.*?)</span>", RegexOptions.Singleline)
        Return If(found.Success, found.Groups(1).Value, Nothing)
    End Function

    Function Has(html As String, id As String) As Boolean
        Return html.Contains("id=""" & id & """")
    End Function

    ''' <summary>A folder of the site root, such as logfiles.</summary>
    Function SiteFolder(name As String) As String
        Return Path.Combine(Environment.GetEnvironmentVariable("DALVATIA_SITE"), name)
    End Function

    ''' <summary>Every message the SMTP server has kept.</summary>
    Function Mails() As String()
        Dim folder = Path.Combine(Environment.GetEnvironmentVariable("DALVATIA_MAIL"), "new")
        If Not Directory.Exists(folder) Then Return Array.Empty(Of String)()
        Return Directory.GetFiles(folder).Select(Function(f) File.ReadAllText(f)).ToArray()
    End Function
End Module
