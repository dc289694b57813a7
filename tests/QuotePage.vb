' The Request a Quote page as served by host/start (SITE_URL, default http://127.0.0.1:8080),
' posted back as a browser posts its form.
Public Class QuotePage
    Public Shared ReadOnly Url As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080") & "/admin/licenses/buylicenses.aspx"
    Public ReadOnly Html As New HtmlDocument()

    Private Sub New(markup As String)
        Html.LoadHtml(markup)
    End Sub

    Public Shared Function Open() As QuotePage
        Return New QuotePage(New Net.WebClient().DownloadString(Url))
    End Function

    ' A value from the site's settings in src/web.config.
    Public Shared Function Setting(key As String) As String
        Dim config = Xml.Linq.XDocument.Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../src/web.config"))
        Return config.Descendants("add").First(Function(add) add.Attribute("key").Value = key).Attribute("value").Value
    End Function

    Public Function Element(id As String) As HtmlNode
        Return Html.GetElementbyId(id)
    End Function

    Public Function Value(id As String) As String
        Return HtmlEntity.DeEntitize(Element(id).GetAttributeValue("value", ""))
    End Function

    Public Function Disabled(id As String) As Boolean
        Return Element(id).Attributes.Contains("disabled")
    End Function

    ' Posts the form as the browser does when target raises a postback: the enabled fields as they
    ' stand, with the given name/value pairs changed (Nothing leaves a field out, as an unticked box).
    Public Function PostBack(target As String, ParamArray changes() As String) As QuotePage
        Dim form As New Specialized.NameValueCollection()
        For Each field In Html.DocumentNode.SelectNodes("//input[@name and not(@disabled)]")
            If field.GetAttributeValue("type", "") <> "checkbox" OrElse field.Attributes.Contains("checked") Then
                form(field.GetAttributeValue("name", "")) = HtmlEntity.DeEntitize(field.GetAttributeValue("value", ""))
            End If
        Next
        For Each list In Html.DocumentNode.SelectNodes("//select[@name]")
            form(list.GetAttributeValue("name", "")) = If(list.SelectSingleNode("option[@selected]"), list.SelectSingleNode("option")).GetAttributeValue("value", "")
        Next
        form("__EVENTTARGET") = target
        For index As Integer = 0 To changes.Length - 1 Step 2
            If changes(index + 1) Is Nothing Then form.Remove(changes(index)) Else form(changes(index)) = changes(index + 1)
        Next
        Return New QuotePage(Text.Encoding.UTF8.GetString(New Net.WebClient().UploadValues(Url, form)))
    End Function

    ' Picks a license type in the combo box, which posts back.
    Public Function Choose(licenseType As String) As QuotePage
        Dim options = Element("LicenseType").SelectNodes(".//option")
        Return PostBack("LicenseType", "LicenseType", options.First(Function(o) o.InnerText = licenseType).GetAttributeValue("value", ""))
    End Function

    Public Function Tick(ticked As Boolean) As QuotePage
        Return PostBack("UpgradeEnterprise$0", "UpgradeEnterprise$0", If(ticked, "True", Nothing))
    End Function

    ' The text of the chosen license type, as the page's script reads it.
    Public ReadOnly Property ChosenType As String
        Get
            Return HtmlEntity.DeEntitize(Element("LicenseType").SelectSingleNode(".//input[@class='rcbInput']").GetAttributeValue("value", ""))
        End Get
    End Property
End Class
