' Shows the High Availability license record for editing, but only to users in the license
' security-admin role. On first load it fills the text boxes from the license query and disables
' saving on a passive node. Save writes the box values back through UpdateHALicenseKey. Both Save
' and Cancel then send the top window to the site root.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Partial Public Class error_edithalicense
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then

            litHead.Text = Environment.NewLine & Passwordstate.Common.ReturnCSSStyling()

            RegistrationName.Focus()

            Dim tmpDataTable As DataTable

            ' Redirect with True ends the response, so nothing below runs for other users.
            If Not Passwordstate.SecurityAdmin.QueryIfSecurityAdminRole("PS License Information") Then Response.Redirect("/error/nonsecurityadmin.aspx", True)
            tmpDataTable = Passwordstate.License.QueryLicensesNoDisplayLabel("High Availability")
            ' With several rows the last one's values stay in the boxes; with none the boxes stay
            ' empty.
            For Each LicenseRow As DataRow In tmpDataTable.Rows
                LicenseType.Text = LicenseRow("LicenseType").ToString
                RegistrationName.Text = LicenseRow("RegistrationName").ToString
                ' A stored count of "0" is shown as unlimited, and Save passes this shown text.
                If LicenseRow("NoLicenses").ToString = "0" Then
                    NoLicenses.Text = "Enterprise (Unlimited)"
                Else
                    NoLicenses.Text = LicenseRow("NoLicenses").ToString
                End If
                SupportExpires.Text = "Not Applicable"
                SupportExpires.Enabled = False
                RegistrationKey.Text = LicenseRow("RegistrationKey").ToString
            Next
            tmpDataTable.Dispose()

            ' On a passive node, clearing OnClientClick also removes any client-side handler from
            ' the disabled button.
            If Session("PassiveNode") = True Then
                SaveButton.Enabled = False
                SaveButton.OnClientClick = Nothing
                SaveButton.CssClass = "stLink2_Disabled"
            End If

        End If

    End Sub


    Protected Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Passwordstate.License.UpdateHALicenseKey(LicenseType.Text, RegistrationName.Text, NoLicenses.Text, SupportExpires.Text, RegistrationKey.Text)
        ' The script targets top so the redirect reaches the whole browser window even when this
        ' page is framed.
        ScriptManager.RegisterStartupScript(Me, Me.GetType, "RedirectJS", "top.document.location.href = '/';", True)
    End Sub


    Protected Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ScriptManager.RegisterStartupScript(Me, Me.GetType, "RedirectJS", "top.document.location.href = '/';", True)
    End Sub


End Class
