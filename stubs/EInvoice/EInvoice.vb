' Stand-in for the tax authority's e-invoice service that EINVUpload posts each invoice to (the
' setting EInvoiceHost points the upload at this machine, where the web-service stand-in's listener
' hands the POSTs to /eicore/ to this module). It takes the invoice document (Version, TranDtls,
' DocDtls, SellerDtls, BuyerDtls, ItemList, ValDtls), checks what the service checks first, and
' answers as EINVUpload reads the reply: {"Status":"1","Data":"{AckNo, AckDt, Irn, SignedInvoice,
' SignedQRCode, Status}"} or {"Status":"0","ErrorDetails":[{"ErrorCode","ErrorMessage"}]}. The
' reference number (Irn) is the SHA-256 of the seller's GSTIN, the financial year, the document type
' and number; nothing is signed here: the signed parts carry the document unsigned.
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.Json
Imports System.Text.Json.Nodes

Namespace allaNia.DBService
    Module EInvoice
        Private ReadOnly Issued As New Dictionary(Of String, String)
        Private LastAck As Long = 0

        ''' <summary>The reply for an e-invoice path, or Nothing for any other path.</summary>
        Function Answer(ByVal Path As String, ByVal Body As String) As String
            If Not Path.ToLowerInvariant().StartsWith("/eicore/") Then Return Nothing
            Dim Doc As JsonNode
            Try
                Doc = JsonNode.Parse(Body)
            Catch ex As Exception
                Return Failure("2000", "Invalid JSON: " & ex.Message)
            End Try
            Dim Seller As String = Text(Doc, "SellerDtls", "Gstin")
            Dim Buyer As String = Text(Doc, "BuyerDtls", "Gstin")
            Dim DocNo As String = Text(Doc, "DocDtls", "No")
            Dim DocTyp As String = Text(Doc, "DocDtls", "Typ")
            Dim DocDt As String = Text(Doc, "DocDtls", "Dt")
            If Seller.Length <> 15 Then Return Failure("2265", "Supplier GSTIN is invalid")
            If Buyer.Length <> 15 Then Return Failure("2283", "Recipient GSTIN is invalid")
            If DocNo = "" Then Return Failure("2181", "Document number is missing")
            Dim Dt As DateTime
            If Not DateTime.TryParseExact(DocDt, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Dt) Then
                Return Failure("2182", "Document date is invalid")
            End If
            Dim Items As JsonArray = TryCast(Doc("ItemList"), JsonArray)
            If Items Is Nothing OrElse Items.Count = 0 Then Return Failure("2189", "Item list is empty")
            Dim FinYear As String = If(Dt.Month >= 4, Dt.Year & "-" & ((Dt.Year + 1) Mod 100).ToString("00"), (Dt.Year - 1) & "-" & (Dt.Year Mod 100).ToString("00"))
            Dim Irn As String = Convert.ToHexString(SHA256.HashData(Encoding.UTF8.GetBytes(Seller & FinYear & DocTyp & DocNo))).ToLowerInvariant()
            SyncLock Issued
                If Issued.ContainsKey(Irn) Then Return Failure("2150", "Duplicate IRN")
                LastAck = Math.Max(LastAck + 1, CLng(DateTime.Now.ToString("yyMMddHHmmss")) * 100)
                Issued(Irn) = CStr(LastAck)
            End SyncLock
            Dim AckDt As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
            Dim Qr As New JsonObject From {{"SellerGstin", Seller}, {"BuyerGstin", Buyer}, {"DocNo", DocNo}, {"DocTyp", DocTyp}, {"DocDt", DocDt},
                {"TotInvVal", Text(Doc, "ValDtls", "TotInvVal")}, {"ItemCnt", Items.Count}, {"MainHsnCode", Text(Items(0), "HsnCd")}, {"Irn", Irn}, {"IrnDt", AckDt}}
            Dim Data As New JsonObject From {{"AckNo", Issued(Irn)}, {"AckDt", AckDt}, {"Irn", Irn},
                {"SignedInvoice", Unsigned(Body)}, {"SignedQRCode", Unsigned(Qr.ToJsonString())}, {"Status", "ACT"}}
            Return New JsonObject From {{"Status", "1"}, {"Data", Data.ToJsonString()}}.ToJsonString()
        End Function

        Private Function Text(ByVal Node As JsonNode, ByVal ParamArray Names() As String) As String
            For Each N As String In Names
                If Node Is Nothing Then Return ""
                Node = Node(N)
            Next
            If Node Is Nothing Then Return ""
            Return Trim(If(Node.GetValueKind() = JsonValueKind.String, Node.GetValue(Of String)(), Node.ToJsonString()))
        End Function

        ''' <summary>A token of the signed parts' shape (header.payload.) that carries Payload unsigned.</summary>
        Private Function Unsigned(ByVal Payload As String) As String
            Return Part("{""alg"":""none""}") & "." & Part(Payload) & "."
        End Function

        Private Function Part(ByVal S As String) As String
            Return Convert.ToBase64String(Encoding.UTF8.GetBytes(S)).TrimEnd("="c).Replace("+"c, "-"c).Replace("/"c, "_"c)
        End Function

        Private Function Failure(ByVal Code As String, ByVal Message As String) As String
            Return New JsonObject From {{"Status", "0"}, {"Data", Nothing},
                {"ErrorDetails", New JsonArray(New JsonObject From {{"ErrorCode", Code}, {"ErrorMessage", Message}})}}.ToJsonString()
        End Function
    End Module
End Namespace
