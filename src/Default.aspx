<%@ Page AutoEventWireup="false" Inherits="_Default" %>
<%@ Register Src="ValidateAddressPopupMobile.ascx" TagPrefix="uc" TagName="ValidateAddressPopupMobile" %>
<!DOCTYPE html>
<html>
<head><title>Validate address</title></head>
<body>
    <form id="form1" runat="server">
        <h3>Address entered</h3>
        Address <asp:TextBox ID="txtAddressA" runat="server" /> Apartment/suite <asp:TextBox ID="txtSuiteA" runat="server" />
        City <asp:TextBox ID="txtCityA" runat="server" /> State <asp:TextBox ID="txtStateA" runat="server" /> Zip <asp:TextBox ID="txtZipA" runat="server" />
        <h3>Suggested address</h3>
        Address <asp:TextBox ID="txtAddressB" runat="server" /> Apartment/suite <asp:TextBox ID="txtSuiteB" runat="server" />
        City <asp:TextBox ID="txtCityB" runat="server" /> State <asp:TextBox ID="txtStateB" runat="server" /> Zip <asp:TextBox ID="txtZipB" runat="server" />
        <p><asp:Button ID="btnValidate" runat="server" Text="Validate address" /></p>
        <uc:ValidateAddressPopupMobile ID="ucValidateAddress" runat="server" />
        <p><asp:Label ID="lblResult" runat="server" /></p>
    </form>
</body>
</html>
