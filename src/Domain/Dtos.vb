Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>Filter handed to a BLL's Retrieve; an empty one retrieves every row.</summary>
    Public Class Criteria
    End Class

    ''' <summary>A hospital as the page reads it: the number of decimals its amounts carry.</summary>
    Public Class HospitalDto
        Public Property HospitalDecimal As Integer
    End Class

    ''' <summary>The hospital-wide settings row.</summary>
    Public Class HospitalSettingsDto
        ''' <summary>"Y" where the database holds several hospitals and each user sees his own.</summary>
        Public Property MultiHospital As String = "N"
    End Class

    ''' <summary>A save request: one detail per ticked grid row.</summary>
    Public Class RecpcollectionDto
        Public Property RequestedComponents As New List(Of RecpcollectionDetlDto)
    End Class

    ''' <summary>One ticked row: a remittance to allocate a receipt to, or a write-off to post to collection.</summary>
    Public Class RecpcollectionDetlDto
        Public Property Batchno As String
        Public Property Modules As String
        Public Property cuscode As String
        Public Property PayDate1 As Date
        Public Property remno As String
        Public Property strferenceno As String
        Public Property chkrej As Boolean
        Public Property rccslno As String
        Public Property MHcode As String
        Public Property rcno As String
        Public Property orginaltot As Double
        Public Property oribalamt As Double
    End Class

End Namespace
