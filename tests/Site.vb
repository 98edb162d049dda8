' Drives the Surgery Follow-up page over HTTP as the browser does, against the site that test.sh starts on a fresh database.
Public Module Site
    Public ReadOnly Url As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8081") & "/Theatre/SurgeryFollowUp.aspx"

    Public Function GetPage(ptNo As String) As String
        Using client As New WebClient()
            Return client.DownloadString(Url & "?Pt_No=" & ptNo & "&DoCode=D01")
        End Using
    End Function

    ' A click on a surgery row: the partial postback of btnShowFollowup with the selection fields filled. Answers the delta.
    Public Function ShowFollowups(ptNo As String, srSlNo As String, surgeryName As String, surDate As String) As String
        Dim page = GetPage(ptNo)
        Dim form As New Dictionary(Of String, String) From {
            {"ScriptManager1", Regex.Match(page, "_updateControls\(\['t([^']+)'").Groups(1).Value & "|btnShowFollowup"},
            {"__EVENTTARGET", "btnShowFollowup"}, {"__EVENTARGUMENT", ""}, {"__ASYNCPOST", "true"},
            {"hdnSelectedSrSlNo", srSlNo}, {"hdnSelectedSurgeryName", surgeryName}, {"hdnSelectedSurDate", surDate}, {"hdnSelSurgLstRowNum", "1"}}
        For Each hidden As Match In Regex.Matches(page, "name=""(__VIEWSTATE\w*|__EVENTVALIDATION)"" id=""\w+"" value=""([^""]*)""")
            form(hidden.Groups(1).Value) = HttpUtility.HtmlDecode(hidden.Groups(2).Value)
        Next
        Using client As New WebClient()
            client.Headers("X-MicrosoftAjax") = "Delta=true"
            client.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded; charset=utf-8"
            Return client.UploadString(Url & "?Pt_No=" & ptNo & "&DoCode=D01", String.Join("&", form.Select(Function(field) field.Key & "=" & HttpUtility.UrlEncode(field.Value))))
        End Using
    End Function

    ' A page method posted as JSON, as the page posts it. Answers its d.
    Public Function CallPage(name As String, data As Object) As Object
        Dim json As New JavaScriptSerializer()
        Using client As New WebClient()
            client.Headers(HttpRequestHeader.ContentType) = "application/json; charset=utf-8"
            Return json.DeserializeObject(client.UploadString(Url & "/" & name, json.Serialize(data)))("d")
        End Using
    End Function

    Public Function SaveFollowUp(ptNo As String, srSlno As String, saveMode As String, tfUnId As String, ocCode As String, values As Object) As Object
        Return CallPage("SaveFollowUp", New With {.SelData = New With {.doCode = "D01", srSlno, ptNo, saveMode, tfUnId, ocCode, values}})
    End Function
End Module
