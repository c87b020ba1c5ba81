Imports System.Web.UI.WebControls
Imports MinoLix.Web.BusinessObjects

''' <summary>
''' Builds two addresses from the form, hands them to the popup control, and writes the address it
''' reports back into a label.
''' </summary>
Public Class _Default
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' All ten fields are TextBox; the A boxes form the first address passed to the popup, the B
    ''' boxes the second.
    ''' </summary>
    Protected txtAddressA, txtSuiteA, txtCityA, txtStateA, txtZipA, txtAddressB, txtSuiteB, txtCityB, txtStateB, txtZipB As TextBox
    Protected WithEvents btnValidate As Button
    Protected WithEvents ucValidateAddress As Controls_ValidateAddressPopupMobile
    Protected lblResult As Label

    Private Shared Function NewAddress(ByVal address As TextBox, ByVal suite As TextBox, ByVal city As TextBox, ByVal state As TextBox, ByVal zip As TextBox) As UserInformation
        Return New UserInformation With {.Address = address.Text, .ApartmentSuite = suite.Text, .City = city.Text, .State = state.Text, .Zip = zip.Text}
    End Function

    Protected Sub btnValidate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnValidate.Click
        ucValidateAddress.ShowPopup(NewAddress(txtAddressA, txtSuiteA, txtCityA, txtStateA, txtZipA), NewAddress(txtAddressB, txtSuiteB, txtCityB, txtStateB, txtZipB))
    End Sub

    Protected Sub ucValidateAddress_SelectionMade(ByVal sender As Object, ByVal e As EventArgs) Handles ucValidateAddress.SelectionMade
        ' Throws InvalidCastException if the event is raised with arguments of any other type.
        Dim chosen As UserInformation = CType(e, AddressArgs).ChosenAddress
        ' An empty suite leaves a space before the comma, as in "1 Main St , Springfield, IL
        ' 62704".
        Dim choice As String = If(chosen Is Nothing, "No address chosen", "Chosen: " & chosen.Address & " " & chosen.ApartmentSuite & ", " & chosen.City & ", " & chosen.State & " " & chosen.Zip)
        ' Both parts are encoded because Label text is written out as raw HTML; a missing session
        ' value prints as empty.
        lblResult.Text = Server.HtmlEncode(choice) & "<br />useroverridden: " & Server.HtmlEncode(CStr(Session("useroverridden")))
    End Sub
End Class
