' Lets the user pick one of two addresses in a popup and reports the pick to the hosting page.
' ShowPopup keeps both addresses in ViewState, fills two labels and shows the popup. A later
' postback from one of three buttons reads ViewState, sets the "useroverridden" session value and
' raises SelectionMade with the chosen address or Nothing.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Class Controls_ValidateAddressPopupMobile
    Inherits System.Web.UI.UserControl

    Public Event SelectionMade As EventHandler

    Public Sub ShowPopup(ByVal addressA As MinoLix.Web.BusinessObjects.UserInformation, ByVal addressB As MinoLix.Web.BusinessObjects.UserInformation)
        ' With no first address nothing is stored or shown, so later clicks would pass Nothing as
        ' the chosen address.
        If addressA IsNot Nothing Then
            ViewState("addressa") = addressA
            ViewState("addressb") = addressB

            ' Each field is HTML-encoded before the markup breaks are added, and the suite line
            ' appears only when non-empty.
            lblAddressA.Text = Server.HtmlEncode(addressA.Address) & IIf(Not String.IsNullOrEmpty(addressA.ApartmentSuite), "<br />" + Server.HtmlEncode(addressA.ApartmentSuite), String.Empty) & "<br />" & Server.HtmlEncode(addressA.City) & ",&nbsp;" & Server.HtmlEncode(addressA.State) & "&nbsp;" & Server.HtmlEncode(addressA.Zip)
            lblAddressB.Text = Server.HtmlEncode(addressB.Address) & IIf(Not String.IsNullOrEmpty(addressB.ApartmentSuite), "<br />" + Server.HtmlEncode(addressB.ApartmentSuite), String.Empty) & "<br />" & Server.HtmlEncode(addressB.City) & ",&nbsp;" & Server.HtmlEncode(addressB.State) & "&nbsp;" & Server.HtmlEncode(addressB.Zip)
            mpeAddrValidate.Show()
        End If
    End Sub

    Protected Sub btnSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim addrArgs As New AddressArgs
        ' Submit takes the second address and marks it as not overridden.
        addrArgs.ChosenAddress = CType(ViewState("addressb"), MinoLix.Web.BusinessObjects.UserInformation)
        Session("useroverridden") = "False"
        RaiseEvent SelectionMade(Me, addrArgs)
    End Sub

    Protected Sub btnCloseWindow_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles btnCloseWindow.Click
        mpeAddrValidate.Hide()
        Dim addrArgs As New AddressArgs
        addrArgs.ChosenAddress = Nothing
        Session("useroverridden") = "True"
        ' Closing passes Nothing as the chosen address.
        RaiseEvent SelectionMade(Me, addrArgs)
    End Sub

    Protected Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim addrArgs As New AddressArgs
        ' Cancel keeps the first address and marks it as overridden.
        addrArgs.ChosenAddress = CType(ViewState("addressa"), MinoLix.Web.BusinessObjects.UserInformation)
        Session("useroverridden") = "True"
        RaiseEvent SelectionMade(Me, addrArgs)
    End Sub

End Class
