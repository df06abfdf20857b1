Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>
    ''' An outpatient consultation: one doctor's visit of one patient.
    ''' </summary>
    Public Class OpConsultDto
        Public Property OpnKey As Integer
        Public Property DoctorCode As String
        Public Property VisitSlNo As String
        Public Property PatientNo As String
        Public Property UserCode As String
        Public Property VisitDate As Date
    End Class
End Namespace
