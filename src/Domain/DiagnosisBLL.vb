Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>
    ''' Diagnoses of a consultation. The Antenatal Notes page creates it and calls nothing on it.
    ''' </summary>
    Public Class DiagnosisBLL
    End Class
End Namespace
