' A browser's part for the tests: a session with the page as the host serves it (cookies, the page's form
' fields, postbacks), and rows of the tests' own in the database that site/web.config names.
Public Class PageClient

    Public Shared ReadOnly Site As String = "http://127.0.0.1:" & Environment.GetEnvironmentVariable("WEB_PORT")
    Public Shared ReadOnly PagePath As String = "/PharmacyStore/POconversion.aspx"

    Private ReadOnly _cookies As New CookieContainer
    Public Property LastUrl As Uri
    Public Property Html As String

    ' Signs in through the sign-in stand-in, as a user of that hospital's store.
    Public Shared Function SignedIn(ByVal hoCode As String, ByVal storeCounter As String) As PageClient
        Dim client As New PageClient
        client.Send("/Login.aspx", "UserCode=TESTER&HoCode=" & hoCode & "&StoreCounter=" & storeCounter, "application/x-www-form-urlencoded")
        Return client
    End Function

    Public Function Send(ByVal path As String, Optional ByVal body As String = Nothing, Optional ByVal contentType As String = Nothing) As String
        Dim request As HttpWebRequest = CType(WebRequest.Create(Site & path), HttpWebRequest)
        request.CookieContainer = _cookies
        If body IsNot Nothing Then
            request.Method = "POST"
            request.ContentType = contentType
            Using writer As New IO.StreamWriter(request.GetRequestStream())
                writer.Write(body)
            End Using
        End If
        Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse), reader As New IO.StreamReader(response.GetResponseStream())
            LastUrl = response.ResponseUri
            Html = reader.ReadToEnd()
        End Using
        Return Html
    End Function

    Public Function Open() As String
        Return Send(PagePath)
    End Function

    ' Posts the page's form back as the browser's __doPostBack would: its hidden and text fields, changed or added to, the target's event raised.
    Public Function PostBack(ByVal target As String, ByVal changes As Dictionary(Of String, String)) As String
        Dim fields As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input [^>]*>")
            Dim name As String = Attribute(input.Value, "name")
            If name IsNot Nothing AndAlso {"hidden", "text"}.Contains(Attribute(input.Value, "type")) Then fields(name) = WebUtility.HtmlDecode(If(Attribute(input.Value, "value"), ""))
        Next
        For Each change In changes
            fields(change.Key) = change.Value
        Next
        fields("__EVENTTARGET") = target
        Return Send(PagePath, String.Join("&", fields.Select(Function(f) f.Key & "=" & WebUtility.UrlEncode(f.Value))), "application/x-www-form-urlencoded")
    End Function

    ' The name prefix of the master row whose checkbox carries that QUC_SLNO, as "rptMastDataList$ctl01$".
    Public Function MasterRow(ByVal qucSlno As String) As String
        Dim name As String = Regex.Match(Html, "name=""([^""]+)chkmark""[^>]*data-qucslno=""" & qucSlno & """").Groups(1).Value
        Assert.NotEqual("", name)
        Return name
    End Function

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Dim found As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(found.Success, found.Groups(1).Value, Nothing)
    End Function

    Public Shared Function Execute(ByVal sql As String) As Object
        Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("PharmacyStore").ConnectionString)
            connection.Open()
            Using command As New NpgsqlCommand(sql, connection)
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    ' A hospital H<key> (with those decimals) whose store S<key> has quotations Q<key>1 (supplier, expected delivery)
    ' and Q<key>2 (no supplier, no expected delivery), and another store's quotation Q<key>3.
    Public Shared Function Seed(Optional ByVal inventoryDecimal As String = "3", Optional ByVal totalDecimal As String = "3") As String
        Dim key As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Execute(String.Format("INSERT INTO hospital VALUES ('H{0}', {1}, {2});
            INSERT INTO supplier VALUES ('SU{0}', 'Medi Supplies {0}', 'Credit 30 days');
            INSERT INTO manufacturer VALUES ('MF{0}', 'Maker {0}');
            INSERT INTO item VALUES ('IA{0}', 'Paracetamol {0}', 'MA{0}', 'PCM{0}'), ('IB{0}', 'Amoxicillin {0}', 'MB{0}', 'AMX{0}');
            INSERT INTO quotation (quc_slno, qu_no, ho_code, quc_storecounter, su_code, mf_code, quc_edd, quc_validupto) VALUES
                ('Q{0}1', 'QU{0}1', 'H{0}', 'S{0}', 'SU{0}', 'MF{0}', '2031-01-10', '2031-01-31'),
                ('Q{0}2', 'QU{0}2', 'H{0}', 'S{0}', NULL, 'MF{0}', NULL, '2031-02-28'),
                ('Q{0}3', 'QU{0}3', 'H{0}', 'T{0}', 'SU{0}', 'MF{0}', NULL, '2031-02-28');
            INSERT INTO quotation_item (quc_slno, it_code, qun_qty, qun_freeqty, qun_rate, qun_mrp, tx_code, qun_taxamt, qun_disper, qun_disamt, qun_netamt) VALUES
                ('Q{0}1', 'IA{0}', 100, 10, 1.25, 2, 'GST5', 6.25, 0, 0, 131.25),
                ('Q{0}1', 'IB{0}', 50, 0, 3.5, 5, 'GST5', 8.75, 5, 8.75, 175),
                ('Q{0}2', 'IB{0}', 20, 0, 3.4, 5, 'GST5', 3.4, 0, 0, 71.4),
                ('Q{0}3', 'IA{0}', 10, 0, 1.2, 2, 'GST5', 0.6, 0, 0, 12.6)", key, inventoryDecimal, totalDecimal))
        Return key
    End Function

End Class
