Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.UI
Imports Xunit

''' <summary>The master page's scripts in Debian's Chromium: title, menu click, date picker, logout.</summary>
Public Class BrowserTests
    <Fact>
    Public Sub SignedInUserReadsTheTitleOpensAMenuItemPicksADateAndLogsOut()
        ' Uses the system Chromium and chromedriver under /usr/bin. The switches run it headless
        ' without a sandbox and stop background traffic and updates during the test.
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-quic", "--no-first-run",
                             "--disable-background-networking", "--disable-component-update", "--disable-sync")
        Using driver As New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
            Dim wait As New WebDriverWait(driver, TimeSpan.FromSeconds(20))
            ' Signing in as U1 on the stub page ends on the home page, which is recognised by its
            ' title.
            driver.Navigate().GoToUrl(BaseUrl & SignInPath)
            driver.FindElement(By.Id("txtUserCode")).SendKeys("U1")
            driver.FindElement(By.Id("btnSignIn")).Click()
            wait.Until(Function(d) d.Title = "Insurance Management - Home")

            ' Opening the second accordion group shows the item whose element id is its menu id,
            ' 3. Clicking it loads the claims view with that item's query string.
            driver.FindElement(By.CssSelector("label[for='ac-2']")).Click()
            driver.FindElement(By.Id("3")).Click()
            wait.Until(Function(d) d.Url.EndsWith("/Insurance/Home.aspx?view=claims&Nsubmenuid=3&Submenuid=2&Module=IN"))

            wait.Until(Function(d) d.FindElement(By.Id("txtFDate")).Displayed)
            driver.FindElement(By.Id("txtFDate")).Click()
            ' The test clicks the first day link in the picker, then expects day 01 with a full
            ' month name and a four-digit year.
            wait.Until(Function(d) d.FindElement(By.Id("ui-datepicker-div")).Displayed)
            driver.FindElement(By.CssSelector("#ui-datepicker-div a.ui-state-default")).Click()
            Assert.Matches("^01 [A-Z][a-z]+ \d{4}$", driver.FindElement(By.Id("txtFDate")).GetAttribute("value"))

            ' Logout ends the session, and the browser lands back on the sign-in path.
            driver.FindElement(By.Id("btnLogout")).Click()
            wait.Until(Function(d) d.Url.EndsWith(SignInPath))
        End Using
    End Sub
End Class
