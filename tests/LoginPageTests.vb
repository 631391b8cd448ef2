' What PP/Login.aspx offers its users, run against the site that `./site.sh test` starts with tests/data.sql loaded.
' One class: its tests run one after another, and each that stores something uses a patient of its own.
Public Class LoginPageTests
    ''' <summary>
    ''' Both the add-insurance path (divinsmsg) and the select-insurance path (divinsuredmsg) show
    ''' this exact text after a store.
    ''' </summary>
    Private Const AddInsuranceSaved As String = "Insurance Updated Successfully"

    ''' <summary>
    ''' Each call starts a new browser with its own cookies, so every login is a fresh session. It
    ''' then posts btnLogin with both text fields filled.
    ''' </summary>
    Private Shared Function LoggedIn(ByVal user As String, ByVal password As String) As PortalBrowser
        Return New PortalBrowser().Open().PostBack("btnLogin", "txtUserName", user, "txtPassword", password)
    End Function

    Private Shared Function Sql(ByVal query As String) As String
        ' -N drops the column header and -B prints tab-separated rows. A query that returns one
        ' value therefore gives just that value once trimmed.
        Dim mariadb = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mariadb", {"-N", "-B", "portal", "-e", query}) With {.RedirectStandardOutput = True})
        Dim output = mariadb.StandardOutput.ReadToEnd()
        ' All output is read before waiting, so a full output pipe cannot keep the client from
        ' exiting.
        mariadb.WaitForExit()
        Return output.Trim()
    End Function

    <Fact>
    Public Sub OpeningThePageShowsTheHospitalIntroductionSlideSettingAndInsurers()
        Dim page = New PortalBrowser().Open()
        Assert.Matches("<title>\s*St\. Luke General Hospital - Online Portal \s*</title>", page.Html)
        Assert.Contains("<h3>Welcome to our Online Portal</h3>", page.Html)
        Assert.Contains("id=""hdSlideAnimation"" type=""hidden"" value=""1""", page.Html)
        Assert.Contains("var slideAnimation = '1';", page.Html)
        ' The placeholder "0" comes first and is selected. The companies follow, ordered by
        ' description.
        Assert.Matches("<option selected=""selected"" value=""0"">--Select Insurance--</option>\s*<option value=""AXA"">Axa Gulf</option>\s*<option value=""DAM"">Daman Health</option>", page.Html)
        Using client As New HttpClient()
            ' The page's script file must also be served from the site.
            Assert.Contains("jQuery", client.GetStringAsync(PortalBrowser.Site & "/PP/js/jquery.min.js").Result)
        End Using
    End Sub

    <Fact>
    Public Sub AnInsuredPatientLogsInToThePopupAndTheListOfTheirInsurances()
        Dim page = LoggedIn("amina", "Secret-1")
        ' A null RedirectedTo means the postback left the user on the page, which now shows the
        ' insured patient's list instead of the login box.
        Assert.Null(page.RedirectedTo)
        Assert.Contains("id=""divinsPatient""", page.Html)
        Assert.DoesNotContain("id=""LoginDiv""", page.Html)
        ' The lazy match ties the hidden slno value 1 to the Axa Gulf row, which comes before the
        ' Daman row.
        Assert.Matches("Axa Gulf[\s\S]*?hidpucslno[^>]*value=""1""[\s\S]*Axa Gold Network[\s\S]*Daman Health[\s\S]*Daman Inpatient Network", page.Html)
    End Sub

    <Fact>
    Public Sub APatientWithoutInsuranceLogsInByMobileNumberToPatientHome()
        Assert.Equal("/PP/PatientHome.aspx", LoggedIn("0501110002", "Secret-2").RedirectedTo)
    End Sub

    <Fact>
    Public Sub TheSupervisorGoesToPatientHomeThoughInsured()
        Assert.Equal("/PP/PatientHome.aspx", LoggedIn("supervisor", "Secret-3").RedirectedTo)
    End Sub

    <Fact>
    Public Sub LoginRefusesAMissingUserNameAMissingPasswordAndAWrongPassword()
        Assert.Equal("Enter User Name / Mobile Number", LoggedIn(" ", "Secret-1").Text("divMessage"))
        Assert.Equal("Enter Password", LoggedIn("amina", "").Text("divMessage"))
        Dim wrong = LoggedIn("amina", "secret-1")
        Assert.Equal("Invalid User Name / Mobile Number or Password", wrong.Text("divMessage"))
        Assert.Contains("id=""LoginDiv""", wrong.Html)
    End Sub

    <Fact>
    Public Sub LogoutEndsTheSessionAndSendsTheTopWindowToLogin()
        ' The same browser opens the logout query, so the session that ends is the one that logged
        ' in.
        Dim page = LoggedIn("layla", "Secret-4").Open("?Logout=1")
        Assert.Contains("window.top.location.href='login.aspx'", page.Scripts)
        ' After logout the save must store nothing for user 4. This is checked in the database,
        ' not only on the page.
        page.Open().PostBack("ddlinsurance", "ddlinsurance", "AXA").PostBack("ddlnetwork", "ddlnetwork", "AXA-GOLD").PostBack("btnsaveins")
        Assert.NotEqual(AddInsuranceSaved, page.Text("divinsmsg"))
        Assert.Equal("0", Sql("SELECT COUNT(*) FROM portal_user_insurance WHERE PUN_SLNO = 4 AND PPC_CODE = 'AXA-GOLD'"))
    End Sub

    <Fact>
    Public Sub APatientChoosesOneInsuranceAndFindsItTickedNextTime()
        ' Posting "on" for the second repeater row's box (ctl02) ticks that box alone.
        Dim page = LoggedIn("amina", "Secret-1").PostBack("btSave", "rptinsurance$ctl02$chkRoWSelect", "on")
        Assert.Equal(AddInsuranceSaved, page.Text("divinsuredmsg"))
        Assert.Contains("$('#divinsuredmsg').show();", page.Scripts)
        Assert.Contains("hideIns();", page.Scripts)
        Dim again = LoggedIn("amina", "Secret-1")
        ' On a new login only the second row is ticked, which shows that the choice was stored.
        Assert.True(again.IsChecked("rptinsurance_ctl02_chkRoWSelect_1"))
        Assert.False(again.IsChecked("rptinsurance_ctl01_chkRoWSelect_0"))
    End Sub

    <Fact>
    Public Sub SavingTheListWithNothingTickedAsksForAnInsurance()
        ' Nothing removes both boxes from the form, as a browser would for unticked boxes.
        Assert.Equal("Select any insurance", LoggedIn("amina", "Secret-1").PostBack("btSave",
            "rptinsurance$ctl01$chkRoWSelect", Nothing, "rptinsurance$ctl02$chkRoWSelect", Nothing).Text("divinsuredmsg"))
    End Sub

    <Fact>
    Public Sub APatientAddsAnInsuranceOfTheChosenCompanyUnderThePortalsUserCode()
        Dim page = LoggedIn("layla", "Secret-4").PostBack("ddlinsurance", "ddlinsurance", "AXA")
        Assert.Equal("Choose the network printed on your insurance card.", page.Text("divinsmsg"))
        Assert.Contains("addIns();", page.Scripts)
        Assert.Contains("ShowINSConfirmation();", page.Scripts)
        ' The network list holds the "0" placeholder followed by only the AXA policies, in the
        ' order they are rendered.
        Assert.Equal({"0", "AXA-GOLD", "AXA-OP"}, Regex.Matches(Regex.Match(page.Html, "<select name=""ddlnetwork"".*?</select>", RegexOptions.Singleline).Value, "value=""([^""]*)""").Select(Function(m) m.Groups(1).Value))
        page.PostBack("ddlnetwork", "ddlnetwork", "AXA-OP").PostBack("btnsaveins")
        Assert.Equal(AddInsuranceSaved, page.Text("divinsmsg"))
        Assert.Contains("NonInsPatient();", page.Scripts)
        ' The stored row carries WEB02 as its US_CODE.
        Assert.Equal("WEB02", Sql("SELECT US_CODE FROM portal_user_insurance WHERE PUN_SLNO = 4 AND PPC_CODE = 'AXA-OP'"))
        Assert.Contains("Axa Outpatient Network", LoggedIn("layla", "Secret-4").Html)
    End Sub

    <Fact>
    Public Sub AddingAnInsuranceAsksForTheCompanyThenTheNetwork()
        ' A save with no company chosen asks for the company. A save with a company but the "0"
        ' network asks for the network.
        Dim page = LoggedIn("layla", "Secret-4").PostBack("btnsaveins")
        Assert.Equal("Please select any insurance", page.Text("divinsmsg"))
        page.PostBack("ddlinsurance", "ddlinsurance", "DAM").PostBack("btnsaveins")
        Assert.Equal("Please select any network", page.Text("divinsmsg"))
        Assert.Contains("addIns(); ShowINSConfirmation();", page.Scripts)
    End Sub

    <Fact>
    Public Sub ChoosingANetworkTicksOutAndInPatientAsThePolicyAllows()
        ' No login is needed. An anonymous session can post both lists and get the ticks for
        ' AXA-OP.
        Dim page = New PortalBrowser().Open().PostBack("ddlinsurance", "ddlinsurance", "AXA").PostBack("ddlnetwork", "ddlnetwork", "AXA-OP")
        Assert.True(page.IsChecked("chkop"))
        Assert.False(page.IsChecked("chkip"))
        ' Choosing the placeholder again clears the out-patient tick.
        page.PostBack("ddlnetwork", "ddlnetwork", "0")
        Assert.False(page.IsChecked("chkop"))
    End Sub

    <Fact>
    Public Sub InsuranceNotOnTheListShowsThePortalsInsuranceMessage()
        ' Ticking chkmsg alone shows the stored message and opens the add-insurance confirmation.
        Dim page = New PortalBrowser().Open().PostBack("chkmsg", "chkmsg", "on")
        Assert.Equal("Please bring your insurance card to the reception desk.", page.Text("divinsmsg"))
        Assert.Contains("ShowINSConfirmation();", page.Scripts)
        Assert.Contains("addIns();", page.Scripts)
    End Sub

    <Fact>
    Public Sub TheClosesLeadToPatientHomeAndTheHiddenOneBackToTheList()
        ' Each close uses a new login, so a redirect from one step cannot affect the next.
        Assert.Equal("/PP/PatientHome.aspx", LoggedIn("amina", "Secret-1").PostBack("btnClose").RedirectedTo)
        Assert.Equal("/PP/PatientHome.aspx", LoggedIn("amina", "Secret-1").PostBack("btnInsClose").RedirectedTo)
        Assert.Contains("hideIns();", LoggedIn("amina", "Secret-1").PostBack("btnfrominsured").Scripts)
    End Sub

    <Fact>
    Public Sub AnExceptionInAButtonHandlerIsWrittenToTheLogFile()
        ' Climbs four folders up from the test output directory to the site's source tree, where
        ' the test reads the log.
        Dim log = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "../../../../src/App_Data/Logs/PortalError.log"))
        ' A missing file counts as length 0. Only the text appended after this offset is checked.
        Dim before = If(File.Exists(log), File.ReadAllText(log).Length, 0)
        LoggedIn("nobody", "nothing")
        Dim added = File.ReadAllText(log).Substring(before)
        ' The new entry has to start with a timestamp and name the handler, the exception message
        ' and the page path.
        Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d Method : btnLogin_ServerClick , Exception: Invalid User Name / Mobile Number or Password Exception Path : /PP/Login.aspx", added)
    End Sub
End Class
