''' <summary>
''' The Antenatal Notes page's jobs, driven over HTTP on the running site as a signed-in user would.
''' Each test works on a patient of its own.
''' </summary>
Public Class AntenatalNotesTests
    ''' <summary>
    ''' These are the two dates a save needs: LMP 01/06/2026 and its due date 280 days later,
    ''' 08/03/2027. Tests copy this dictionary before adding to it, so the shared one never changes.
    ''' </summary>
    Private Shared ReadOnly Dates As New Dictionary(Of String, String) From {{"txtLMP", "01/06/2026"}, {"txtEstimated", "08/03/2027"}}
    ''' <summary>
    ''' This is the script call a successful save writes into the page; tests compare it with
    ''' Page.Calls("ShowError").
    ''' </summary>
    Private Const Saved As String = "ShowError('Info','Data Saved Successfully')"

    ''' <summary>
    ''' Every field of the form filled as a user would: dates where the page takes dates, numbers
    ''' where it counts, a text of its own in every other field and every tick box ticked.
    ''' </summary>
    Private Shared Function FullNotes(ByVal page As Page) As Dictionary(Of String, String)
        ' Fields whose content the page checks or restricts get fixed values first: dates,
        ' decimals, a drop-down and the radio lists. The loop below skips these keys.
        Dim notes As New Dictionary(Of String, String) From {
            {"txtLMP", "01/06/2026"}, {"txtEstimated", "08/03/2027"}, {"txtUS", "10/03/2027"}, {"txtRevised", "12/03/2027"},
            {"txtphyexmdate", "02/09/2026"}, {"txtDate", "03/09/2026"}, {"txtpelvic", "04/09/2026"},
            {"txtheavybirthweight", "3.5"}, {"txtlowestbirthweight", "2.25"}, {"ddlweeks", "Days"}, {"rbtnlconfident", "N"},
            {"rbtnlMenstrualBleeding", "Y"}, {"rbtnlCoitlableeding", "Y"}, {"rbtnlMenipausalbleeding", "Y"}, {"rbtnlassessment", "T"}}
        ' Only inputs and text areas whose id starts with txt or chk are matched. Group 2 is the
        ' whole id, so select lists get values only from the fixed entries above.
        For Each element As Match In Regex.Matches(page.Html, "<(input|textarea)\b[^>]*\bid=""((txt|chk)[^""]*)""[^>]*>")
            Dim id = element.Groups(2).Value
            If notes.ContainsKey(id) Then Continue For
            If id.StartsWith("chk") Then
                notes(id) = "on"
            ElseIf element.Value.Contains("numOnly") OrElse id = "txtDays" Then
                notes(id) = (notes.Count Mod 9 + 1).ToString()
            Else
                ' A text naming its own field shows, after the round trip, any value that landed
                ' in another column.
                notes(id) = "note " & id
            End If
        Next
        Return notes
    End Function

    <Fact>
    Public Sub SavedVisitShowsEveryFieldAgain()
        Dim site As New Site, path = Site.Query(Site.NewPatient(), 1, "15/12/2026")
        ' The signed-in page's HTML is what FullNotes scans for field ids.
        Dim notes = FullNotes(site.SignIn(path))
        site.Save(site.Open(path), notes)
        Dim page = site.Open(path)
        ' Both sides of the comparison carry the key, so a failure names the field that did not
        ' come back.
        For Each field In notes
            If field.Key.StartsWith("chk") Then
                Assert.True(page.IsChecked(field.Key), field.Key)
            Else
                Assert.Equal(field.Key & "=" & field.Value, field.Key & "=" & page.Value(field.Key))
            End If
        Next
        ' After a save the course status reads "C"; a patient with no notes gets "N".
        Assert.Equal("C", page.Value("selCoursestatus"))
    End Sub

    <Fact>
    Public Sub NewVisitCarriesHistoryAndTopicsOfTheLatestVisit()
        Dim site As New Site, patient = Site.NewPatient(), firstVisit = Site.Query(patient, 1, "01/09/2026")
        Dim notes = FullNotes(site.SignIn(firstVisit))
        site.Save(site.Open(firstVisit), notes)
        ' Visit 1's own key, which began the course.
        Dim courseStart = site.Open(firstVisit).Value("hidOPNKey")

        ' Visit 2 has no notes of its own, so what it shows must come from the patient's latest
        ' visit with notes.
        Dim page = site.Open(Site.Query(patient, 2, "15/12/2026"))
        Assert.Equal("C", page.Value("selCoursestatus"))
        Assert.Equal(courseStart, page.Value("hidStartOpnKey"))
        Assert.Equal(notes("txtGravida"), page.Value("txtGravida"))
        Assert.Equal("01/06/2026", page.Value("txtLMP"))
        Assert.True(page.IsChecked("chkSmoking"))
        Assert.Equal(notes("txtSmoking"), page.Value("txtSmoking"))
        ' The examination and the scan belong to the earlier visit alone.
        Assert.False(page.IsChecked("chkENT"))
        Assert.Equal("", page.Value("txtDate"))
    End Sub

    <Fact>
    Public Sub PatientWithoutNotesGetsAnEmptyNewCourse()
        ' A fresh patient with nothing saved has no notes to carry over.
        Dim page = New Site().SignIn(Site.Query(Site.NewPatient(), 1, "15/12/2026"))
        Assert.Equal("N", page.Value("selCoursestatus"))
        ' 0 is the StartOpnKey that SaveAntenatalNotes reads as the start of a new course.
        Assert.Equal("0", page.Value("hidStartOpnKey"))
        Assert.Equal("", page.Value("txtLMP"))
        Assert.False(page.IsChecked("chkSmoking"))
    End Sub

    <Fact>
    Public Sub HideColumnsLeavesOutTheOptionalRows()
        Dim site As New Site, path = Site.Query(Site.NewPatient(), 1, "15/12/2026")
        ' The same path and session, with Type=HIDECOLUMNS added.
        Dim full = site.SignIn(path), hidden = site.Open(path & "&Type=HIDECOLUMNS")
        For Each row In {"trMaturity", "trDoppler", "trEctopic", "trRatios", "trRiskIVD", "trCircumcision", "trOthers"}
            Assert.True(full.Has(row), row)
            Assert.False(hidden.Has(row), row)
        Next
        ' A scan field is still present, so the hidden page is not simply empty.
        Assert.True(hidden.Has("txtBPD"))
    End Sub

    <Theory>
    <InlineData("", "08/03/2027", "LMP cannot be blank.")>
    <InlineData("31/02/2026", "08/03/2027", "Select valid LMP")>
    <InlineData("01/06/2026", "", "Estimated due date cannot be blank.")>
    <InlineData("01/06/2026", "2027-03-08", "Select valid estimated due date")>
    Public Sub SaveRefusesAMissingOrInvalidDate(ByVal lmp As String, ByVal dueDate As String, ByVal warning As String)
        Dim site As New Site, path = Site.Query(Site.NewPatient(), 1, "15/12/2026")
        ' 31/02/2026 is no date, and 2027-03-08 is not dd/MM/yyyy.
        Dim answer = site.Save(site.SignIn(path), New Dictionary(Of String, String) From {{"txtLMP", lmp}, {"txtEstimated", dueDate}, {"txtGravida", "G1"}})
        Assert.Equal({"ShowError('Warning','" & warning & "')"}, answer.Calls("ShowError"))
        Assert.Equal("", site.Open(path).Value("txtGravida"))
    End Sub

    <Fact>
    Public Sub SaveStoresValidNotesAndReloadsTheForm()
        Dim site As New Site, path = Site.Query(Site.NewPatient(), 1, "15/12/2026")
        ' A non-numeric live-birth count must make the page report a failed save and store
        ' nothing.
        Dim refused = site.Save(site.SignIn(path), New Dictionary(Of String, String)(Dates) From {{"txtGravida", "G1"}, {"txtlivebirth", "two"}})
        Assert.Equal({"ShowError('Error','Failed to save!.')"}, refused.Calls("ShowError"))
        Assert.Equal("", site.Open(path).Value("txtGravida"))
        ' The refused page still holds the other values, so only the count changes.
        Dim answer = site.Save(refused, New Dictionary(Of String, String) From {{"txtlivebirth", "2"}})
        Assert.Equal({Saved}, answer.Calls("ShowError"))
        Assert.Equal("C", answer.Value("selCoursestatus"))
        ' A first save starts the course at its own consultation.
        Assert.Equal(answer.Value("hidOPNKey"), answer.Value("hidStartOpnKey"))
        Assert.Equal("G1", site.Open(path).Value("txtGravida"))
    End Sub

    <Fact>
    Public Sub AnUntickedTopicKeepsNoNote()
        Dim site As New Site, path = Site.Query(Site.NewPatient(), 1, "15/12/2026")
        ' Text is posted for an unticked topic; it must not be stored.
        site.Save(site.SignIn(path), New Dictionary(Of String, String)(Dates) From {{"txtSmoking", "posted anyway"}})
        Dim page = site.Open(path)
        Assert.False(page.IsChecked("chkSmoking"))
        Assert.True(page.IsDisabled("txtSmoking"))
        Assert.Equal("", page.Value("txtSmoking"))
    End Sub

    <Fact>
    Public Sub NewCourseBeforeTheDueDateIsStoredOnlyWhenConfirmed()
        Dim site As New Site, patient = Site.NewPatient(), firstVisit = Site.Query(patient, 1, "01/09/2026")
        site.Save(site.SignIn(firstVisit), Dates)
        Dim secondVisit = Site.Query(patient, 2, "15/12/2026")

        ' Visit 2, on 15/12/2026, falls before the due date of 08/03/2027. Asking for a new course
        ' must raise the NEW dialog and store nothing.
        Dim asked = site.Save(site.Open(secondVisit), New Dictionary(Of String, String)(Dates) From {{"selCoursestatus", "N"}})
        Assert.Equal({"ShowDialog('NEW')"}, asked.Calls("ShowDialog"))
        Assert.Empty(asked.Calls("ShowError"))
        Assert.Equal("", site.Open(secondVisit).Value("hidOPNKey"))

        ' Posting hidSaveflag "T" from the asked page is the confirmation.
        Dim confirmed = site.Save(asked, New Dictionary(Of String, String) From {{"hidSaveflag", "T"}})
        Assert.Equal({Saved}, confirmed.Calls("ShowError"))
        Dim page = site.Open(secondVisit)
        Assert.NotEqual("", page.Value("hidOPNKey"))
        Assert.Equal(page.Value("hidOPNKey"), page.Value("hidStartOpnKey"))
    End Sub

    <Fact>
    Public Sub ContinuingACourseAsksOnlyPastItsDueDate()
        Dim site As New Site, patient = Site.NewPatient(), firstVisit = Site.Query(patient, 1, "01/09/2026")
        site.Save(site.SignIn(firstVisit), Dates)
        Dim courseStart = site.Open(firstVisit).Value("hidOPNKey")

        ' 20/03/2027 is past the due date of 08/03/2027, so even continuing the course asks first.
        ' Visit 3, dated 15/12/2026, saves without asking and keeps visit 1 as its start.
        Dim pastDueDate = Site.Query(patient, 2, "20/03/2027")
        Dim asked = site.Save(site.Open(pastDueDate), Dates)
        Assert.Equal({"ShowDialog('CONTINUE')"}, asked.Calls("ShowDialog"))
        Assert.Equal("", site.Open(pastDueDate).Value("hidOPNKey"))

        Dim beforeDueDate = Site.Query(patient, 3, "15/12/2026")
        Assert.Equal({Saved}, site.Save(site.Open(beforeDueDate), Dates).Calls("ShowError"))
        Assert.Equal(courseStart, site.Open(beforeDueDate).Value("hidStartOpnKey"))
    End Sub

    <Fact>
    Public Sub PageMethodAnswersTheDueDate()
        Dim client As New HttpClient
        ' ASP.NET page methods answer JSON wrapped in "d"; text that is not dd/MM/yyyy gives null.
        Dim dueDate = Function(lmp As String) client.PostAsync(Site.Url & "/EMR/AntenatalNotes.aspx/GetEstimatedDuedate",
            New StringContent("{""LMP"":""" & lmp & """}", Text.Encoding.UTF8, "application/json")).Result.Content.ReadAsStringAsync().Result
        Assert.Equal("{""d"":""08/03/2027""}", dueDate("01/06/2026"))
        Assert.Equal("{""d"":null}", dueDate("2026-06-01"))
    End Sub

    <Fact>
    Public Sub WithoutSignInThePageGoesToSignInAndComesBack()
        Dim site As New Site, patient = Site.NewPatient(), path = Site.Query(patient, 1, "15/12/2026")
        ' Open follows the redirect, so Path is the sign-in page's, ReturnUrl included.
        Dim signIn = site.Open(path)
        Assert.StartsWith("/SignIn.aspx?ReturnUrl=", signIn.Path)
        ' Posting the user code to that path redirects back to the original page.
        Dim page = site.Post(signIn.Path, New Dictionary(Of String, String) From {{"UserCode", "NURSE7"}})
        Assert.Equal(path, page.Path)
        Assert.Equal({Saved}, site.Save(page, Dates).Calls("ShowError"))
        ' The signed-in user code must reach the op_consult row that the save creates.
        Assert.Equal("NURSE7", Database("SELECT user_code FROM op_consult WHERE patient_no = :'patient';", patient))
    End Sub

    ''' <summary>Asks the site's database (DB_PORT, started by run.sh), with :'patient' for the patient number.</summary>
    Private Shared Function Database(ByVal sql As String, ByVal patient As String) As String
        ' psql's -tA prints bare unaligned values, and -v patient lets :'patient' insert the
        ' number as a quoted literal.
        Dim start As New Diagnostics.ProcessStartInfo("psql") With {.RedirectStandardInput = True, .RedirectStandardOutput = True}
        ' The port falls back to 54329 when DB_PORT is unset.
        For Each argument In {"-h", "127.0.0.1", "-p", If(Environment.GetEnvironmentVariable("DB_PORT"), "54329"), "-U", "postgres", "-d", "emr", "-tA", "-v", "patient=" & patient}
            start.ArgumentList.Add(argument)
        Next
        Using psql = Diagnostics.Process.Start(start)
            ' Closing standard input after the query lets psql finish and exit.
            psql.StandardInput.WriteLine(sql)
            psql.StandardInput.Close()
            Return psql.StandardOutput.ReadToEnd().Trim()
        End Using
    End Function
End Class
