Namespace Cylaza.Sysatro.CAS.Domain
    ' A patient's insurance: the portal user (punslno), the user code that stores it, the company and the policy.
    ' Slno is the stored row; "" for a new one.
    Public Class PortalInsuranceDto
        Public Property punslno As String
        Public Property US_CODE As String
        Public Property PIC_CODE As String
        Public Property PPC_CODE As String
        Public Property Slno As String
    End Class
End Namespace
