Namespace Cylaza.Mediware.CAS.Domain
    Public Class CADoctorBLL
        ' Doctors (A) with their department (d) that meet the caller's condition.
        Public Function GetDoctors(condition As String) As DataTable
            Return DataAccess.GetTable("SELECT A.DO_CODE, A.DOC_NAME, d.DP_CODE, d.DPC_DESC FROM DOCTOR A JOIN DEPARTMENT d ON d.DP_CODE = A.DP_CODE WHERE " & condition & " ORDER BY A.DOC_NAME")
        End Function
    End Class
End Namespace
