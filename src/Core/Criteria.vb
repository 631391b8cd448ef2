Namespace Cylaza.Sysatro.CAS.Core
    ' The filter handed to HospitalBLL.Retrieve; the login page sets none of it.
    Public Class Criteria
    End Class
End Namespace
