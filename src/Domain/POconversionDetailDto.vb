Namespace Cylaza.Mediware.CAS.Domain

    ' An item line of a purchase order, taken from a quotation's line.
    Public Class POconversionDetailDto
        ''' <summary>
        ''' Each property feeds one parameter of SavePOconversion's item insert. PODquotDocNum goes
        ''' to pod_quotdocnum and PODquNum to pod_qunum.
        ''' </summary>
        Public Property PODdate As Date
        Public Property PODitem As String
        Public Property PODquotDocNum As String
        Public Property PODitemQty As Decimal
        Public Property PODitemRate As Decimal
        Public Property PODquNum As String
        ''' <summary>
        ''' Left at Date.MinValue, this date is stored as a NULL pod_delaydate.
        ''' </summary>
        Public Property PODtDelayDate As Date
        Public Property PODorgMRP As Decimal
        Public Property PODtaxCode As String
        Public Property PODstoreCode As String
        Public Property PODmhCode As String
        Public Property PODdisPer As Decimal
        Public Property PODtaxAmount As Decimal
        ''' <summary>
        ''' PODvalue is written to pod_value as given. Nothing in the save recomputes it from the
        ''' quantity, rate, tax or discount.
        ''' </summary>
        Public Property PODvalue As Decimal
        Public Property PODdisAmount As Decimal
        Public Property PODfreeQty As Decimal
    End Class

End Namespace
