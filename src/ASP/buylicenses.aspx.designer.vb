Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Public Class admin_licenses_buylicenses_aspx
    Inherits Global.admin_licenses_buylicenses

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/licenses/buylicenses.aspx"
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    Private Function BuildHtmlOpening() As LiteralControl
        Dim opening As New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
        Return opening
    End Function

    Private Function BuildStylesheetLink() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "~/App_Themes/stylesheet-8000.css"
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    Private Function BuildScriptIncludes() As LiteralControl
        Dim includes As New LiteralControl(vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/jquery-1.12.4.min.js""></script>" & vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/cs_library-8692.min.js""></script>" & vbCrLf & "    ")
        Return includes
    End Function

    Private Function BuildTitle() As HtmlTitle
        Dim pageTitle As New HtmlTitle()
        Return pageTitle
    End Function

    Private Function BuildLitHead() As Literal
        Dim headLiteral As New Literal()
        litHead = headLiteral
        headLiteral.ID = "litHead"
        Return headLiteral
    End Function

    Private Function BuildRadCodeBlock1() As Telerik.Web.UI.RadCodeBlock
        Dim codeBlock As New Telerik.Web.UI.RadCodeBlock()
        RadCodeBlock1 = codeBlock
        codeBlock.ID = "RadCodeBlock1"
        codeBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf RenderRadCodeBlock1))
        Return codeBlock
    End Function

    Private Sub RenderRadCodeBlock1(writer As HtmlTextWriter, parameterContainer As Control)
        writer.Write(vbCrLf & "        <script type=""text/javascript"">" & vbCrLf & vbCrLf & vbCrLf &
            "            function constructEmail()" & vbCrLf &
            "            {" & vbCrLf &
            "                var params = {" & vbCrLf &
            "                    type: $('#form1').find(""#")
        writer.Write(LicenseType.ClientID)
        writer.Write(" input.rcbInput"").val()," & vbCrLf &
            "                    licenses: $('#NoLicenses').val()," & vbCrLf &
            "                    name: $('#RegistrationName').val()" & vbCrLf &
            "                };" & vbCrLf &
            "                return 'mailto:sales@examplesoftware.example?subject=Passwordstate - additional licenses&body=Pleaase provide a quote for the following ' + params.type + ' licenses with a quantity of : ' + params.licenses + " &
            "' e.g. Please provide a quote for the following ' + params.type + ' licenses with a quantity of : ' + params.licenses + " &
            "' e.g. Please provide a quote for the following ' + params.type + ' licenses with a quantity of : ' + params.licenses + " &
            "' e.g. Please provide a quote for the following ' + params.type + ' licenses with a quantity of : ' + params.licenses + '. Regards: ' + params.name;" & vbCrLf &
            "            }" & vbCrLf & vbCrLf &
            "            function Close_Window() {" & vbCrLf &
            "                window.close();" & vbCrLf &
            "            }" & vbCrLf & vbCrLf &
            " " & vbCrLf &
            "        </script>" & vbCrLf & vbCrLf & "    ")
    End Sub

    Private Function BuildHead() As HtmlHead
        Dim pageHead As New HtmlHead("head")
        Dim stylesheetLink As HtmlLink = BuildStylesheetLink()
        Dim scriptIncludes As LiteralControl
        Dim pageTitle As HtmlTitle
        Dim headLiteral As Literal
        Dim codeBlock As Telerik.Web.UI.RadCodeBlock
        Dim parser As IParserAccessor = pageHead
        parser.AddParsedSubObject(stylesheetLink)
        scriptIncludes = BuildScriptIncludes()
        parser.AddParsedSubObject(scriptIncludes)
        pageTitle = BuildTitle()
        parser.AddParsedSubObject(pageTitle)
        headLiteral = BuildLitHead()
        parser.AddParsedSubObject(headLiteral)
        codeBlock = BuildRadCodeBlock1()
        parser.AddParsedSubObject(codeBlock)
        Return pageHead
    End Function

    Private Function BuildBodyOpening() As LiteralControl
        Dim opening As New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
        Return opening
    End Function

    Private Function BuildFormLeadingSpace() As LiteralControl
        Dim spacing As New LiteralControl(vbCrLf & "        ")
        Return spacing
    End Function

    Private Function BuildRadScriptManager1() As Telerik.Web.UI.RadScriptManager
        Dim manager As New Telerik.Web.UI.RadScriptManager()
        RadScriptManager1 = manager
        manager.ID = "RadScriptManager1"
        manager.AsyncPostBackTimeout = 3600
        Return manager
    End Function

    Private Function BuildOuterContainerOpening() As LiteralControl
        Dim opening As New LiteralControl(vbCrLf & "        <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf & "            ")
        Return opening
    End Function

    Private Function BuildContentOpening() As LiteralControl
        Dim opening As New LiteralControl(vbCrLf &
            "                <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf &
            "                    <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf &
            "                        <!-- Beginning of Content Area -->" & vbCrLf &
            "                              " & vbCrLf &
            "                        <div class=""title"">")
        Return opening
    End Function

    Private Function BuildImage1() As Image
        Dim iconImage As New Image()
        Image1 = iconImage
        iconImage.ApplyStyleSheetSkin(Me)
        iconImage.ID = "Image1"
        iconImage.ImageUrl = "~/images/black-licensing-16.png"
        iconImage.ImageAlign = ImageAlign.Baseline
        Return iconImage
    End Function

    Private Function BuildQuoteIntro() As LiteralControl
        Dim intro As New LiteralControl("&nbsp;Request a Quote</div>" & vbCrLf &
            "                        <div class=""line"" style=""width: 100%; margin-bottom: 0px !important;""></div>" & vbCrLf &
            "                        " & vbCrLf &
            "                        <br />" & vbCrLf &
            "                        If you need to purchase additional licenses for Passwordstate, you can do so using the button below - simply select the license type and quantity you require." & vbCrLf &
            "                       " & vbCrLf &
            "                        <br /><br />" & vbCrLf &
            "                        <strong>Please provide a quote for the following:</strong><br />" & vbCrLf &
            "                        <table style=""padding: 0px;"">" & vbCrLf &
            "                            <tr>" & vbCrLf &
            "                                <td style=""vertical-align:top; height: 25px;"">License Type</td>" & vbCrLf &
            "                                <td style=""vertical-align:top; width: 10px; height: 25px;"">&nbsp;:&nbsp;</td>" & vbCrLf &
            "                                <td style=""vertical-align:top; height: 25px;"">" & vbCrLf &
            "                                     ")
        Return intro
    End Function

    Private Function BuildClientAccessLicensesItem() As Telerik.Web.UI.RadComboBoxItem
        Dim item As New Telerik.Web.UI.RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Passwordstate Client Access Licenses"
        item.Value = "Passwordstate Client Access Licenses"
        Return item
    End Function

    Private Function BuildHighAvailabilityItem() As Telerik.Web.UI.RadComboBoxItem
        Dim item As New Telerik.Web.UI.RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "High Availability Module"
        item.Value = "High Availability Module"
        Return item
    End Function

    Private Function BuildPasswordResetPortalItem() As Telerik.Web.UI.RadComboBoxItem
        Dim item As New Telerik.Web.UI.RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Password Reset Portal"
        item.Value = "Password Reset Portal"
        Return item
    End Function

    Private Function BuildRemoteSiteLocationsItem() As Telerik.Web.UI.RadComboBoxItem
        Dim item As New Telerik.Web.UI.RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Remote Site Locations"
        item.Value = "Remote Site Locations"
        Return item
    End Function

    Private Sub BuildLicenseTypeItems(items As Telerik.Web.UI.RadComboBoxItemCollection)
        Dim clientAccessItem As Telerik.Web.UI.RadComboBoxItem = BuildClientAccessLicensesItem()
        items.Add(clientAccessItem)
        Dim highAvailabilityItem As Telerik.Web.UI.RadComboBoxItem = BuildHighAvailabilityItem()
        items.Add(highAvailabilityItem)
        Dim resetPortalItem As Telerik.Web.UI.RadComboBoxItem = BuildPasswordResetPortalItem()
        items.Add(resetPortalItem)
        Dim remoteSiteItem As Telerik.Web.UI.RadComboBoxItem = BuildRemoteSiteLocationsItem()
        items.Add(remoteSiteItem)
    End Sub

    Private Function BuildLicenseType() As Telerik.Web.UI.RadComboBox
        Dim comboBox As New Telerik.Web.UI.RadComboBox()
        LicenseType = comboBox
        comboBox.ApplyStyleSheetSkin(Me)
        comboBox.ID = "LicenseType"
        comboBox.Skin = "Metro"
        comboBox.Width = Unit.Pixel(250)
        comboBox.AutoPostBack = True
        comboBox.CausesValidation = False
        DirectCast(comboBox, IAttributeAccessor).SetAttribute("style", "padding-left: 3px;")
        BuildLicenseTypeItems(comboBox.Items)
        Return comboBox
    End Function

    Private Function BuildAdditionalLicensesRow() As LiteralControl
        Dim row As New LiteralControl(vbCrLf &
            "                                </td>" & vbCrLf &
            "                            </tr>" & vbCrLf &
            "                            <tr>" & vbCrLf &
            "                                <td style=""vertical-align:middle; height: 25px;"">Additional Licenses</td>" & vbCrLf &
            "                                <td style=""vertical-align:middle; width: 10px; height: 25px;"">&nbsp;:&nbsp;</td>" & vbCrLf &
            "                                <td style=""vertical-align:middle; height: 25px;"">" & vbCrLf &
            "                                    <table style=""padding: 0px;"">" & vbCrLf &
            "                                        <tr>" & vbCrLf &
            "                                            <td>")
        Return row
    End Function

    Private Function BuildNoLicenses() As TextBox
        Dim licensesBox As New TextBox()
        NoLicenses = licensesBox
        licensesBox.ApplyStyleSheetSkin(Me)
        licensesBox.ID = "NoLicenses"
        licensesBox.Width = Unit.Pixel(250)
        Return licensesBox
    End Function

    Private Function BuildOrSeparator() As LiteralControl
        Dim separator As New LiteralControl("</td>" & vbCrLf &
            "                                            <td>&nbsp;or&nbsp;</td>" & vbCrLf &
            "                                            <td>" & vbCrLf &
            "                                                ")
        Return separator
    End Function

    Private Function BuildUpgradeEnterpriseItem() As ListItem
        Dim upgradeItem As New ListItem()
        upgradeItem.Value = "True"
        upgradeItem.Text = "Upgrade to Enterprise License"
        Return upgradeItem
    End Function

    Private Sub BuildUpgradeEnterpriseItems(items As ListItemCollection)
        Dim upgradeItem As ListItem = BuildUpgradeEnterpriseItem()
        items.Add(upgradeItem)
    End Sub

    Private Function BuildUpgradeEnterprise() As CheckBoxList
        Dim upgradeList As New CheckBoxList()
        UpgradeEnterprise = upgradeList
        upgradeList.ApplyStyleSheetSkin(Me)
        upgradeList.ID = "UpgradeEnterprise"
        upgradeList.RepeatDirection = RepeatDirection.Horizontal
        upgradeList.AutoPostBack = True
        BuildUpgradeEnterpriseItems(upgradeList.Items)
        Return upgradeList
    End Function

    Private Function BuildContentClosing() As LiteralControl
        Dim closing As New LiteralControl(vbCrLf &
            "                                            </td>" & vbCrLf &
            "                                        </tr>" & vbCrLf &
            "                                    </table>" & vbCrLf &
            "   " & vbCrLf &
            "                                </td>" & vbCrLf &
            "                            </tr>" & vbCrLf &
            "                        </table>" & vbCrLf &
            "                        <br />" & vbCrLf &
            "                        <strong>Note: </strong>Example Software will ensure any Maintenance or Subscription license keys are properly co-terminated with your existing keys.<br /><br />" & vbCrLf &
            "                        If you have any questions about this, please don't hesitate to contact us at <a href=""mailto:sales@examplesoftware.example?subject=Sales Enquiry"" class=""homeLink"">sales@examplesoftware.example</a>." & vbCrLf &
            "                        <!-- End of Content Area -->" & vbCrLf &
            "                    </div>" & vbCrLf &
            "                </div>" & vbCrLf &
            "            ")
        Return closing
    End Function

    Private Function BuildMainPanel() As Telerik.Web.UI.RadAjaxPanel
        Dim panel As New Telerik.Web.UI.RadAjaxPanel()
        MainPanel = panel
        panel.ApplyStyleSheetSkin(Me)
        panel.ID = "MainPanel"
        Dim contentOpening As LiteralControl
        Dim iconImage As Image
        Dim quoteIntro As LiteralControl
        Dim comboBox As Telerik.Web.UI.RadComboBox
        Dim additionalRow As LiteralControl
        Dim licensesBox As TextBox
        Dim orSeparator As LiteralControl
        Dim upgradeList As CheckBoxList
        Dim contentClosing As LiteralControl
        Dim parser As IParserAccessor
        panel.Width = Unit.Percentage(100)
        panel.CssClass = "mainPanel"
        DirectCast(panel, IAttributeAccessor).SetAttribute("Style", "overflow: auto;")
        contentOpening = BuildContentOpening()
        parser = panel
        parser.AddParsedSubObject(contentOpening)
        iconImage = BuildImage1()
        parser.AddParsedSubObject(iconImage)
        quoteIntro = BuildQuoteIntro()
        parser.AddParsedSubObject(quoteIntro)
        comboBox = BuildLicenseType()
        parser.AddParsedSubObject(comboBox)
        additionalRow = BuildAdditionalLicensesRow()
        parser.AddParsedSubObject(additionalRow)
        licensesBox = BuildNoLicenses()
        parser.AddParsedSubObject(licensesBox)
        orSeparator = BuildOrSeparator()
        parser.AddParsedSubObject(orSeparator)
        upgradeList = BuildUpgradeEnterprise()
        parser.AddParsedSubObject(upgradeList)
        contentClosing = BuildContentClosing()
        parser.AddParsedSubObject(contentClosing)
        Return panel
    End Function

    Private Function BuildFooterOpening() As LiteralControl
        Dim opening As New LiteralControl(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "        <div class=""popupFooter"">" & vbCrLf & "            ")
        Return opening
    End Function

    Private Function BuildBuyLicensesButton() As LinkButton
        Dim buyLink As New LinkButton()
        BuyLicensesButton = buyLink
        buyLink.ApplyStyleSheetSkin(Me)
        buyLink.ID = "BuyLicensesButton"
        buyLink.CssClass = "stLink2"
        buyLink.Text = "Email Request for Quote"
        buyLink.OnClientClick = "location.href=constructEmail(); return false;"
        Return buyLink
    End Function

    Private Function BuildButtonSpacing() As LiteralControl
        Dim spacing As New LiteralControl(vbCrLf & "            ")
        Return spacing
    End Function

    Private Function BuildCloseButton() As LinkButton
        Dim closeLink As New LinkButton()
        CloseButton = closeLink
        closeLink.ApplyStyleSheetSkin(Me)
        closeLink.ID = "CloseButton"
        closeLink.CssClass = "stLink2"
        closeLink.Text = "Close"
        closeLink.OnClientClick = "Close_Window()"
        DirectCast(closeLink, IAttributeAccessor).SetAttribute("style", "margin-right: 25px;")
        Return closeLink
    End Function

    Private Function BuildFooterClosing() As LiteralControl
        Dim closing As New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        ")
        Return closing
    End Function

    Private Function BuildRegistrationName() As TextBox
        Dim nameBox As New TextBox()
        RegistrationName = nameBox
        nameBox.ApplyStyleSheetSkin(Me)
        nameBox.ID = "RegistrationName"
        DirectCast(nameBox, IAttributeAccessor).SetAttribute("style", "display: none;")
        Return nameBox
    End Function

    Private Function BuildFormTrailingSpace() As LiteralControl
        Dim spacing As New LiteralControl(vbCrLf & "    ")
        Return spacing
    End Function

    Private Function BuildForm1() As HtmlForm
        Dim form As New HtmlForm()
        form1 = form
        form.ID = "form1"
        Dim leadingSpace As LiteralControl = BuildFormLeadingSpace()
        Dim nameBox As TextBox
        Dim trailingSpace As LiteralControl
        Dim manager As Telerik.Web.UI.RadScriptManager
        Dim outerOpening As LiteralControl
        Dim panel As Telerik.Web.UI.RadAjaxPanel
        Dim footerOpening As LiteralControl
        Dim buyLink As LinkButton
        Dim buttonSpacing As LiteralControl
        Dim closeLink As LinkButton
        Dim footerClosing As LiteralControl
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(leadingSpace)
        manager = BuildRadScriptManager1()
        parser.AddParsedSubObject(manager)
        outerOpening = BuildOuterContainerOpening()
        parser.AddParsedSubObject(outerOpening)
        panel = BuildMainPanel()
        parser.AddParsedSubObject(panel)
        footerOpening = BuildFooterOpening()
        parser.AddParsedSubObject(footerOpening)
        buyLink = BuildBuyLicensesButton()
        parser.AddParsedSubObject(buyLink)
        buttonSpacing = BuildButtonSpacing()
        parser.AddParsedSubObject(buttonSpacing)
        closeLink = BuildCloseButton()
        parser.AddParsedSubObject(closeLink)
        footerClosing = BuildFooterClosing()
        parser.AddParsedSubObject(footerClosing)
        nameBox = BuildRegistrationName()
        parser.AddParsedSubObject(nameBox)
        trailingSpace = BuildFormTrailingSpace()
        parser.AddParsedSubObject(trailingSpace)
        Return form
    End Function

    Private Function BuildHtmlClosing() As LiteralControl
        Dim closing As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf & vbCrLf)
        Return closing
    End Function

    Private Sub BuildControlTree(page As admin_licenses_buylicenses_aspx)
        page.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
        InitializeCulture()
        Dim htmlOpening As LiteralControl = BuildHtmlOpening()
        Dim pageHead As HtmlHead
        Dim bodyOpening As LiteralControl
        Dim form As HtmlForm
        Dim htmlClosing As LiteralControl
        Dim parser As IParserAccessor = page
        parser.AddParsedSubObject(htmlOpening)
        pageHead = BuildHead()
        parser.AddParsedSubObject(pageHead)
        bodyOpening = BuildBodyOpening()
        parser.AddParsedSubObject(bodyOpening)
        form = BuildForm1()
        parser.AddParsedSubObject(form)
        htmlClosing = BuildHtmlClosing()
        parser.AddParsedSubObject(htmlClosing)
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
        Request.ValidateInput()
    End Sub
End Class
End Namespace
