Imports System.Net
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace allaNia
''' <summary>
''' E-invoice upload: lists the day's bills to registered customers that have no invoice reference
''' number yet (ClassEinvFn.Geteinvheadforupload), and Upload posts each one, with its lines
''' (GET_INVDETFOREINVOICE), to the e-invoice service at the setting EInvoiceHost. The reference
''' number, acknowledgement and signed QR code it answers are kept with the bill (UPDATEEINVOICEKSA)
''' and shown in the grid; a refusal shows the service's error in the bill's Status.
''' </summary>
Public Class EINVUpload
    ''' <summary>
    ''' Brdata holds the branch whose GSTIN, name and address fill the seller part of each invoice.
    ''' It is loaded on validation, on load when the branch is fixed, and again at the start of
    ''' every upload.
    ''' </summary>
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn
    Private EinvdataFn As New ClassEinvFn
    ''' <summary>
    ''' Srv serves the branch lookups and, in BtnUpload, both the fetch of each bill's lines and the
    ''' saving of each answer.
    ''' </summary>
    Private Srv As New DBService.DBService
    ''' <summary>
    ''' HeadDt holds the bills listed by Load_Details. Its row i and grid row i describe the same
    ''' bill, and BtnUpload relies on that pairing to write results back.
    ''' </summary>
    Dim HeadDt As New DataTable

    Public Sub Clearall()
        DtpFr.Value = Date.Today
        RptView.DataSource = Nothing
    End Sub

    Private Sub txtBc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then m_SrchBranch(txtBc, "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            ' A blank branch is accepted, but an unknown code keeps focus in the box.
            If Len(Trim(txtBc.Text)) = 0 Then Exit Sub
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, Srv)
            If Not Brdata.BrExists Then e.Cancel = True : Exit Sub
            LblBc.Text = Brdata.Brnm
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Scans from row R downward, across the first four columns only, for a visible cell containing
    ''' Txtsrch's text in any case. The first hit becomes the current cell. With no hit nothing
    ''' changes, and the search does not wrap back to the top.
    ''' </summary>
    Private Sub Search(ByVal R As Integer)
        Try
            Dim Found As Integer = 0
            For i As Integer = R To RptView.Rows.Count - 1
                For j As Integer = 0 To 3
                    If RnullS(RptView.Item(j, i).Value).ToString.ToUpper.Contains(Txtsrch.Text.ToUpper) And RptView.Item(j, i).Visible Then
                        RptView.Rows(i).Cells(j).Selected = True
                        ' DoEvents lets the grid repaint the selection before the current cell
                        ' moves to it.
                        Application.DoEvents()
                        RptView.CurrentCell = RptView.Rows(i).Cells(j)
                        Found = 1
                        Exit For
                    End If
                Next
                If Found = 1 Then Exit For
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub EINVUpload_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub EINVUpload_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            .Size = Screen.PrimaryScreen.WorkingArea.Size
        End With
        ' The panel fills the maximised form less fixed margins. The grid fills the panel above
        ' the bottom button panel.
        PanelMain.Width = Me.Width - 35
        PanelMain.Height = Me.Height - 150
        PanelMain.Top = (Me.Height - PanelMain.Height) / 2 - 15
        PanelMain.Left = (Me.Width - PanelMain.Width) / 2
        PanelBottom.Top = PanelMain.Bottom - (PanelBottom.Height + 65)
        RptView.Height = PanelMain.Height - PanelBottom.Height - 15
        RptView.Width = PanelMain.Width - 15
        PanelBottom.Width = PanelMain.Width - 15
        Clearall()
        ' With branch accounting, a fixed m_BranchCode locks the box and loads its branch at once,
        ' and a user tied to a branch cannot change it. Without branch accounting the default
        ' branch is used, and Brdata is left for the upload to load.
        If m_Sysc.BranchAccounting Then
            LblBc.Visible = True : txtBc.Visible = True : lblbr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True : txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(txtBc.Text, Brdata, Srv)
                LblBc.Text = Brdata.Brnm : txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then txtBc.Enabled = False
        Else
            txtBc.Text = m_DefaultBranch
        End If
    End Sub

    ''' <summary>The day's bills still to upload, one grid row each.</summary>
    Sub Load_Details()
        Dim Dt As New DataTable
        Dt.Columns.Add(New DataColumn("BILLNO", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("BDATE", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("GSTIN", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("NAME", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("NET", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("IRN", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("ACKNO", GetType(System.String)))
        Dt.Columns.Add(New DataColumn("STATUS", GetType(System.String)))
        RptView.DataSource = Nothing
        HeadDt = New DataTable
        ' Only the bills of the one day in DtpFr are fetched, for the branch in txtBc and the unit
        ' m_unit.
        EinvdataFn.Geteinvheadforupload(Format(DtpFr.Value, "yyyy-MM-dd"), Trim(txtBc.Text), m_unit, HeadDt)
        For Each Dro As DataRow In HeadDt.Rows
            ' The net is rounded to m_IDecpos places before it is formatted. IRN, Ack No and
            ' Status start blank and are filled in by BtnUpload.
            Dt.Rows.Add(RnullS(Dro!sh_no), Format(Dro!sh_dt, "dd-MMM-yy"), RnullS(Dro!gstin), RnullS(Dro!lglnm), TransformN(Math.Round(Rnull(Dro!totinvval), m_IDecpos), 12, m_IDecpos, True), "", "", "")
        Next
        RptView.DataSource = Dt
        RptView.EnableHeadersVisualStyles = False
        RptView.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        RptView.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        RptView.Columns("BILLNO").HeaderText = "Invoice Number"
        RptView.Columns("BDATE").HeaderText = "Invoice date"
        RptView.Columns("GSTIN").HeaderText = "GSTIN/UIN of Recipient"
        RptView.Columns("NAME").HeaderText = "Receiver Name"
        RptView.Columns("NET").HeaderText = "Invoice Value"
        RptView.Columns("NET").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        RptView.Columns("IRN").HeaderText = "IRN"
        RptView.Columns("IRN").Width = 300
        RptView.Columns("ACKNO").HeaderText = "Ack No"
        RptView.Columns("STATUS").HeaderText = "Status"
        RptView.Columns("STATUS").Width = 200
    End Sub

    ''' <summary>The invoice document of bill Hd with its lines, as the e-invoice service takes it.</summary>
    Private Function InvoiceJson(ByVal Hd As DataRow, ByVal Lines As DataTable) As String
        ' Each bill goes as a B2B supply with no reverse charge, as document type "INV", numbered
        ' by its bill number and dated dd/MM/yyyy.
        Dim Tran As New TranDtlsModel With {.TaxSch = "GST", .SupTyp = "B2B", .RegRev = "N", .IgstOnIntra = "N"}
        Dim Docd As New DocDtlsModel With {.Typ = "INV", .No = RnullS(Hd!sh_no), .Dt = Format(Hd!sh_dt, "dd/MM/yyyy")}
        ' The seller GSTIN is the branch's, or m_Gstin when the branch has none. The state code is
        ' the GSTIN's first two characters, so a GSTIN beginning 32 gives Stcd "32".
        Dim Seller As New SellerDtlsModel With {.Gstin = Trim(If(Len(Trim(Brdata.Gstn)) <> 0, Brdata.Gstn, m_Gstin)), .LglNm = If(Len(Trim(Brdata.Brnm)) <> 0, Brdata.Brnm, m_sFirm), .TrdNm = m_sFirm, .Addr1 = Brdata.Brad1, .Addr2 = Brdata.Brad2, .Loc = Brdata.Brpl, .Stcd = Mid(Trim(If(Len(Trim(Brdata.Gstn)) <> 0, Brdata.Gstn, m_Gstin)), 1, 2)}
        ' The place of supply is the bill's stcd when present. Otherwise it is the buyer's state
        ' code, taken from the first two characters of the buyer GSTIN.
        Dim Buyer As New BuyerDtlsModel With {.Gstin = RnullS(Hd!gstin), .LglNm = RnullS(Hd!lglnm), .TrdNm = RnullS(Hd!lglnm), .Addr1 = RnullS(Hd!addr1), .Addr2 = RnullS(Hd!addr2), .Loc = RnullS(Hd!loc), .Stcd = Mid(RnullS(Hd!gstin), 1, 2), .Pos = If(Len(RnullS(Hd!stcd)) <> 0, RnullS(Hd!stcd), Mid(RnullS(Hd!gstin), 1, 2))}
        Dim Items As New List(Of ItemListModel)
        For Each Ln As DataRow In Lines.Rows
            Dim Itm As New ItemListModel
            Itm.SlNo = RnullS(Ln!slno)
            Itm.PrdDesc = RnullS(Ln!des)
            Itm.IsServc = "N"
            Itm.HsnCd = RnullS(Ln!hsn)
            Itm.Qty = Rnull(Ln!qty)
            Itm.Unit = RnullS(Ln!uom)
            Itm.UnitPrice = Rnull(Ln!rate)
            Itm.Discount = Rnull(Ln!disamt)
            ' TotAmt is the line value before discount and AssAmt the value after it. An amount of
            ' 90 with a discount of 10 gives TotAmt 100 and AssAmt 90.
            Itm.TotAmt = Math.Round(Rnull(Ln!amt) + Rnull(Ln!disamt), 2)
            Itm.AssAmt = Rnull(Ln!amt)
            Itm.GstRt = Rnull(Ln!stper)
            Itm.IgstAmt = Rnull(Ln!igst)
            Itm.CgstAmt = Rnull(Ln!cgst)
            Itm.SgstAmt = Rnull(Ln!sgst)
            Itm.CesAmt = Rnull(Ln!cess)
            ' The item value adds all four taxes to the discounted amount. For example, 90 with
            ' CGST 4.5 and SGST 4.5 gives 99.
            Itm.TotItemVal = Math.Round(Rnull(Ln!amt) + Rnull(Ln!igst) + Rnull(Ln!cgst) + Rnull(Ln!sgst) + Rnull(Ln!cess), 2)
            Items.Add(Itm)
        Next
        ' The invoice totals come straight from the bill header and are not summed from the lines
        ' here.
        Dim Val As New Dictionary(Of String, Object) From {{"AssVal", Rnull(Hd!assval)}, {"IgstVal", Rnull(Hd!igstval)}, {"CgstVal", Rnull(Hd!cgstval)},
            {"SgstVal", Rnull(Hd!sgstval)}, {"CesVal", Rnull(Hd!cesval)}, {"TotInvVal", Rnull(Hd!totinvval)}}
        Dim Doc As New Dictionary(Of String, Object) From {{"Version", "1.1"}, {"TranDtls", Tran}, {"DocDtls", Docd}, {"SellerDtls", Seller},
            {"BuyerDtls", Buyer}, {"ItemList", Items}, {"ValDtls", Val}}
        ' The dictionary keys become the top-level property names of the JSON object, with each
        ' model serialized under its key.
        Return JsonConvert.SerializeObject(Doc)
    End Function

    Private Sub BtnGenerate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnGenerate.Click
        ' Generate stays disabled while the list loads, so a second click cannot start another
        ' fetch.
        BtnGenerate.Enabled = False
        Load_Details()
        BtnGenerate.Enabled = True
    End Sub

    Private Sub BtnUpload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUpload.Click
        Dim Lines As New DataTable
        Dim Reply As String
        Dim Done As Integer = 0
        ' Both must be non-empty. HeadDt supplies the bills, and the grid is where each bill's
        ' result is recorded.
        If HeadDt.Rows.Count = 0 Or RptView.Rows.Count = 0 Then
            MsgBox("No invoices to upload")
            Exit Sub
        End If
        BtnUpload.Enabled = False
        Try
            ' The branch is reloaded so the seller details and the gstin header follow whatever
            ' branch is in the box now.
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, Srv)
            For i As Integer = 0 To HeadDt.Rows.Count - 1
                Dim Hd As DataRow = HeadDt.Rows(i)
                ' Bills that already carry an IRN are skipped, so a second Upload retries only the
                ' bills that failed or were not reached.
                If Len(RnullS(RptView.Rows(i).Cells("IRN").Value)) <> 0 Then Continue For
                Srv.Url = m_URL
                ' The bill's lines are the first table of the service's answer, fetched by bill
                ' number, date, branch and unit.
                Lines = Srv.GET_INVDETFOREINVOICE(m_Constring, RnullS(Hd!sh_no), Format(Hd!sh_dt, "yyyy-MM-dd"), "INV", RnullS(Hd!sh_brcod), m_unit, "svc_user", "YOUR_SERVICE_KEY").Tables(0)
                Using Wc As New WebClient
                    Wc.Encoding = System.Text.Encoding.UTF8
                    Wc.Headers.Add("Content-Type", "application/json")
                    ' The client id and the seller GSTIN go as request headers, using the same
                    ' GSTIN fallback as InvoiceJson.
                    Wc.Headers.Add("client_id", RnullS(m_clientid))
                    Wc.Headers.Add("gstin", Trim(If(Len(Trim(Brdata.Gstn)) <> 0, Brdata.Gstn, m_Gstin)))
                    Reply = Wc.UploadString(My.Settings.EInvoiceHost & "/eicore/v1.03/Invoice", "POST", InvoiceJson(Hd, Lines))
                End Using
                Dim Res As EinvoiceResultModel = JsonConvert.DeserializeObject(Of EinvoiceResultModel)(Reply)
                ' Status "1" marks success. Data is then itself a JSON string, parsed a second
                ' time to read the IRN, signed QR code, acknowledgement number and date, and
                ' signed invoice.
                If Res.Status = "1" Then
                    Dim Data As JObject = JObject.Parse(Res.Data)
                    Srv.Url = m_URL
                    ' The answer is saved against the bill before the grid row is updated. The
                    ' acknowledgement date text is converted with CDate.
                    Srv.UPDATEEINVOICEKSA(RnullS(Hd!sh_no), Format(Hd!sh_dt, "yyyy-MM-dd"), CStr(Data("Irn")), CStr(Data("SignedQRCode")), CStr(Data("AckNo")), CDate(CStr(Data("AckDt"))), CStr(Data("SignedInvoice")), m_unit, "svc_user", "YOUR_SERVICE_KEY", m_Constring)
                    RptView.Rows(i).Cells("IRN").Value = CStr(Data("Irn"))
                    RptView.Rows(i).Cells("ACKNO").Value = CStr(Data("AckNo"))
                    RptView.Rows(i).Cells("STATUS").Value = "Uploaded"
                    Done += 1
                Else
                    Dim Errs As EInvoiceErrorResultModel = JsonConvert.DeserializeObject(Of EInvoiceErrorResultModel)(Reply)
                    ' Each error becomes "code message", and the errors are joined with "; ", so
                    ' two errors show in Status as "C1 M1; C2 M2".
                    RptView.Rows(i).Cells("STATUS").Value = String.Join("; ", Errs.ErrorDetails.Select(Function(x) x.ErrorCode & " " & x.ErrorMessage))
                End If
            Next
            MsgBox(Done & " invoice(s) uploaded")
        Catch ex As Exception
            ' Any exception ends the loop at that bill. Earlier bills keep their saved results,
            ' and the exception text appears in place of the uploaded count.
            MsgBox(ex.Message)
        Finally
            ' Upload is re-enabled whether the run succeeded or failed.
            BtnUpload.Enabled = True
        End Try
    End Sub

    Private Sub btnexit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Search(0)
    End Sub

    Private Sub BtnNextSrch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNextSrch.Click
        ' Next starts one row below the current one, so repeated clicks step through further
        ' matches. With no current row it starts at the top.
        If RptView.CurrentRow Is Nothing Then Call Search(0) Else Call Search(RptView.CurrentRow.Index + 1)
    End Sub
End Class
End Namespace
