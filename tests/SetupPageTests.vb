' Loads /setup/default.aspx from the site that ./test starts, in headless Chromium.
Public Class SetupPageTests
    Implements IDisposable

    ''' <summary>
    ''' When PORT is set it chooses the port; otherwise the site is expected on 8080 of the loopback
    ''' address.
    ''' </summary>
    Private ReadOnly Site As String = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("PORT"), "8080")
    Private ReadOnly Browser As ChromeDriver

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so every test starts
    ''' with a fresh browser already on the setup page.
    ''' </summary>
    Public Sub New()
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-background-networking", "--window-size=1200,800")
        Browser = New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
        Browser.Navigate().GoToUrl(Site & "/setup/default.aspx")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Browser.Quit()
    End Sub

    Private Sub WaitFor(condition As String)
        ' condition is a JavaScript expression that is evaluated repeatedly until it is truthy;
        ' WebDriverWait throws if that takes longer than 30 seconds.
        Call New WebDriverWait(Browser, TimeSpan.FromSeconds(30)).Until(Function(driver) CBool(Browser.ExecuteScript("return " & condition)))
    End Sub

    <Fact>
    Public Sub PageLoadSendsTheShellFrameToTheShellPageAndEveryReferenceIsServed()
        ' Waiting for the shell page to finish loading in the frame ensures that the text read
        ' next comes from that page.
        WaitFor("frames['shell_frame'].location.pathname == '/setup/defaultshell.aspx' && frames['shell_frame'].document.readyState == 'complete'")
        Assert.Contains("setup navigation shell", CStr(Browser.ExecuteScript("return frames['shell_frame'].document.body.textContent")))
        Assert.Equal("Navigation - Setup", Browser.FindElement(By.Id("NavTitle")).Text)
        Assert.Equal(Site & "/", Browser.FindElement(By.CssSelector("#header a")).GetAttribute("href"))
        ' Fetches every stylesheet, script and image that the page references. ExecuteAsyncScript
        ' passes its completion callback as the last argument, so then(arguments[0]) returns the
        ' array of HTTP statuses.
        Dim statuses = Browser.ExecuteAsyncScript("Promise.all([].map.call(document.querySelectorAll('link[href], script[src], img[src]'), " &
            "function (e) { return fetch(e.href || e.src).then(function (r) { return r.status; }); })).then(arguments[0]);")
        ' The statuses come back as Long, so 200L is needed for the types to match. A page with no
        ' such references would pass.
        Assert.All(CType(statuses, IEnumerable(Of Object)), Sub(status) Assert.Equal(200L, status))
    End Sub

    <Fact>
    Public Sub OpenMyRadWindowShowsTheUrlInACentredModalWindowOfThatSize()
        Browser.ExecuteScript("openMyRadWindow('/setup/defaultshell.aspx', 500, 300)")
        ' The expression 2*left + width - innerWidth is zero only when the left and right gaps are
        ' equal. For example, a window 500 wide in a viewport 1200 wide sits centred at left 350,
        ' and 700+500-1200 gives 0.
        Dim box = Browser.ExecuteScript("var r = document.querySelector('.RadWindow_Metro').getBoundingClientRect(); " &
            "return [r.width, r.height, 2 * r.left + r.width - innerWidth, 2 * r.top + r.height - innerHeight]")
        Assert.Equal(New Object() {500L, 300L, 0L, 0L}, CType(box, IEnumerable(Of Object)))
        Assert.True(Browser.FindElement(By.ClassName("TelerikModalOverlay")).Displayed)
        ' This wait checks that the window's iframe, named HelpWindow, loads the URL that was
        ' passed in.
        WaitFor("frames['HelpWindow'].location.pathname == '/setup/defaultshell.aspx'")
    End Sub

    <Fact>
    Public Sub DraggingTheTitleBarMovesTheWindowAndWindowDragStartKeepsTheIframesShown()
        Browser.ExecuteScript("openMyRadWindow('/setup/defaultshell.aspx', 500, 300)")
        Dim titleBar = Browser.FindElement(By.CssSelector(".RadWindow_Metro > div"))
        Dim before = titleBar.Location
        ' The mouse button is held down without being released, so the iframes' visibility can be
        ' checked while the drag is still in progress.
        Call New Actions(Browser).ClickAndHold(titleBar).MoveByOffset(60, 40).Perform()
        ' Zero hidden iframes requires _hideIframes to be false when the pointerdown handler runs,
        ' because otherwise that handler hides every iframe on the page.
        Assert.Equal(0L, Browser.ExecuteScript("return [].filter.call(document.getElementsByTagName('iframe'), " &
            "function (f) { return getComputedStyle(f).visibility == 'hidden'; }).length"))
        Call New Actions(Browser).Release().Perform()
        ' The title bar moves by exactly the pointer offset because the move handler keeps the
        ' grab point's distance from the window's corner.
        Assert.Equal(New Drawing.Point(before.X + 60, before.Y + 40), titleBar.Location)
    End Sub
End Class
