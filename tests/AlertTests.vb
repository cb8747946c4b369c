''' <summary>
''' Tests the alert pages end to end against a server started once by the Server fixture: each test
''' sets an alert through alert-example.aspx, then reads or posts back alert.aspx. The single
''' HttpClient carries the session cookie between requests, so an alert set by one request is
''' visible to the next. The tests check that an alert shows only once, survives a postback, and
''' sits in a head that carries the site styling. A headless Chromium then checks that the close
''' button hides the popup frame.
''' </summary>
Public Class AlertTests
    Implements IClassFixture(Of Server)

    Private ReadOnly Url As String
    Private ReadOnly Client As New HttpClient() ' keeps the session cookie, as a browser does

    Public Sub New(server As Server)
        Url = server.Url
    End Sub

    Private Function GetPage(page As String) As String
        Return Client.GetStringAsync(Url & page).Result
    End Function

    ' Posts the page's form back with its hidden fields and the given name, value pairs.
    Private Function PostBack(page As String, html As String, ParamArray fields As String()) As String
        Dim form As New Dictionary(Of String, String)
        ' The pattern needs the attribute order type, name, id, value. Values are HTML-decoded
        ' here because FormUrlEncodedContent encodes them again.
        For Each field As Match In Regex.Matches(html, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]+"" value=""([^""]*)""")
            form(field.Groups(1).Value) = WebUtility.HtmlDecode(field.Groups(2).Value)
        Next
        ' The arguments come in name, value pairs. A pair overrides any hidden field of the same
        ' name.
        For i = 0 To fields.Length - 1 Step 2
            form(fields(i)) = fields(i + 1)
        Next
        ' EnsureSuccessStatusCode makes an error response fail the test instead of returning its
        ' HTML.
        Return Client.PostAsync(Url & page, New FormUrlEncodedContent(form)).Result.EnsureSuccessStatusCode().Content.ReadAsStringAsync().Result
    End Function

    Private Sub ShowAlert(text As String)
        PostBack("alert-example.aspx", GetPage("alert-example.aspx"), "AlertText", text, "ShowButton", "Show alert")
    End Sub

    Private Shared Function Label(text As String) As String
        Return $"<span id=""AlertLabel"">{text}</span>"
    End Function

    <Fact>
    Public Sub ShowsTheAlertOnce()
        ' The first read shows the message and the second shows an empty label, so reading the
        ' page consumes the alert.
        For Each message In {"Disk almost full", "Password expired"}
            ShowAlert(message)
            Assert.Contains(Label(message), GetPage("alert.aspx"))
            Assert.Contains(Label(""), GetPage("alert.aspx"))
        Next
    End Sub

    <Fact>
    Public Sub KeepsTheAlertThroughAPostback()
        ShowAlert("Vault locked")
        ' Posting __EVENTTARGET as CloseButton posts back as that control would, and the response
        ' must still hold the text.
        Assert.Contains(Label("Vault locked"), PostBack("alert.aspx", GetPage("alert.aspx"), "__EVENTTARGET", "CloseButton"))
    End Sub

    <Fact>
    Public Sub HeadCarriesTheSiteStylingAfterTheStylesheet()
        Dim style = "<style type=""text/css"">body { font-family: Verdana, sans-serif; font-size: 12px; }</style>"
        ' [^<]* passes over the rest of the stylesheet link tag, so the style element must come
        ' after it and before </head>.
        Assert.Matches("stylesheet-8000\.css[^<]*>[\s\S]*" & Regex.Escape(style) & "[\s\S]*</head>", GetPage("alert.aspx"))
        For Each resource In {"App_Themes/stylesheet-8000.css", "images/black-error-16.png"}
            Assert.Equal(HttpStatusCode.OK, Client.GetAsync(Url & resource).Result.StatusCode)
        Next
    End Sub

    <Fact>
    Public Sub CloseHidesThePopup()
        Dim options As New ChromeOptions() With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--no-first-run", "--disable-background-networking", "--disable-component-update", "--disable-sync")
        Using driver As New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
            ' The implicit wait lets FindElement keep retrying while the postback reloads the
            ' page.
            driver.Manage().Timeouts().ImplicitWait = TimeSpan.FromSeconds(10)
            driver.Navigate().GoToUrl(Url & "alert-example.aspx")
            driver.FindElement(By.Id("AlertText")).SendKeys("Backup failed")
            driver.FindElement(By.Id("ShowButton")).Click()
            Dim popup = driver.FindElement(By.Id("popup"))
            ' The label and the close button are inside the popup frame. The frame element itself
            ' is checked from the outer document once the driver switches back.
            driver.SwitchTo().Frame(popup)
            Assert.Equal("Backup failed", driver.FindElement(By.Id("AlertLabel")).Text)
            driver.FindElement(By.Id("CloseButton")).Click()
            driver.SwitchTo().DefaultContent()
            Assert.False(popup.Displayed)
        End Using
    End Sub

End Class
