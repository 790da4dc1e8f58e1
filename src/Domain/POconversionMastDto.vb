Namespace Cylaza.Mediware.CAS.Domain

    ' A purchase order to be made from one supplier's quotation.
    Public Class POconversionMastDto
        ''' <summary>
        ''' The order row takes these properties unchanged. POMmhCode fills pom_mhcode.
        ''' </summary>
        Public Property POMSupplierCode As String
        Public Property POMmanufacturerCode As String
        Public Property POMdate As Date
        Public Property POMFinanceYear As String
        Public Property POMUser As String
        Public Property POMamount As Decimal
        Public Property POMStoreCode As String
        Public Property POMmhCode As String
        Public Property POMtaxAmount As Decimal
        Public Property POMtype As String
        ''' <summary>
        ''' Date.MinValue in either date is stored as NULL in pom_validupto or pom_eddate.
        ''' </summary>
        Public Property POMvalidUpto As Date
        Public Property POMedDate As Date
        Public Property POMpayment As String
        ''' <summary>
        ''' This is the source quotation's serial. It is stored on the order and also selects the
        ''' quotation to mark as converted.
        ''' </summary>
        Public Property QUCSLNO_TransferUpdate As String
        ''' <summary>
        ''' These lines are inserted under this order's generated number. The list must not be
        ''' Nothing, or the whole save is rolled back.
        ''' </summary>
        Public Property POconversionDetailList As List(Of POconversionDetailDto)
    End Class

End Namespace
