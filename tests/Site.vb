''' <summary>
''' A user of the running site (SITE_URL, started by run.sh): signs in through the sign-in stand-in,
''' opens the Antenatal Notes page and posts its form back as a browser does.
''' </summary>
Public Class Site
    Public Shared ReadOnly Url As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New Net.CookieContainer()}) With {.BaseAddress = New Uri(Url)}

    ''' <summary>A patient number that no other test uses.</summary>
    Public Shared Function NewPatient() As String
        Return "P" & Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

    Public Shared Function Query(ByVal patientNo As String, ByVal visitNo As Integer, ByVal visitDate As String) As String
        Return "/EMR/AntenatalNotes.aspx?VisitNo=" & visitNo & "&pt_no=" & patientNo & "&DoCode=D01&VisitDate=" & visitDate
    End Function

    Public Function SignIn(ByVal path As String, Optional ByVal userCode As String = "U01") As Page
        Dim response = client.GetAsync(path).Result
        Return Post(response.RequestMessage.RequestUri.PathAndQuery, New Dictionary(Of String, String) From {{"UserCode", userCode}})
    End Function

    Public Function Open(ByVal path As String) As Page
        Return New Page(client.GetAsync(path).Result)
    End Function

    Public Function Post(ByVal path As String, ByVal fields As IEnumerable(Of KeyValuePair(Of String, String))) As Page
        Return New Page(client.PostAsync(path, New FormUrlEncodedContent(fields)).Result)
    End Function

    ''' <summary>Posts the page's form with Save, as a browser would with the changes made.</summary>
    Public Function Save(ByVal page As Page, ByVal changes As Dictionary(Of String, String)) As Page
        Dim fields = page.FormFields()
        For Each change In changes
            fields(change.Key) = change.Value
        Next
        fields("__EVENTTARGET") = "btSave"
        Return Post(page.Path, fields.Where(Function(f) f.Value IsNot Nothing))
    End Function
End Class

''' <summary>A page as the site sent it, read the way the browser shows it.</summary>
Public Class Page
    Public ReadOnly Path As String
    Public ReadOnly Html As String

    Public Sub New(ByVal response As HttpResponseMessage)
        Path = response.RequestMessage.RequestUri.PathAndQuery
        Html = response.Content.ReadAsStringAsync().Result
    End Sub

    Private Function Tag(ByVal id As String) As String
        Return Regex.Match(Html, "<(input|textarea|select)\b[^>]*\bid=""" & id & """[^>]*>").Value
    End Function

    Public Function Has(ByVal id As String) As Boolean
        Return Html.Contains("id=""" & id & """")
    End Function

    ''' <summary>The text of an input or text area, or the chosen value of a select or radio list.</summary>
    Public Function Value(ByVal id As String) As String
        Dim element = Tag(id)
        If element.StartsWith("<textarea") Then
            Return Net.WebUtility.HtmlDecode(Regex.Match(Html, "id=""" & id & """[^>]*>(.*?)</textarea>", RegexOptions.Singleline).Groups(1).Value.Trim())
        ElseIf element.StartsWith("<select") Then
            Return Regex.Match(Html, "id=""" & id & """.*?<option selected=""selected"" value=""([^""]*)""", RegexOptions.Singleline).Groups(1).Value
        ElseIf element = "" Then
            Return Regex.Match(Html, "<input id=""" & id & "_\d+"" type=""radio"" [^>]*value=""([^""]*)"" checked").Groups(1).Value
        End If
        Return Net.WebUtility.HtmlDecode(Regex.Match(element, "\bvalue=""([^""]*)""").Groups(1).Value)
    End Function

    Public Function IsChecked(ByVal id As String) As Boolean
        Return Tag(id).Contains("checked=""checked""")
    End Function

    Public Function IsDisabled(ByVal id As String) As Boolean
        Return Tag(id).Contains("disabled=""disabled""")
    End Function

    ''' <summary>The calls with quoted arguments that the code-behind adds to the page, such as ShowError('Info','...').</summary>
    Public Function Calls(ByVal name As String) As String()
        Return Regex.Matches(Html, name & "\('[^)]*\)").Select(Function(m) m.Value).ToArray()
    End Function

    ''' <summary>What the form posts: enabled fields, ticked boxes and chosen options.</summary>
    Public Function FormFields() As Dictionary(Of String, String)
        Dim fields As New Dictionary(Of String, String)
        For Each element As Match In Regex.Matches(Html, "<(input|textarea|select)\b[^>]*>")
            Dim name = Regex.Match(element.Value, "\bname=""([^""]+)""").Groups(1).Value
            Dim id = Regex.Match(element.Value, "\bid=""([^""]+)""").Groups(1).Value
            If name = "" OrElse element.Value.Contains("disabled=""disabled""") OrElse element.Value.Contains("type=""button""") Then Continue For
            If element.Value.Contains("type=""checkbox""") Then
                If element.Value.Contains("checked=""checked""") Then fields(name) = "on"
            ElseIf element.Value.Contains("type=""radio""") Then
                If element.Value.Contains("checked=""checked""") Then fields(name) = Regex.Match(element.Value, "\bvalue=""([^""]*)""").Groups(1).Value
            Else
                fields(name) = Value(id)
            End If
        Next
        Return fields
    End Function
End Class
