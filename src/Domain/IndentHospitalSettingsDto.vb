Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' The hospital's decimal settings: places of rates and MRPs, and of quantities.
    ''' </summary>
    Public Class IndentHospitalSettingsDto
        Public Property HospitalInventoryDecimal As Integer
        Public Property HospitalDecimal As Integer
    End Class
End Namespace
