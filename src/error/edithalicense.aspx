<%@ Page Inherits="error_edithalicense" AutoEventWireup="false" %>
<%@ Register TagPrefix="telerik" Namespace="Telerik.Web.UI" Assembly="Telerik.Web.UI" %>
<!DOCTYPE html>
<html>
<head id="Head1" runat="server">
    <title>High Availability License</title>
    <asp:Literal ID="litHead" runat="server" />
</head>
<body>
    <form id="form1" runat="server">
        <telerik:RadScriptManager ID="RadScriptManager1" runat="server" />
        <img id="PasswordstateLogo" runat="server" src="~/images/logo.png" alt="Logo" />
        <h3><asp:Image ID="Image2" runat="server" ImageUrl="~/images/license.png" /> High Availability License</h3>
        <p><asp:Label ID="Label2" runat="server" Text="License Type:" /> <asp:Label ID="LicenseType" runat="server" /></p>
        <p><asp:Label ID="Label5" runat="server" Text="Registration Name:" /> <asp:TextBox ID="RegistrationName" runat="server" /></p>
        <p><asp:Label ID="Label1" runat="server" Text="Number of Licenses:" /> <asp:TextBox ID="NoLicenses" runat="server" /></p>
        <p><asp:Label ID="Label4" runat="server" Text="Support Expires:" /> <asp:TextBox ID="SupportExpires" runat="server" /></p>
        <p><asp:Label ID="Label3" runat="server" Text="Registration Key:" /> <asp:TextBox ID="RegistrationKey" runat="server" TextMode="MultiLine" /></p>
        <asp:LinkButton ID="SaveButton" runat="server" CssClass="stLink2" Text="Save" />
        <asp:LinkButton ID="CancelButton" runat="server" CssClass="stLink2" Text="Cancel" CausesValidation="False" />
        <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="RegistrationName" ErrorMessage="Registration Name is required." Display="None" />
        <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ControlToValidate="NoLicenses" ErrorMessage="Number of Licenses is required." Display="None" />
        <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" ControlToValidate="RegistrationKey" ErrorMessage="Registration Key is required." Display="None" />
        <asp:ValidationSummary ID="ValidationSummary1" runat="server" />
    </form>
</body>
</html>
