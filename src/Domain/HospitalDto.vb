Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>
    ''' Holds only the code that Retrieve copies from each hospital row.
    ''' </summary>
    Public Class HospitalDto
        Public Property HospitalCode As String
    End Class
End Namespace
