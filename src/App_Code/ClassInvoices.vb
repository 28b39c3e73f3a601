''' <summary>Reads the hospital's own invoices.</summary>
Public Class ClassInvoices

    ''' <summary>
    ''' The activities of one bill: Activityid and SERVDESC (the service's description) in the first table.
    ''' moduleType is IP, OP, PBL, BIL or OPR; billSlno the bill's serial number. The page passes the
    ''' last three arguments empty, and they narrow nothing.
    ''' </summary>
    Public Function GetInvoiceDetails(ByVal moduleType As String, ByVal billSlno As String, ByVal sOption1 As String, ByVal sOption2 As String, ByVal sOption3 As String) As DataSet
        Dim ds As New DataSet
        ds.Tables.Add(New ClassDbFunctions().GetDataTable(
            "SELECT activityid AS ""Activityid"", servdesc AS ""SERVDESC"" FROM invoice_activity " &
            "WHERE module_type = @p0 AND bill_slno::text = @p1 ORDER BY activityid", moduleType, billSlno))
        Return ds
    End Function

End Class
