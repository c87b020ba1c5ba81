''' <summary>
''' Event data that hands the SelectionMade handler the chosen address, which may be Nothing.
''' </summary>
Public Class AddressArgs
    Inherits EventArgs

    Public Property ChosenAddress As MinoLix.Web.BusinessObjects.UserInformation
End Class
