Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>
    ''' ValidateUser fills this user. Balance is PUN_BALANCE after CDec, so a null value there fails
    ''' the conversion.
    ''' </summary>
    Public Class PortalUserDto
        Public Property PunCode As String
        Public Property UserName As String
        Public Property PatientNo As String
        Public Property DisplayName As String
        Public Property Balance As Decimal
    End Class
End Namespace
