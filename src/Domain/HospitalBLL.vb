Namespace Cylaza.Sysatro.CAS.Domain
    Public Class HospitalBLL
        ''' <summary>
        ''' Returns every hospital's code and name, ordered by code.
        ''' </summary>
        Public Function RetrieveAsDt() As DataTable
            Return GetTable("SELECT HospitalCode, HospitalName FROM hospital ORDER BY HospitalCode")
        End Function

        ''' <summary>
        ''' Ignores criteria. It builds one HospitalDto per row of RetrieveAsDt, keeps only the
        ''' code, and keeps the code order.
        ''' </summary>
        Public Function Retrieve(ByVal criteria As Core.Criteria) As List(Of HospitalDto)
            Dim hospitals As New List(Of HospitalDto)
            For Each row As DataRow In RetrieveAsDt().Rows
                hospitals.Add(New HospitalDto With {.HospitalCode = row("HospitalCode").ToString()})
            Next
            Return hospitals
        End Function
    End Class
End Namespace
