Imports System.Web.Services
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Data
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.Page
Imports System.Web.HttpContext

''' <summary>
''' Page that lists quotation rows, shows the items under one row on request, and turns the checked
''' rows into purchase order records saved through PharmacyStoreBLL. The server learns which rows
''' matter only through posted hidden fields: hidActiveDtlQucSlno picks the quotation whose items
''' are loaded, and hidSelectedQucSlnos lists the rows to convert.
''' </summary>
Public Class PharmacyStore_POconversion : Inherits System.Web.UI.Page

    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents updateProgress1 As Global.System.Web.UI.UpdateProgress
    Protected WithEvents hidAmtDecimal As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidTotalDecimal As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents rptMastDataList As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents hidActiveDtlQucSlno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents BTNloadDetails As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents divMastData As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents hidActiveDtlQuNO As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidActiveRowIndex As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents divpurchasemain As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptDetailDataList As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents divDetailData As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents cmdClose As Global.System.Web.UI.WebControls.Button
    Protected WithEvents cmdConvert As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents hidSelectedQucSlnos As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' Shared helper for the session check, startup-script registration, log writing and dd/MM/yyyy
    ''' date parsing used throughout the page.
    ''' </summary>
    Private _genFun As New GenFunction

    ''' <summary>
    ''' The four script registrations run on every request, postbacks included, so the client setup
    ''' is queued again after each round trip. Data is fetched only on the first request; on
    ''' postbacks the repeaters keep their items from view state, which cmdConvert_ServerClick walks
    ''' to find the checked rows.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _genFun.CheckSession()
        _genFun.RunScript(Me, "SetDataTable();", True)
        _genFun.RunScript(Me, "setBckgClr();", True)
        _genFun.RunScript(Me, "makeSupplierEnableOrDisable();", True)
        _genFun.RunScript(Me, "var wHeight = $(window).height() - 120; $('#SummaryDiv').css({ height: wHeight + 10 + 'px' });", True)

        If Not Page.IsPostBack Then

            GetDecimalInformationToHiddenFields()

            LoadMasterList()

        End If

    End Sub

    ''' <summary>
    ''' Reads the first row of the hospital inventory settings. A blank or whitespace value falls
    ''' back to 4 places for amounts and 2 for totals, e.g. HON_DECIMAL " " trims to length 0 and
    ''' gives 2. Any exception, including an empty table where Rows(0) throws, is logged and the
    ''' function returns False, leaving both hidden fields as the markup set them.
    ''' </summary>
    Private Function GetDecimalInformationToHiddenFields() As Boolean

        Try
            Dim objPharmacyStoreBLL As New PharmacyStoreBLL
            Dim dtDecimal As DataTable = objPharmacyStoreBLL.GetInventorySettingsForHospital
            If dtDecimal.Rows(0)("HON_INVENTORYDECIMAL").ToString.Trim.Length > 0 Then
                hidAmtDecimal.Value = dtDecimal.Rows(0)("HON_INVENTORYDECIMAL")
            Else
                hidAmtDecimal.Value = 4
            End If
            If dtDecimal.Rows(0)("HON_DECIMAL").ToString.Trim.Length > 0 Then
                hidTotalDecimal.Value = dtDecimal.Rows(0)("HON_DECIMAL")
            Else
                hidTotalDecimal.Value = 2
            End If
            Return True
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Binds a zero-row table carrying the master grid's field names, so the repeater is rebound to
    ''' an empty source instead of keeping rows from an earlier binding. Every column is untyped
    ''' because no values are ever added.
    ''' </summary>
    Public Sub InitializeMasterRepeater()
        Dim dt As New DataTable()
        dt.Columns.Add("MARK")
        dt.Columns.Add("QU_NO")
        dt.Columns.Add("SU_CODE")
        dt.Columns.Add("SUC_NAME")
        dt.Columns.Add("SUC_DELIVERY")
        dt.Columns.Add("QUC_SLNO")
        dt.Columns.Add("MF_CODE")
        dt.Columns.Add("MFC_DESC")
        dt.Columns.Add("AMT")
        dt.Columns.Add("QUN_TAX")
        dt.Columns.Add("POD_EDD")
        dt.Columns.Add("POD_VALIDUPTO")

        Me.rptMastDataList.DataSource = dt
        Me.rptMastDataList.DataBind()
    End Sub
    ''' <summary>
    ''' Same empty binding for the item grid; LoadDetailList uses it so items from a previously
    ''' selected quotation disappear when the newly selected one has none.
    ''' </summary>
    Public Sub InitializeDetailRepeater()
        Dim dt As New DataTable()

        dt.Columns.Add("MC_CODE")
        dt.Columns.Add("MCC_ALIAS")
        dt.Columns.Add("QU_NO")
        dt.Columns.Add("IT_CODE")
        dt.Columns.Add("ITC_DESC")
        dt.Columns.Add("QUN_QTY")
        dt.Columns.Add("QUN_FREEQTY")
        dt.Columns.Add("QUN_RATE")
        dt.Columns.Add("QUN_TAXAMT")
        dt.Columns.Add("QUN_DISAMT")
        dt.Columns.Add("NETFIGURE")
        dt.Columns.Add("QUN_NETAMT")


        Me.rptDetailDataList.DataSource = dt
        Me.rptDetailDataList.DataBind()

    End Sub

    ''' <summary>
    ''' Master rows are scoped by the session's HoCode and StoreCounter, with Date.MinValue for both
    ''' date arguments. When rows exist, a script passes the first table row to WriteQuNo; when none
    ''' exist, the empty binding is used.
    ''' </summary>
    Public Sub LoadMasterList()

        Dim dtMastData As DataTable = New PharmacyStoreBLL().GetPOConversionMastListData(Session("HoCode"), Session("StoreCounter"), Date.MinValue, Date.MinValue)
        If dtMastData.Rows.Count > 0 Then
            Me.rptMastDataList.DataSource = dtMastData
            Me.rptMastDataList.DataBind()
            _genFun.RunScript(Me, "WriteQuNo($('#tblMastDataList tbody').find('tr:first'));", True)
        Else
            InitializeMasterRepeater()
        End If
    End Sub

    ''' <summary>
    ''' The quotation serial is taken from hidActiveDtlQucSlno, which server code never writes, so
    ''' its value is whatever the browser posted with the BTNloadDetails click.
    ''' </summary>
    Public Sub LoadDetailList()

        Dim dtDetailData As DataTable = New PharmacyStoreBLL().GetPOConversionDetailListData(Trim(hidActiveDtlQucSlno.Value))

        If dtDetailData.Rows.Count > 0 Then
            Me.rptDetailDataList.DataSource = dtDetailData
            Me.rptDetailDataList.DataBind()
        Else
            InitializeDetailRepeater()
        End If


    End Sub


    ''' <summary>
    ''' Any failure while loading items is logged and reported as a warning, leaving the item grid
    ''' as it was. setBckgClr is queued again after the rebind, so it is registered twice on this
    ''' request.
    ''' </summary>
    Protected Sub BTNloadDetails_ServerClick(sender As Object, e As EventArgs) Handles BTNloadDetails.ServerClick

        Try

            LoadDetailList()
            _genFun.RunScript(Me, "setBckgClr();", True)

        Catch ex As Exception
            _genFun.RunScript(Me, "ShowError('Warning','Items under quotation loading failed');", True)
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub


    ''' <summary>
    ''' Page method called by the browser; being Shared it has no page instance and reads the
    ''' session through HttpContext. It returns an HTML list fragment, not data. Only the "Supplier"
    ''' type builds a list; any other type returns an empty string. A missing dictionary key throws
    ''' and ends in the catch, which returns "List initializing Error".
    ''' </summary>
    <WebMethod()>
    Public Shared Function LoadAjax(ByVal paramData As Dictionary(Of String, String)) As String

        Dim _Data As DataTable = New DataTable

        Dim sbHTML As New Text.StringBuilder

        Try

            ' Len of a missing session value is 0, so an absent UserCode is treated the same as an
            ' expired session.
            If Len(HttpContext.Current.Session("UserCode")) <= 0 Then
                sbHTML.AppendLine("<Ul>")
                sbHTML.AppendLine("<li><a><span style='color:red'>Session Expired</span></a><li>")
                sbHTML.AppendLine("</Ul>")

                Return sbHTML.ToString
            End If

            Select Case paramData("Type")

                Case "Supplier"
                    _Data = New PharmacyStoreBLL().GetSupplier(Trim(HttpContext.Current.Session("StoreCounter")), paramData("sFilter"), "")
                    If _Data.Rows.Count > 0 Then
                        sbHTML.AppendLine("<Ul style='white-space: nowrap;'>")
                        For Each dr As DataRow In _Data.Rows
                            ' Each item's onclick calls InsertSupplier with the name, code,
                            ' delivery value and target control id. Every argument goes through
                            ' JsAttrArg so quotes or markup in stored data stay inside the script
                            ' string and the attribute. ProperCase turns "GENERAL SUPPLIES" into
                            ' "General Supplies" before display and before it is passed.
                            sbHTML.AppendLine("<li><a href='javascript:void(0)' onclick=""" & _
                                              "javascript:InsertSupplier('" + JsAttrArg(StrConv(dr("SUC_NAME"), VbStrConv.ProperCase)) + "','" & JsAttrArg(Convert.ToString(dr("SU_CODE"))) & "','" & JsAttrArg(Convert.ToString(dr("SUC_DELIVERY"))) & "','" & JsAttrArg(Trim(paramData("CtrlId"))) & "');"">" & _
                                              HighlightFilter(StrConv(dr("SUC_NAME"), VbStrConv.ProperCase), paramData("sFilter")) & "</a></li>")
                        Next
                        sbHTML.AppendLine("</Ul>")

                    Else
                        sbHTML.AppendLine("<Ul>")
                        sbHTML.AppendLine("<li><a><span style='color:red'>No Data Found</span></a><li>")
                        sbHTML.AppendLine("</Ul>")
                    End If

            End Select

            Return sbHTML.ToString

        Catch ex As Exception
            Dim _genFun As New GenFunction()
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return "List initializing Error"

        End Try

    End Function

    ''' <summary>
    ''' Encodes in two layers for a single-quoted script literal inside a double-quoted HTML
    ''' attribute. The browser undoes the attribute encoding first and the script parser then sees
    ''' the JavaScript escaping. Applying them in the opposite order would leave the outer attribute
    ''' layer wrong.
    ''' </summary>
    Private Shared Function JsAttrArg(ByVal value As String) As String
        Return HttpUtility.HtmlAttributeEncode(HttpUtility.JavaScriptStringEncode(value))
    End Function

    ''' <summary>
    ''' Wraps each case-insensitive occurrence of the filter in a red span and HTML-encodes every
    ''' piece of text. Regex.Escape makes characters such as "." or "(" match literally. Example:
    ''' "Medi Plus" with filter "med" matches at index 0 with length 3, giving a span around "Med"
    ''' followed by "i Plus". An empty filter matches at every position with zero length, so the
    ''' text comes back unchanged apart from empty spans.
    ''' </summary>
    Private Shared Function HighlightFilter(ByVal text As String, ByVal filter As String) As String
        Dim sb As New StringBuilder
        Dim lastIndex As Integer = 0
        For Each m As Match In Regex.Matches(text, Regex.Escape(filter), RegexOptions.IgnoreCase)
            sb.Append(HttpUtility.HtmlEncode(text.Substring(lastIndex, m.Index - lastIndex)))
            sb.Append("<span style='color:red'>").Append(HttpUtility.HtmlEncode(m.Value)).Append("</span>")
            lastIndex = m.Index + m.Length
        Next
        sb.Append(HttpUtility.HtmlEncode(text.Substring(lastIndex)))
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Builds one master record per row that is both listed in hidSelectedQucSlnos and checked,
    ''' then saves them all in a single SavePOconversion call. Any validation failure leaves the
    ''' handler before that call, so nothing is saved for the other rows either.
    ''' </summary>
    Protected Sub cmdConvert_ServerClick(sender As Object, e As EventArgs) Handles cmdConvert.ServerClick


        Try

            Dim itemList As New List(Of POconversionMastDto)
            Dim isItemAvl As Boolean = False

            Dim selectedQucSlnos As String = hidSelectedQucSlnos.Value

            For Each Row As RepeaterItem In Me.rptMastDataList.Items
                Dim chkBoxStatus As HtmlInputCheckBox = CType(Row.FindControl("chkmark"), HtmlInputCheckBox)

                Dim chkBoxQuSlno As String = Trim(chkBoxStatus.Attributes("data-qucslno"))

                ' Contains is a plain substring test on the posted text, so serial "12" is found
                ' inside "112"; the Checked test below is the second condition a row must pass.
                If Trim(selectedQucSlnos).Contains(chkBoxQuSlno) = True Then
                    If chkBoxStatus.Checked = True Then

                        ' A row without a supplier code stops the whole conversion, and any rows
                        ' already collected are discarded.
                        If Len(Trim(CType(Row.FindControl("hidSUCODE"), HtmlInputHidden).Value)) <= 0 Then
                            _genFun.RunScript(Me, "ShowError('Warning','Supplier not found');", True)
                            CType(Row.FindControl("hidSUCODE"), HtmlInputHidden).Focus()
                            Exit Sub
                        Else
                            ' A row that gets past the supplier check either reaches itemList.Add
                            ' or exits the handler. So when the loop finishes with isItemAvl True,
                            ' the list holds at least one record.
                            If isItemAvl = False Then
                                isItemAvl = True
                            End If

                            Dim objMast As New POconversionMastDto
                            objMast.POMSupplierCode = Trim(CType(Row.FindControl("hidSUCODE"), HtmlInputHidden).Value)
                            objMast.POMmanufacturerCode = Trim(CType(Row.FindControl("hidMFCCODE"), HtmlInputHidden).Value)
                            objMast.POMdate = Now()
                            ' The financial year is looked up separately for each row from the
                            ' current date.
                            objMast.POMFinanceYear = New SettingsBLL().GetFinancialYear(Now.Date)
                            objMast.POMUser = Trim(Session("UserCode"))
                            ' Val reads a leading number and gives 0 for blank or non-numeric
                            ' text, e.g. "12.5abc" becomes 12.5.
                            objMast.POMamount = Val(Trim(CType(Row.FindControl("hidAMT"), HtmlInputHidden).Value))
                            objMast.POMStoreCode = Trim(Session("StoreCounter"))
                            objMast.POMmhCode = Trim(Session("HoCode"))
                            objMast.POMtaxAmount = Val(Trim(CType(Row.FindControl("hidTax"), HtmlInputHidden).Value))
                            objMast.POMtype = "P"

                            ' The validity date must convert in dd/MM/yyyy form or the whole
                            ' conversion stops. The expected-delivery date is optional: it is
                            ' parsed only when non-blank and otherwise is not assigned here.
                            If _genFun.ConvertToDate(Trim(CType(Row.FindControl("hidPOvalidUpto"), HtmlInputHidden).Value), objMast.POMvalidUpto, "dd/MM/yyyy") = False Then
                                _genFun.RunScript(Me, "ShowError('Warning','Validity date processing error');", True)
                                Exit Sub
                            Else
                                If Len(Trim(CType(Row.FindControl("hidEDdate"), HtmlInputHidden).Value)) > 0 Then
                                    If _genFun.ConvertToDate(Trim(CType(Row.FindControl("hidEDdate"), HtmlInputHidden).Value), objMast.POMedDate, "dd/MM/yyyy") = False Then
                                        _genFun.RunScript(Me, "ShowError('Warning','Date processing error');", True)
                                        Exit Sub
                                    End If
                                End If
                            End If

                            objMast.POMpayment = Trim(CType(Row.FindControl("hidSUCDELIVERY"), HtmlInputHidden).Value)
                            objMast.QUCSLNO_TransferUpdate = chkBoxQuSlno
                            Dim detailList As New List(Of POconversionDetailDto)
                            ' Item lines come from a fresh query per serial, not from the item
                            ' repeater. Each checked row therefore gets its own lines, whether or
                            ' not its items are the ones currently on screen.
                            Dim DTdetail As DataTable = New PharmacyStoreBLL().GetPOConversionDetailListData(chkBoxQuSlno)
                            If DTdetail.Rows.Count > 0 Then
                                For Each drw As DataRow In DTdetail.Rows
                                    Dim objDetail As New POconversionDetailDto

                                    objDetail.PODdate = Now()
                                    ' Each DBNull column becomes an empty string for text fields
                                    ' or 0 for numeric ones, so a line is never dropped for
                                    ' missing values.
                                    objDetail.PODitem = If(IsDBNull(drw("IT_CODE")), "", Trim(drw("IT_CODE")))
                                    objDetail.PODquotDocNum = If(IsDBNull(drw("QUC_SLNO")), "", Trim(drw("QUC_SLNO")))
                                    objDetail.PODitemQty = If(IsDBNull(drw("QUN_QTY")), 0, drw("QUN_QTY"))
                                    objDetail.PODitemRate = If(IsDBNull(drw("QUN_RATE")), 0, drw("QUN_RATE"))
                                    objDetail.PODquNum = If(IsDBNull(drw("QU_NO")), "", Trim(drw("QU_NO")))
                                    ' Every item line takes the master's expected-delivery date.
                                    objDetail.PODtDelayDate = objMast.POMedDate
                                    objDetail.PODorgMRP = If(IsDBNull(drw("QUN_MRP")), 0, drw("QUN_MRP"))
                                    objDetail.PODtaxCode = If(IsDBNull(drw("TX_CODE")), "", Trim(drw("TX_CODE")))
                                    objDetail.PODstoreCode = Trim(Session("StoreCounter"))
                                    objDetail.PODmhCode = Trim(Session("HoCode"))
                                    objDetail.PODdisPer = If(IsDBNull(drw("QUN_DISPER")), 0, drw("QUN_DISPER"))
                                    objDetail.PODtaxAmount = If(IsDBNull(drw("QUN_TAXAMT")), 0, drw("QUN_TAXAMT"))
                                    objDetail.PODvalue = If(IsDBNull(drw("NETFIGURE")), 0, drw("NETFIGURE"))
                                    objDetail.PODdisAmount = If(IsDBNull(drw("QUN_DISAMT")), 0, drw("QUN_DISAMT"))
                                    objDetail.PODfreeQty = If(IsDBNull(drw("QUN_FREEQTY")), 0, drw("QUN_FREEQTY"))
                                    detailList.Add(objDetail)

                                Next
                                objMast.POconversionDetailList = detailList
                            Else
                                ' A quotation with no item lines stops the conversion, so a record
                                ' is never saved without lines.
                                _genFun.RunScript(Me, "ShowError('Warning','Unable to access quotation details against supplier');", True)
                                Exit Sub
                            End If

                            itemList.Add(objMast)
                        End If
                    End If
                End If
            Next

            If isItemAvl = False Then
                _genFun.RunScript(Me, "ShowError('Warning','No item selected to process');", True)
                Exit Sub
            End If


            ' A False result is turned into an exception, so both a failed save and any earlier
            ' error end in the catch block, which logs and shows "Save failed". On success, the
            ' page reloads so a fresh first request rebuilds both lists.
            Dim isSaved As Boolean = New PharmacyStoreBLL().SavePOconversion(itemList)
            If isSaved = True Then

                _genFun.RunScript(Me, "ShowError('Info','Converted Successfully');location.reload();", True)

            Else
                Throw New Exception("Save failed at DAL")
            End If


        Catch ex As Exception

            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Warning','Save failed');", True)
        End Try

    End Sub

End Class
