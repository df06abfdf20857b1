''' <summary>
''' The page's client script in a real browser: Debian's headless Chromium, driven through Debian's
''' chromedriver.
''' </summary>
Public Class BrowserTests
    <Fact>
    Public Sub SignedInUserPicksDatesTicksTopicsAndConfirmsANewCourse()
        ' The browser is the Chromium binary at /usr/bin/chromium.
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        ' The flags run Chromium headless and switch off its background network, component updates
        ' and sync.
        options.AddArguments("--headless", "--window-size=1400,4000", "--no-sandbox", "--disable-gpu", "--disable-quic", "--no-first-run",
                             "--disable-background-networking", "--disable-component-update", "--disable-sync")
        Using browser As New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
            Dim wait As New WebDriverWait(browser, TimeSpan.FromSeconds(10))
            Dim today = Date.Today, patient = Site.NewPatient()
            ' Without a session, the page sends the browser to the sign-in form.
            browser.Navigate().GoToUrl(Site.Url & Site.Query(patient, 1, today.ToString("dd/MM/yyyy")))
            browser.FindElement(By.Id("UserCode")).SendKeys("U01")
            browser.FindElement(By.Id("btSignIn")).Click()

            For Each field In {"txtLMP", "txtphyexmdate", "txtDate", "txtpelvic", "txtEstimated", "txtUS", "txtRevised"}
                ' jQuery UI adds hasDatepicker when it binds a date field, so the page script has
                ' finished on all seven fields.
                wait.Until(Function(b) b.FindElement(By.Id(field)).GetAttribute("class").Contains("hasDatepicker"))
            Next
            ' A topic's text box stays disabled until its box is ticked.
            Assert.False(browser.FindElement(By.Id("txtSmoking")).Enabled)
            browser.FindElement(By.Id("chkSmoking")).Click()
            Assert.True(browser.FindElement(By.Id("txtSmoking")).Enabled)
            browser.FindElement(By.Id("txtSmoking")).SendKeys("Stopped")

            browser.FindElement(By.Id("btSave")).Click()
            ' Saving with no LMP is refused with a warning dialog.
            Assert.Equal("Warning: LMP cannot be blank.", AnswerDialog(wait, "OK"))

            browser.FindElement(By.Id("txtLMP")).Click()
            ' This picks day 1 of the month shown by the datepicker.
            wait.Until(Function(b) b.FindElement(By.CssSelector("#ui-datepicker-div a[data-date='1']"))).Click()
            Dim lmp As New Date(today.Year, today.Month, 1)
            ' The page script fills in the due date 280 days after the LMP. For example, an LMP of
            ' 01/12/2026 gives 07/09/2027.
            wait.Until(Function(b) b.FindElement(By.Id("txtEstimated")).GetAttribute("value") = lmp.AddDays(280).ToString("dd/MM/yyyy"))
            browser.FindElement(By.Id("btSave")).Click()
            Assert.Equal("Info: Data Saved Successfully", AnswerDialog(wait, "OK"))

            browser.Navigate().GoToUrl(Site.Url & Site.Query(patient, 2, today.ToString("dd/MM/yyyy")))
            Assert.Equal("C", browser.FindElement(By.Id("selCoursestatus")).GetAttribute("value"))
            ' Choosing a new course on visit 2, before the due date, must ask for confirmation
            ' first.
            browser.FindElement(By.CssSelector("#selCoursestatus option[value='N']")).Click()
            browser.FindElement(By.Id("btSave")).Click()
            Assert.EndsWith("Do you want to create new course?", AnswerDialog(wait, "Yes"))
            Assert.Equal("Info: Data Saved Successfully", AnswerDialog(wait, "OK"))
        End Using
    End Sub

    ''' <summary>Waits for the page's dialog, answers it with the button named and returns "title: text".</summary>
    Private Shared Function AnswerDialog(ByVal wait As WebDriverWait, ByVal button As String) As String
        ' The wait returns the first dialog on display and retries while there is none.
        Dim dialog = wait.Until(Function(b) b.FindElements(By.CssSelector(".ui-dialog")).FirstOrDefault(Function(d) d.Displayed))
        Dim text = dialog.FindElement(By.CssSelector(".ui-dialog-title")).Text & ": " & dialog.FindElement(By.CssSelector(".ui-dialog-content")).Text
        dialog.FindElements(By.CssSelector(".ui-dialog-buttonpane button")).First(Function(b) b.Text = button).Click()
        ' The wait holds until every dialog has left the page, so the next dialog found is a new
        ' one.
        wait.Until(Function(b) b.FindElements(By.CssSelector(".ui-dialog")).Count = 0)
        Return text
    End Function
End Class
