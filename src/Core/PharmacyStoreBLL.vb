Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Each method opens its own connection through DataAccess. Only SavePOconversion shares one
    ''' connection and one transaction across its statements.
    ''' </summary>
    Public Class PharmacyStoreBLL

        ' The decimals of the signed-in hospital: HON_INVENTORYDECIMAL for rates, HON_DECIMAL for amounts.
        Public Function GetInventorySettingsForHospital() As DataTable
            ' The hospital code comes from the session key that sign-in sets. A hospital with no
            ' stored decimals comes back as DBNull, and the caller must handle that.
            Return GetDataTable("SELECT hon_inventorydecimal, hon_decimal FROM hospital WHERE ho_code = @ho", New NpgsqlParameter("ho", CStr(HttpContext.Current.Session("HoCode"))))
        End Function

        ' The suppliers' quotations of the hospital's store not yet converted; Date.MinValue is no bound.
        Public Function GetPOConversionMastListData(ByVal hoCode As String, ByVal storeCounter As String, ByVal fromDate As Date, ByVal toDate As Date) As DataTable
            Dim sql As String = "SELECT '' AS mark, q.qu_no, q.su_code, s.suc_name, s.suc_delivery, q.quc_slno, q.mf_code, m.mfc_desc," &
                " COALESCE(SUM(i.qun_netamt), 0) AS amt, COALESCE(SUM(i.qun_taxamt), 0) AS qun_tax, q.quc_edd AS pod_edd, q.quc_validupto AS pod_validupto" &
                " FROM quotation q LEFT JOIN supplier s ON s.su_code = q.su_code LEFT JOIN manufacturer m ON m.mf_code = q.mf_code" &
                " LEFT JOIN quotation_item i ON i.quc_slno = q.quc_slno" &
                " WHERE q.ho_code = @ho AND q.quc_storecounter = @store AND NOT q.quc_converted"
            ' Each bound is added on its own. A fromDate with toDate = Date.MinValue limits only
            ' the start.
            If fromDate <> Date.MinValue Then sql &= " AND q.quc_date >= @from"
            If toDate <> Date.MinValue Then sql &= " AND q.quc_date <= @to"
            sql &= " GROUP BY q.quc_slno, s.su_code, m.mf_code ORDER BY q.quc_date, q.quc_slno"
            ' Both date parameters are bound whatever the WHERE clause holds. .Date drops any time
            ' of day, so a bound compares as that day's midnight.
            Return GetDataTable(sql, New NpgsqlParameter("ho", hoCode), New NpgsqlParameter("store", storeCounter),
                                New NpgsqlParameter("from", fromDate.Date), New NpgsqlParameter("to", toDate.Date))
        End Function

        ' The item lines of a supplier's quotation.
        Public Function GetPOConversionDetailListData(ByVal qucSlno As String) As DataTable
            ' netfigure is the net amount per unit. For example, 71.4 / 20 = 3.57, and 175 / 50 =
            ' 3.5. NULLIF gives NULL for a zero quantity instead of a division error.
            Return GetDataTable("SELECT it.mc_code, it.mcc_alias, q.qu_no, i.it_code, it.itc_desc, i.qun_qty, i.qun_freeqty, i.qun_rate, i.qun_taxamt, i.qun_disamt," &
                " ROUND(i.qun_netamt / NULLIF(i.qun_qty, 0), 4) AS netfigure, i.qun_netamt, i.quc_slno, i.qun_mrp, i.tx_code, i.qun_disper" &
                " FROM quotation_item i JOIN quotation q ON q.quc_slno = i.quc_slno JOIN item it ON it.it_code = i.it_code" &
                " WHERE i.quc_slno = @slno ORDER BY it.itc_desc", New NpgsqlParameter("slno", qucSlno))
        End Function

        ' The suppliers whose name holds the filter, in any case.
        Public Function GetSupplier(ByVal storeCounter As String, ByVal filter As String, ByVal supplierCode As String) As DataTable
            ' Both sides are lowered before strpos, so the filter "SUPPLIES x" finds "Medi
            ' Supplies x". Only the filter narrows the rows.
            Return GetDataTable("SELECT su_code, suc_name, suc_delivery FROM supplier WHERE strpos(lower(suc_name), lower(@filter)) > 0 ORDER BY suc_name",
                                New NpgsqlParameter("filter", filter))
        End Function

        ' Makes each quotation a purchase order with its lines and marks the quotation converted, all in one transaction.
        Public Function SavePOconversion(ByVal poList As List(Of POconversionMastDto)) As Boolean
            ' All orders share one transaction. If one quotation fails, the orders already
            ' inserted for earlier quotations are undone too.
            Using connection As NpgsqlConnection = OpenConnection(), transaction As NpgsqlTransaction = connection.BeginTransaction()
                Try
                    For Each mast As POconversionMastDto In poList
                        ' RETURNING hands back the order's generated pom_no. ExecuteScalar reads
                        ' it, and it is then written on every item line.
                        Dim command As New NpgsqlCommand("INSERT INTO purchase_order (pom_date, pom_financeyear, pom_type, pom_suppliercode, pom_manufacturercode, pom_user," &
                            " pom_amount, pom_taxamount, pom_storecode, pom_mhcode, pom_validupto, pom_eddate, pom_payment, quc_slno)" &
                            " VALUES (@date, @year, @type, @supplier, @manufacturer, @user, @amount, @tax, @store, @ho, @validupto, @edd, @payment, @slno) RETURNING pom_no", connection, transaction)
                        command.Parameters.AddWithValue("date", mast.POMdate)
                        command.Parameters.AddWithValue("year", mast.POMFinanceYear)
                        command.Parameters.AddWithValue("type", mast.POMtype)
                        command.Parameters.AddWithValue("supplier", mast.POMSupplierCode)
                        command.Parameters.AddWithValue("manufacturer", mast.POMmanufacturerCode)
                        command.Parameters.AddWithValue("user", mast.POMUser)
                        command.Parameters.AddWithValue("amount", mast.POMamount)
                        command.Parameters.AddWithValue("tax", mast.POMtaxAmount)
                        command.Parameters.AddWithValue("store", mast.POMStoreCode)
                        command.Parameters.AddWithValue("ho", mast.POMmhCode)
                        ' A Date.MinValue validity date or expected delivery date is stored as
                        ' NULL.
                        command.Parameters.AddWithValue("validupto", DateOrNull(mast.POMvalidUpto))
                        command.Parameters.AddWithValue("edd", DateOrNull(mast.POMedDate))
                        command.Parameters.AddWithValue("payment", mast.POMpayment)
                        command.Parameters.AddWithValue("slno", mast.QUCSLNO_TransferUpdate)
                        Dim pomNo As Integer = CInt(command.ExecuteScalar())

                        ' A Nothing line list throws here. The Catch then rolls back the whole
                        ' batch and returns False.
                        For Each line As POconversionDetailDto In mast.POconversionDetailList
                            command = New NpgsqlCommand("INSERT INTO purchase_order_item (pom_no, pod_date, pod_item, pod_quotdocnum, pod_qunum, pod_itemqty, pod_freeqty, pod_itemrate," &
                                " pod_orgmrp, pod_taxcode, pod_taxamount, pod_disper, pod_disamount, pod_value, pod_delaydate, pod_storecode, pod_mhcode)" &
                                " VALUES (@pomno, @date, @item, @quotdoc, @quno, @qty, @freeqty, @rate, @mrp, @taxcode, @tax, @disper, @disamt, @value, @delay, @store, @ho)", connection, transaction)
                            ' pomNo ties each line to the order row inserted just above.
                            command.Parameters.AddWithValue("pomno", pomNo)
                            command.Parameters.AddWithValue("date", line.PODdate)
                            command.Parameters.AddWithValue("item", line.PODitem)
                            command.Parameters.AddWithValue("quotdoc", line.PODquotDocNum)
                            command.Parameters.AddWithValue("quno", line.PODquNum)
                            command.Parameters.AddWithValue("qty", line.PODitemQty)
                            command.Parameters.AddWithValue("freeqty", line.PODfreeQty)
                            command.Parameters.AddWithValue("rate", line.PODitemRate)
                            command.Parameters.AddWithValue("mrp", line.PODorgMRP)
                            command.Parameters.AddWithValue("taxcode", line.PODtaxCode)
                            command.Parameters.AddWithValue("tax", line.PODtaxAmount)
                            command.Parameters.AddWithValue("disper", line.PODdisPer)
                            command.Parameters.AddWithValue("disamt", line.PODdisAmount)
                            command.Parameters.AddWithValue("value", line.PODvalue)
                            command.Parameters.AddWithValue("delay", DateOrNull(line.PODtDelayDate))
                            command.Parameters.AddWithValue("store", line.PODstoreCode)
                            command.Parameters.AddWithValue("ho", line.PODmhCode)
                            command.ExecuteNonQuery()
                        Next

                        ' The master list keeps only quotations that are not converted, so this
                        ' flag takes the quotation off the page. It sits in the same transaction,
                        ' so it is rolled back together with its order.
                        command = New NpgsqlCommand("UPDATE quotation SET quc_converted = true WHERE quc_slno = @slno", connection, transaction)
                        command.Parameters.AddWithValue("slno", mast.QUCSLNO_TransferUpdate)
                        command.ExecuteNonQuery()
                    Next
                    ' The commit runs only after every quotation and line has been written. An
                    ' empty list commits nothing and returns True.
                    transaction.Commit()
                    Return True
                Catch ex As Exception
                    ' The exception is logged but not rethrown, so the caller learns of the
                    ' failure only from False.
                    transaction.Rollback()
                    Dim _genFun As New GenFunction()
                    _genFun.AddToLogFile("Method : SavePOconversion , Exception: " & ex.Message, ex, "", "")
                    Return False
                End Try
            End Using
        End Function

    End Class

End Namespace
