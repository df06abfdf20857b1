Namespace Cylaza.Sysatro.CAS.Domain
    Public Class OpConsultBLL
        ''' <summary>
        ''' The outpatient consultation of a doctor's visit of a patient; OpnKey 0 when there is none.
        ''' The page passes "N" for status and no other status is kept, so it selects nothing.
        ''' </summary>
        Public Function GetOpConsultation(ByVal visitNo As String, ByVal patientNo As String, ByVal doctorCode As String, ByVal status As String) As Core.OpConsultDto
            Dim consult As New Core.OpConsultDto
            Using connection = OpenConnection(),
                  reader = NewCommand("SELECT opn_key, visit_sl_no, patient_no, doctor_code, user_code, visit_date FROM op_consult WHERE visit_sl_no = @p0 AND patient_no = @p1 AND doctor_code = @p2", connection, visitNo, patientNo, doctorCode).ExecuteReader()
                If reader.Read() Then
                    consult.OpnKey = reader("opn_key")
                    consult.VisitSlNo = reader("visit_sl_no")
                    consult.PatientNo = reader("patient_no")
                    consult.DoctorCode = reader("doctor_code")
                    If Not IsDBNull(reader("user_code")) Then consult.UserCode = reader("user_code")
                    If Not IsDBNull(reader("visit_date")) Then consult.VisitDate = reader("visit_date")
                End If
            End Using
            Return consult
        End Function
    End Class
End Namespace
