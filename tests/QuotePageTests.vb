' The Request a Quote page, over HTTP through the site that host/start serves.
Public Class QuotePageTests

    <Fact>
    Public Sub OpeningShowsTheFormWithTheSiteSettings()
        Dim page = QuotePage.Open()
        Dim options = page.Element("LicenseType").SelectNodes(".//option")
        ' The options are compared in order. The chosen type defaults to the first one because the
        ' stub's SelectedIndex falls back to 0 while view state holds nothing.
        Assert.Equal({"Passwordstate Client Access Licenses", "High Availability Module", "Password Reset Portal", "Remote Site Locations"}, options.Select(Function(o) o.InnerText))
        Assert.Equal("Passwordstate Client Access Licenses", page.ChosenType)
        Assert.Equal("", page.Value("NoLicenses"))
        Assert.False(page.Disabled("NoLicenses"))
        Assert.Equal("Upgrade to Enterprise License", page.Html.DocumentNode.SelectSingleNode("//label[@for='UpgradeEnterprise_0']").InnerText)
        Assert.Equal("Email Request for Quote", page.Element("BuyLicensesButton").InnerText)
        Assert.Equal("Close", page.Element("CloseButton").InnerText)
        ' Contains rather than Equal, because the head holds more than the styling. The expected
        ' value comes from src/web.config, so the test and the site must share that file.
        Assert.Contains(QuotePage.Setting("CSSStyling"), page.Html.DocumentNode.SelectSingleNode("//head").InnerHtml)
        Assert.Equal(QuotePage.Setting("RegistrationName"), page.Value("RegistrationName"))
    End Sub

    <Fact>
    Public Sub ChoosingHighAvailabilityLocksTheQuantityUntilAnotherTypeIsChosen()
        ' Choose posts the option's index with __EVENTTARGET set to LicenseType. The stub's
        ' LoadPostData only accepts an index that differs from the current one, and only then is
        ' SelectedIndexChanged raised.
        Dim page = QuotePage.Open().Choose("High Availability Module")
        Assert.Equal("Not Applicable", page.Value("NoLicenses"))
        Assert.True(page.Disabled("NoLicenses"))
        ' The checkbox is found by its id UpgradeEnterprise_0, while Tick posts its name
        ' UpgradeEnterprise$0.
        Assert.True(page.Disabled("UpgradeEnterprise_0"))

        ' PostBack skips disabled inputs, so the locked NoLicenses is not posted. Clearing and
        ' enabling it has to come from the page's handler, not from posted data.
        page = page.Choose("Password Reset Portal")
        Assert.Equal("Password Reset Portal", page.ChosenType)
        Assert.Equal("", page.Value("NoLicenses"))
        Assert.False(page.Disabled("NoLicenses"))
        Assert.False(page.Disabled("UpgradeEnterprise_0"))
    End Sub

    <Fact>
    Public Sub TickingUpgradeToEnterpriseLocksTheQuantityUntilUnticked()
        ' Tick(True) posts "True" under the checkbox's name. Tick(False) drops the field, as a
        ' browser does for an unticked box.
        Dim page = QuotePage.Open().Choose("Remote Site Locations").Tick(True)
        Assert.Equal("Enterprise Upgrade", page.Value("NoLicenses"))
        Assert.True(page.Disabled("NoLicenses"))
        Assert.Equal("Remote Site Locations", page.ChosenType)

        page = page.Tick(False)
        Assert.Equal("", page.Value("NoLicenses"))
        Assert.False(page.Disabled("NoLicenses"))
    End Sub

    ' A postback that changes no choice (Close outside a popup) runs no handler and keeps what was typed.
    <Fact>
    Public Sub APostbackThatChangesNoChoiceKeepsWhatWasTyped()
        ' The combo index stays unchanged, so LoadPostData returns False and no
        ' SelectedIndexChanged is raised. "5" and "Edited Name" survive only through the posted
        ' fields.
        Dim page = QuotePage.Open().Choose("Password Reset Portal").PostBack("CloseButton", "NoLicenses", "5", "RegistrationName", "Edited Name")
        Assert.Equal("Password Reset Portal", page.ChosenType)
        Assert.Equal("5", page.Value("NoLicenses"))
        Assert.Equal("Edited Name", page.Value("RegistrationName"))
    End Sub

    <Fact>
    Public Sub TheLinksScriptsFindTheChosenTypeAndCloseTheWindow()
        Dim page = QuotePage.Open().Choose("Password Reset Portal")
        Dim script = page.Html.DocumentNode.SelectSingleNode("//head/script[contains(., 'constructEmail')]").InnerText
        ' constructEmail() reads $('#scope').find("#combo input.rcbInput"), #NoLicenses and #RegistrationName.
        Dim lookup = Text.RegularExpressions.Regex.Match(script, "type: \$\('#(\w+)'\)\.find\(""#(\w+) input\.rcbInput""\)")
        Assert.True(lookup.Success, script)
        ' The null-conditionals turn a missing scope or combo element into a failed Equal instead
        ' of an exception.
        Dim typeInput = page.Element(lookup.Groups(1).Value)?.SelectSingleNode($".//*[@id='{lookup.Groups(2).Value}']//input[@class='rcbInput']")
        Assert.Equal("Password Reset Portal", typeInput?.GetAttributeValue("value", ""))
        Assert.Contains("licenses: $('#NoLicenses').val()", script)
        Assert.Equal("input", page.Element("NoLicenses").Name)
        Assert.Contains("name: $('#RegistrationName').val()", script)
        Assert.Equal("input", page.Element("RegistrationName").Name)
        ' The trailing return false cancels the button's own submit, so the browser navigates to
        ' the address from constructEmail instead of posting back.
        Assert.Equal("location.href=constructEmail(); return false;", page.Element("BuyLicensesButton").GetAttributeValue("onclick", ""))

        ' The pattern allows any whitespace between the opening brace and window.close.
        Assert.Matches("function Close_Window\(\) {\s*window.close\(\);", script)
        Assert.StartsWith("Close_Window()", page.Element("CloseButton").GetAttributeValue("onclick", ""))
    End Sub

End Class
