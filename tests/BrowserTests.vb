Imports System.IO
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.UI

''' <summary>
''' What a user does on the page, in headless Chromium (Debian's chromium and chromedriver).
''' </summary>
<Collection("Database")>
Public Class BrowserTests
    ''' <summary>
    ''' Opening the page without a session lands on the sign-in form. Its four fields are filled and
    ''' posted, the browser comes back to the page, and the method returns once the total box
    ''' exists.
    ''' </summary>
    Private Shared Function Browser(ByVal user As String) As ChromeDriver
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        ' A fresh temporary profile folder for each browser keeps one test's cookies and session
        ' away from another's.
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-quic", "--no-first-run", "--disable-background-networking",
            "--disable-component-update", "--disable-sync", "--user-data-dir=" & Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString()))
        ' Console messages are kept so the first test can check that no severe script error was
        ' logged.
        options.SetLoggingPreference(LogType.Browser, LogLevel.All)
        Dim driver As New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
        driver.Navigate().GoToUrl("http://127.0.0.1:8080/" & Site.Page)
        ' Field names and values alternate in this array, and the loop reads them two at a time.
        Dim fields As String() = {"UserCode", user, "UserName", "Test User", "HoCode", "TSTH", "StoreCounter", "TSTS"}
        For i As Integer = 0 To fields.Length - 1 Step 2
            driver.FindElement(By.Name(fields(i))).SendKeys(fields(i + 1))
        Next
        driver.FindElement(By.CssSelector("input[type=submit]")).Click()
        ' Matching ids by their ending copes with the prefix the server puts on control ids.
        WaitFor(driver, Function(d) d.FindElements(By.CssSelector("[id$=divtotal]")).Any())
        Return driver
    End Function

    Private Shared Sub WaitFor(ByVal driver As IWebDriver, ByVal condition As Func(Of IWebDriver, Boolean))
        Dim wait As New WebDriverWait(driver, TimeSpan.FromSeconds(15))
        ' Postbacks replace the page's elements while the condition is being polled, so stale
        ' references are retried instead of failing.
        wait.IgnoreExceptionTypes(GetType(StaleElementReferenceException))
        wait.Until(condition)
    End Sub

    Private Shared Function Docs(ByVal driver As IWebDriver) As String
        ' Joins the Doc# texts in list order, so a whole list compares as one string such as
        ' "TSTB1,TSTB2,TSTB3".
        Return String.Join(",", driver.FindElements(By.CssSelector("[id*=_SR_NO_]")).Select(Function(e) e.Text))
    End Function

    Private Shared Sub PickDate(ByVal driver As IWebDriver, ByVal suffix As String, ByVal isoDate As String)
        driver.FindElement(By.CssSelector("[id$=" & suffix & "]")).Click()
        ' Sets the date through the calendar box opened by the click and raises change. The test
        ' then expects ISO 2018-09-01 to show as 01/09/2018.
        CType(driver, IJavaScriptExecutor).ExecuteScript("var p = document.querySelector('#NewCalBox input'); p.value = arguments[0]; p.dispatchEvent(new Event('change'));", isoDate)
    End Sub

    <Fact>
    Public Sub SearchesFiltersViewsRemarksAndCancels()
        ' Gives TSTB the cancel right in module PS. The later cancel steps depend on it.
        TestData.Query("INSERT INTO user_menu_right VALUES ('TSTH', 'TSTB', 'PS', 'ALLOW_CANCEL_PENDING_REQUESTION')")
        Dim one As Integer = TestData.AddRequest("TSTS", #9/1/2018#, "TSTB1")
        ' Only the first request is high priority, so the High Priority box filters the list to
        ' TSTB1 alone.
        TestData.Query("UPDATE store_request SET srd_priority = 'H' WHERE src_slno = @p0", one)
        TestData.AddItem(one, "TSTI1", 10, 0)
        Dim two As Integer = TestData.AddRequest("TSTS", #9/2/2018#, "TSTB2")
        TestData.AddItem(two, "TSTI2", 5, 0)
        ' The third request has no items, so the TSTI2 item filter must drop it.
        TestData.AddRequest("TSTS", #9/3/2018#, "TSTB3")
        Using driver As ChromeDriver = Browser("TSTB")
            PickDate(driver, "txtFrmDate", "2018-09-01")
            PickDate(driver, "txtToDate", "2018-09-03")
            Assert.Equal("01/09/2018", driver.FindElement(By.CssSelector("[id$=txtFrmDate]")).GetAttribute("value"))
            driver.FindElement(By.CssSelector("[id$=btnShow]")).Click()
            WaitFor(driver, Function(d) Docs(d) = "TSTB1,TSTB2,TSTB3")

            ' Clicking a summary box filters the list in the browser and marks that box active.
            ' Clicking Total brings all three back.
            driver.FindElement(By.CssSelector(".SummaryMain .Hp")).Click()
            WaitFor(driver, Function(d) Docs(d) = "TSTB1" AndAlso d.FindElement(By.CssSelector(".SummaryNote.Hp")).GetAttribute("class").Contains("SummaryActive"))
            driver.FindElement(By.CssSelector(".SummaryMain .Total")).Click()
            WaitFor(driver, Function(d) Docs(d) = "TSTB1,TSTB2,TSTB3")

            driver.FindElement(By.CssSelector("[id$=txtItemSearch]")).SendKeys("TSTI2")
            driver.FindElement(By.CssSelector("[id$=btnShow]")).Click()
            WaitFor(driver, Function(d) Docs(d) = "TSTB2")
            driver.FindElement(By.CssSelector("[id$=txtItemSearch]")).Clear()
            driver.FindElement(By.CssSelector("[id$=btnShow]")).Click()
            WaitFor(driver, Function(d) Docs(d) = "TSTB1,TSTB2,TSTB3")

            ' The remarks button of request one opens a panel with its doc number, date and the
            ' item row: description, quantity 10 and remark.
            driver.FindElement(By.CssSelector(".btnrmrks[data-srslno='" & one & "']")).Click()
            WaitFor(driver, Function(d) d.FindElement(By.Id("divRemarks")).Displayed)
            Assert.Equal("TSTB1 01/09/2018", driver.FindElement(By.Id("spnRemarkDoc")).Text & " " & driver.FindElement(By.Id("spnRemarkDate")).Text)
            Assert.Equal("Test Paracetamol 10 urgent", driver.FindElement(By.CssSelector("#tblRemarks tbody tr")).Text)
            driver.FindElement(By.Id("btnCloseRemarks")).Click()
            Assert.False(driver.FindElement(By.Id("divRemarks")).Displayed)

            ' With nothing ticked, Close shows a warning. Its link dismisses the warning before
            ' two requests are ticked.
            driver.FindElement(By.Id("CloseButton")).Click()
            Assert.StartsWith("Warning", driver.FindElement(By.Id("divError")).Text)
            driver.FindElement(By.CssSelector("#divError a")).Click()
            driver.FindElement(By.CssSelector(".PR_check[data-alt='" & one & "']")).Click()
            driver.FindElement(By.CssSelector(".PR_check[data-alt='" & two & "']")).Click()
            driver.FindElement(By.Id("CloseButton")).Click()
            ' The prompt takes the cancel reason. Accepting it cancels both requests and the
            ' Cancelled count becomes 2.
            driver.SwitchTo().Alert().SendKeys("Not needed")
            driver.SwitchTo().Alert().Accept()
            WaitFor(driver, Function(d) d.FindElement(By.CssSelector("[id$=divCancelled]")).Text = "2")
            Assert.Equal(2, driver.FindElements(By.CssSelector("[title=Cancelled]")).Where(Function(e) e.Displayed).Count())
            Assert.Empty(driver.Manage().Logs.GetLog(LogType.Browser).Where(Function(entry) entry.Level = LogLevel.Severe))
        End Using
    End Sub

    <Fact>
    Public Sub HidesTheCancelButtonFromAUserWithoutTheRight()
        ' TSTB2 never receives a row in user_menu_right.
        Using driver As ChromeDriver = Browser("TSTB2")
            Assert.False(driver.FindElement(By.Id("CloseButton")).Displayed)
        End Using
    End Sub
End Class
