Namespace MinoLix.Web.BusinessObjects
    <Serializable()>
    Public Class UserInformation
        ''' <summary>
        ''' All five fields are free text; nothing here checks their format or length, and each may
        ''' be Nothing.
        ''' </summary>
        Public Property Address As String
        Public Property ApartmentSuite As String
        Public Property City As String
        Public Property State As String
        Public Property Zip As String
    End Class
End Namespace
