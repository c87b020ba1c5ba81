<%@ Control AutoEventWireup="false" Inherits="Controls_ValidateAddressPopupMobile" %>
<%@ Register Assembly="AjaxControlToolkit" Namespace="AjaxControlToolkit" TagPrefix="ajaxToolkit" %>
<asp:Panel ID="pnlAddrValidate" runat="server">
    <asp:Label ID="lblPopupTitle" runat="server" Text="Please check your address" />
    <asp:ImageButton ID="btnCloseWindow" runat="server" AlternateText="Close" />
    <p><asp:Label ID="lblAddressA" runat="server" /></p>
    <asp:Button ID="btnCancel" runat="server" Text="Keep the address I entered" OnClick="btnCancel_Click" />
    <p><asp:Label ID="lblAddressB" runat="server" /></p>
    <asp:Button ID="btnSubmit" runat="server" Text="Use the suggested address" OnClick="btnSubmit_Click" />
</asp:Panel>
<asp:Button ID="btnAddrValidate" runat="server" Style="display: none" />
<ajaxToolkit:ModalPopupExtender ID="mpeAddrValidate" runat="server" TargetControlID="btnAddrValidate" PopupControlID="pnlAddrValidate" />
