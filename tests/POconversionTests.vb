Imports Cylaza.Mediware.CAS.Core

' The page's jobs, each through the page as the host serves it, on rows each test inserts itself.
Public Class POconversionTests

    ''' <summary>
    ''' The arguments are taken as name, value pairs. A later duplicate name overwrites an earlier
    ''' one, and an odd count throws on the last name.
    ''' </summary>
    Private Shared Function Fields(ByVal ParamArray pairs() As String) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For i As Integer = 0 To pairs.Length - 1 Step 2
            result(pairs(i)) = pairs(i + 1)
        Next
        Return result
    End Function

    ''' <summary>
    ''' count(*) comes back as a PostgreSQL bigint, which converts to Long.
    ''' </summary>
    Private Shared Function Count(ByVal sql As String) As Long
        Return CLng(PageClient.Execute(sql))
    End Function

    ' Seeds a store's rows and opens its page signed in; row1 and row2 are the master rows of Q<key>1 and Q<key>2.
    Private Shared Function OpenSeeded(ByRef key As String, ByRef row1 As String, ByRef row2 As String) As PageClient
        ' Each test gets a fresh random key, so its hospital, store and quotations do not clash
        ' with rows from other runs.
        key = PageClient.Seed()
        Dim client As PageClient = PageClient.SignedIn("H" & key, "S" & key)
        client.Open()
        ' The row prefixes let a test name a row's own fields, such as its chkmark or hidSUCODE,
        ' in a postback.
        row1 = client.MasterRow("Q" & key & "1")
        row2 = client.MasterRow("Q" & key & "2")
        Return client
    End Function

    <Fact>
    Public Sub OpenPage_ListsTheStoresPendingQuotationsWithTheFirstActive_SignedOutGoesToSignIn()
        Dim key As String = PageClient.Seed()
        Dim html As String = PageClient.SignedIn("H" & key, "S" & key).Open()
        ' QU1 is expected before QU2, with totals 306.250 (131.25 + 175) and 71.400, shown with
        ' the seeded 3 decimals.
        Assert.Matches("QU" & key & "1\s*<input[^>]*hidQUNO[\s\S]*306\.250\s*<input[\s\S]*QU" & key & "2\s*<input[\s\S]*71\.400\s*<input", html)
        ' Q3 belongs to store T<key>, so the store filter leaves it out.
        Assert.DoesNotContain("QU" & key & "3", html)
        Assert.Contains("WriteQuNo($('#tblMastDataList tbody').find('tr:first'));", html)

        Dim signedOut As New PageClient
        signedOut.Open()
        ' A client with no session cookie is redirected by CheckSession, and the final URL is the
        ' sign-in page.
        Assert.Equal("/Login.aspx", signedOut.LastUrl.AbsolutePath)
    End Sub

    <Fact>
    Public Sub OpenPage_FallsBackTo4And2DecimalsWhereTheHospitalHasNone()
        ' The hospital is seeded with NULL decimals. The test expects rates at 4 places and
        ' amounts at 2, so 306.25 appears.
        Dim key As String = PageClient.Seed("NULL", "NULL")
        Dim html As String = PageClient.SignedIn("H" & key, "S" & key).Open()
        Assert.Contains("id=""hidAmtDecimal"" type=""hidden"" value=""4""", html)
        Assert.Contains("id=""hidTotalDecimal"" type=""hidden"" value=""2""", html)
        Assert.Matches("306\.25\s*<input", html)
    End Sub

    <Fact>
    Public Sub LoadDetails_ListsTheActiveQuotationsItems()
        Dim key As String = PageClient.Seed()
        Dim client As PageClient = PageClient.SignedIn("H" & key, "S" & key)
        client.Open()
        ' Only Q2's serial is posted, so only its single Amoxicillin line is expected: quantity
        ' 20, rate 3.4 and net 71.4.
        Dim html As String = client.PostBack("BTNloadDetails", Fields("hidActiveDtlQucSlno", "Q" & key & "2"))
        Assert.Matches("AMX" & key & "[\s\S]*Amoxicillin " & key & "[\s\S]*20\.000[\s\S]*3\.400[\s\S]*71\.400", html)
        Assert.DoesNotContain("Paracetamol " & key, html)
    End Sub

    <Fact>
    Public Sub SupplierLookup_FindsByPartOfTheNameInAnyCase_ElseSaysSo()
        Dim key As String = PageClient.Seed()
        Dim client As PageClient = PageClient.SignedIn("H" & key, "S" & key)
        ' The upper-case filter still matches "Medi Supplies <key>" because the supplier query
        ' lowers both sides.
        Dim found As String = Lookup(client, "SUPPLIES " & key)
        Assert.Contains("<span style='color:red'>Supplies " & StrConv(key, VbStrConv.ProperCase) & "</span>", found)
        Assert.Contains("InsertSupplier('Medi Supplies ", found)
        Assert.Contains("','SU" & key & "','Credit 30 days','txtBox');", found)
        Assert.Contains("No Data Found", Lookup(client, "no such " & key))
        ' A client that never signed in gets the expired-session answer instead of data.
        Assert.Contains("Session Expired", Lookup(New PageClient, "SUPPLIES " & key))
    End Sub

    Private Shared Function Lookup(ByVal client As PageClient, ByVal filter As String) As String
        Dim serializer As New JavaScriptSerializer
        ' The page method expects a JSON body with a paramData object.
        Dim body As String = serializer.Serialize(New With {.paramData = New With {.Type = "Supplier", .sFilter = filter, .CtrlId = "txtBox"}})
        Dim answer As String = client.Send(PageClient.PagePath & "/LoadAjax", body, "application/json; charset=utf-8")
        ' ASP.NET page methods wrap their return value in a "d" property.
        Return serializer.Deserialize(Of Dictionary(Of String, String))(answer)("d")
    End Function

    <Fact>
    Public Sub Convert_MakesTheTickedRowsPurchaseOrders_WithOrWithoutExpectedDelivery()
        Dim key As String = Nothing, row1 As String = Nothing, row2 As String = Nothing
        Dim client As PageClient = OpenSeeded(key, row1, row2)
        ' Q2 was seeded without a supplier, so the test supplies one for it. Checkboxes are not
        ' among the fields PostBack carries, so both rows are ticked here explicitly.
        Dim html As String = client.PostBack("cmdConvert", Fields(row1 & "chkmark", "on", row2 & "chkmark", "on", row2 & "hidSUCODE", "SU" & key,
                                                                  "hidSelectedQucSlnos", "Q" & key & "1,Q" & key & "2"))
        Assert.Contains("ShowError('Info','Converted Successfully');", html)
        ' The amount is 131.25 + 175 = 306.25. The expected delivery date is Q1's seeded
        ' 2031-01-10, and the user is TESTER from SignedIn.
        Assert.Equal(1L, Count("SELECT count(*) FROM purchase_order WHERE quc_slno = 'Q" & key & "1' AND pom_eddate = '2031-01-10' AND pom_amount = 306.25 AND pom_user = 'TESTER'"))
        ' Both of Q1's item lines are expected to carry the order's expected delivery date as
        ' their delay date.
        Assert.Equal(2L, Count("SELECT count(*) FROM purchase_order_item JOIN purchase_order USING (pom_no) WHERE quc_slno = 'Q" & key & "1' AND pod_delaydate = '2031-01-10'"))
        ' Q2 has no expected delivery date, so its order's pom_eddate is expected to be NULL.
        Assert.Equal(1L, Count("SELECT count(*) FROM purchase_order JOIN purchase_order_item USING (pom_no) WHERE quc_slno = 'Q" & key & "2' AND pom_eddate IS NULL AND pom_suppliercode = 'SU" & key & "'"))
        Dim after As String = client.Open()
        Assert.DoesNotContain("QU" & key & "1", after)
        Assert.DoesNotContain("QU" & key & "2", after)
    End Sub

    <Fact>
    Public Sub Convert_RefusesARowWithoutSupplierOrValidity_AndNothingTicked()
        Dim key As String = Nothing, row1 As String = Nothing, row2 As String = Nothing
        Dim client As PageClient = OpenSeeded(key, row1, row2)
        Dim both As String = "Q" & key & "1,Q" & key & "2"
        ' Row 2 is ticked without any supplier code, which should stop the conversion.
        Assert.Contains("ShowError('Warning','Supplier not found');", client.PostBack("cmdConvert", Fields(row1 & "chkmark", "on", row2 & "chkmark", "on", "hidSelectedQucSlnos", both)))
        ' Blanking row 1's validity field should stop the conversion with a date error.
        Assert.Contains("ShowError('Warning','Validity date processing error');", client.PostBack("cmdConvert", Fields(row1 & "chkmark", "on", row1 & "hidPOvalidUpto", "", "hidSelectedQucSlnos", both)))
        ' With no changes, no checkbox is posted, so nothing counts as ticked.
        Assert.Contains("ShowError('Warning','No item selected to process');", client.PostBack("cmdConvert", Fields()))
        Assert.Equal(0L, Count("SELECT count(*) FROM purchase_order WHERE quc_slno LIKE 'Q" & key & "%'"))
    End Sub

    <Fact>
    Public Sub SavePOconversion_SavesAllOrNothing()
        Dim key As String = Nothing, row1 As String = Nothing, row2 As String = Nothing
        Dim client As PageClient = OpenSeeded(key, row1, row2)
        ' NO<key> matches no seeded supplier. The test expects the save to fail, and Q1's order,
        ' inserted before Q2's in the same transaction, to be rolled back.
        Dim html As String = client.PostBack("cmdConvert", Fields(row1 & "chkmark", "on", row2 & "chkmark", "on", row2 & "hidSUCODE", "NO" & key,
                                                                  "hidSelectedQucSlnos", "Q" & key & "1,Q" & key & "2"))
        Assert.Contains("ShowError('Warning','Save failed');", html)
        Assert.Equal(0L, Count("SELECT count(*) FROM purchase_order WHERE quc_slno LIKE 'Q" & key & "%'"))
        ' Q1 still appears after the failed save because its converted flag was rolled back too.
        Assert.Contains("QU" & key & "1", client.Open())
    End Sub

    <Fact>
    Public Sub ConvertToDate_TakesOnlyADateInThatFormat()
        Dim result As Date
        Assert.True(New GenFunction().ConvertToDate("31/01/2031", result, "dd/MM/yyyy"))
        Assert.Equal(New Date(2031, 1, 31), result)
        Assert.False(New GenFunction().ConvertToDate("2031-01-31", result, "dd/MM/yyyy"))
        ' The 31st of February is not a real date, so parsing fails even though the text has the
        ' right shape.
        Assert.False(New GenFunction().ConvertToDate("31/02/2031", result, "dd/MM/yyyy"))
    End Sub

    <Fact>
    Public Sub GetFinancialYear_PicksTheYearThatHoldsTheDate()
        Dim key As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        PageClient.Execute("INSERT INTO financial_year VALUES ('A" & key & "', '2091-04-01', '2092-03-31'), ('B" & key & "', '2092-04-01', '2093-03-31')")
        Try
            ' BETWEEN includes both ends. The last day of A's range, 2092-03-31, gives A, and the
            ' next day, 2092-04-01, gives B.
            Assert.Equal("A" & key, New SettingsBLL().GetFinancialYear(New Date(2092, 3, 31)))
            Assert.Equal("B" & key, New SettingsBLL().GetFinancialYear(New Date(2092, 4, 1)))
        Finally
            ' The rows are deleted in Finally, so they are cleaned up even when an assertion
            ' fails.
            PageClient.Execute("DELETE FROM financial_year WHERE fy_code IN ('A" & key & "', 'B" & key & "')")
        End Try
    End Sub

End Class
