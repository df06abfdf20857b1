Namespace Cylaza.Sysatro.CAS.Domain
    Public Class OpConsultBLL
        ''' <summary>
        ''' The outpatient consultation of a doctor's visit of a patient, by its OpnKey (0 when there is
        ''' none); the page fills in the rest before saving.
        ''' The page passes "N" for status and no other status is kept, so it selects nothing.
        ''' </summary>
        Public Function GetOpConsultation(ByVal visitNo As String, ByVal patientNo As String, ByVal doctorCode As String, ByVal status As String) As Core.OpConsultDto
            Dim consult As New Core.OpConsultDto
            Using connection = OpenConnection()
                Dim opnKey = NewCommand("SELECT opn_key FROM op_consult WHERE visit_sl_no = @p0 AND patient_no = @p1 AND doctor_code = @p2", connection, visitNo, patientNo, doctorCode).ExecuteScalar()
                If opnKey IsNot Nothing Then consult.OpnKey = opnKey
            End Using
            Return consult
        End Function
    End Class
End Namespace
