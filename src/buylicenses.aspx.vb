' Builds the license purchase page: it adds shared CSS and the registration name on first load,
' then keeps the license-count box in step with the license type and enterprise-upgrade choices.
Imports System.Data.SqlClient

Partial Public Class admin_licenses_buylicenses
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs only on the first request, not on the postbacks the two selection handlers cause.
        If Not Page.IsPostBack Then
            litHead.Text = Environment.NewLine & Passwordstate.Common.ReturnCSSStyling()

            RegistrationName.Text = Passwordstate.License.GetRegistrationName()
        End If
    End Sub

    Private Sub LicenseType_SelectedIndexChanged(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadComboBoxSelectedIndexChangedEventArgs) Handles LicenseType.SelectedIndexChanged
        ' The High Availability Module turns off both the count and upgrade inputs. Any other type
        ' clears and turns them back on.
        If LicenseType.SelectedValue = "High Availability Module" Then
            NoLicenses.Text = "Not Applicable"
            NoLicenses.Enabled = False
            UpgradeEnterprise.Enabled = False
        Else
            NoLicenses.Text = ""
            NoLicenses.Enabled = True
            UpgradeEnterprise.Enabled = True
        End If
    End Sub

    Private Sub UpgradeEnterprise_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UpgradeEnterprise.SelectedIndexChanged
        ' "True" puts a label in the count box and locks it.
        If UpgradeEnterprise.SelectedValue = "True" Then
            NoLicenses.Text = "Enterprise Upgrade"
            NoLicenses.Enabled = False
        Else
            NoLicenses.Text = ""
            NoLicenses.Enabled = True
        End If
    End Sub

End Class
