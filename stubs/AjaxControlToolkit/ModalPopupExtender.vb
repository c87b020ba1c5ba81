' Stand-in for the AjaxControlToolkit package, which no registry here serves. It keeps only what the
' control calls: the panel named by PopupControlID is shown on the page only when Show() was called
' in this request and Hide() not after it; else it is rendered with display:none. The panel keeps
' Visible, so the buttons inside it still register for postback.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class ModalPopupExtender
    Inherits Control

    Private shown As Boolean

    Public Property TargetControlID As String
    Public Property PopupControlID As String

    Public Sub Show()
        shown = True
    End Sub

    Public Sub Hide()
        shown = False
    End Sub

    Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
        MyBase.OnPreRender(e)
        Dim popup As WebControl = CType(NamingContainer.FindControl(PopupControlID), WebControl)
        If shown Then
            popup.Style.Remove("display")
        Else
            popup.Style("display") = "none"
        End If
    End Sub
End Class
