' Stand-in for the DBService web service: the web methods of the sales screens (POSNEW's counters,
' favourites and voided lines; CounterOpen, CounterClose; Billing's sales bills and delivery notes, their prints and the bill cancel; DCReturn's delivery note returns; BillEdit's load and save of a bill; the order-number check, a customer's past rates, the quotation and sales return cancels, the payments made from a bill and the prints' QR images).
Imports System.Globalization
Imports System.Xml
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    ''' <summary>Opens a counter for USR on computer COMP with the opening cash AMT (CounterOpen).</summary>
    Public Function fbOPEN_COUNTERS(ByVal USR As String, ByVal COMP As String, ByVal AMT As Double, ByVal sCons As String) As Boolean
        Try
            Return Execute(sCons, "insert into counters (ct_usr, ct_comp, ct_amt) values (@usr, @comp, @amt)",
                "usr", Trim(USR), "comp", COMP, "amt", AMT) > 0
        Catch ex As Exception
            Console.Error.WriteLine("fbOPEN_COUNTERS: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>The user's open counter, latest first (POSNEW and CounterClose read ct_id and ct_amt).</summary>
    Public Function fvGetCounterOpen(ByVal sConnStr As String, ByVal USR As String) As DataSet
        Return GetDataSet(sConnStr, "select ct_id, ct_usr, ct_comp, ct_amt, ct_dt from counters where ct_usr = @usr and ct_closed = 0 order by ct_id desc",
            "usr", Trim(USR))
    End Function

    ''' <summary>
    ''' Closes counter COUID of USR on DT with the cash counted (XS: CounterClose's grid as
    ''' DataTable.WriteXml, Table rows of D_DES, D_DENOM, D_QTY, D_AMT); False when no such open counter.
    ''' </summary>
    Public Function fbCLOSE_COUNTERS(ByVal USR As String, ByVal DT As String, ByVal COUID As Double, ByVal XS As String, ByVal sCons As String) As Boolean
        Try
            Dim Rows As List(Of XmlData) = TableRows(XS)
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Tot As Double = 0
                    Dim Sl As Integer = 0
                    For Each R As XmlData In Rows
                        Dim Qty As Double = R.Num("D_QTY")
                        If Qty = 0 Then Continue For
                        Dim Denom As Double = R.Num("D_DENOM")
                        Sl += 1
                        Run(Cn, "insert into counterdet (cd_ctid, cd_sl, cd_des, cd_denom, cd_qty, cd_amt) values (@id, @sl, @des, @denom, @qty, @amt)",
                            "id", CLng(COUID), "sl", Sl, "des", R.Text("D_DES"), "denom", Denom, "qty", Qty, "amt", Qty * Denom)
                        Tot += Qty * Denom
                    Next
                    If Run(Cn, "update counters set ct_closed = 1, ct_cldt = @dt, ct_clamt = @tot where ct_id = @id and ct_usr = @usr and ct_closed = 0",
                           "dt", Date.ParseExact(DT, "yyyy-MM-dd", CultureInfo.InvariantCulture), "tot", Tot, "id", CLng(COUID), "usr", Trim(USR)) = 0 Then
                        Tr.Rollback()
                        Return False
                    End If
                    Tr.Commit()
                End Using
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbCLOSE_COUNTERS: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>The cash counted at the close of counter couid of USR, by denomination (CounterClose's print).</summary>
    Public Function fvGetCounterSummary(ByVal sConnStr As String, ByVal USR As String, ByVal couid As Double) As DataSet
        Return GetDataSet(sConnStr, "select cd_des as D_DES, cd_qty as D_QTY, cd_amt as D_AMT from counterdet join counters on ct_id = cd_ctid " &
            "where ct_id = @id and ct_usr = @usr order by cd_sl", "id", CLng(couid), "usr", Trim(USR))
    End Function

    ''' <summary>
    ''' Saves a bill of Billing (Ts: a serialised ClassBilling; Orddet: the lines, Table rows of
    ''' TRD_*; Paydet: PAY_COD, PAY_QTY, PAY_RATE, PAY_AMT, PAY_CARDNO; AddlessDet: ac_cod, ac_amt,
    ''' ac_rem, ac_acid). Billtype 0 is a sales bill (salhead/saldet, its payments in credit, its
    ''' ledger posting as a sales voucher '02'), 1 a branch transfer to the branch whose account is
    ''' Crcode (tfrhead/tfrdet under that branch's code; that branch's GRN takes the stock in), 2 a delivery note (dcsalhead/dcsaldet, stock held in
    ''' st_dcqty). The stock leaves stomas (the line's TRD_STID, else the product's first row in the
    ''' branch). The answer is the bill number, or a text starting with Error.
    ''' </summary>
    Public Function fsUpdateOfferBill(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Incl As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal Offerdet As String, ByVal AddlessDet As String, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim B As New XmlData(Ts)
            Dim Btyp As Integer = B.Int("Billtype")
            If Btyp < 0 OrElse Btyp > 2 Then Return "Error Bill type " & Btyp.ToString() & " is not saved here"
            Dim Dc As Boolean = (Btyp = 2)
            Dim Tfr As Boolean = (Btyp = 1)
            Dim Hd As String = If(Dc, "dcsalhead", If(Tfr, "tfrhead", "salhead"))
            Dim Det As String = If(Dc, "dcsaldet", If(Tfr, "tfrdet", "saldet"))
            Dim Counter As String = If(Dc, "br_dcno", If(Tfr, "br_tfrno", "br_billno"))
            Dim Tc As String = If(Dc, "51", If(Tfr, "52", "50"))
            Dim Brcod As String = B.Text("Brcod")
            Dim Bdt As Date = SalesDay(DT)
            Dim Odis As Double = B.Num("Odis")
            Dim Ftyp As Integer = B.Int("Ftyp")
            Dim Lines As List(Of XmlData) = SalesRows(Orddet)
            If Lines.Count = 0 Then Return "Error No items"
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Br As DataTable = Fill(Cn, "select br_id, coalesce(br_prefix, '') as br_prefix, coalesce(br_billno, 0) as br_billno, coalesce(br_dcno, 0) as br_dcno, coalesce(br_tfrno, 0) as br_tfrno " &
                        "from brmas where br_cod = @br for update", "", New Object() {"br", Brcod}).Tables(0)
                    If Br.Rows.Count = 0 Then Return "Error Branch " & Brcod & " not found"
                    Dim Brid As Long = CLng(Br.Rows(0)("br_id"))
                    ' A transfer's party is the account of the branch it goes to (br_accod): the transfer is kept under that branch's code.
                    Dim Party As String = B.Text("Crcode")
                    If Tfr Then Party = CStr(If(Scalar(Cn, "select br_cod from brmas where br_accod = @ac and br_cod <> @br order by br_id limit 1", "ac", Party, "br", Brcod), Party))
                    ' A bill that names its saved number and id (BillEdit) is saved again under them: its stock comes
                    ' back and its lines, payments, add/less, offers and voucher go before it is written anew. Billing's
                    ' copy and cancel boxes leave a bill they found (BillExists) on the same object: that one is not edited.
                    Dim Old As Object = If(Btyp = 0 AndAlso B.Text("Billno") <> "" AndAlso B.Text("BillExists") <> "true", Scalar(Cn, "select sh_id from salhead where sh_no = @no and sh_brcod = @br and sh_id = @id and coalesce(sh_flg, '') <> 'C'",
                        "no", B.Text("Billno"), "br", Brcod, "id", CLng(B.Num("Salid"))), Nothing)
                    Dim Billno As String = B.Text("Billno")
                    If Old IsNot Nothing Then
                        Run(Cn, "update stomas set st_qty = coalesce(st_qty, 0) + d.q from (select sd_stid, sum(coalesce(sd_qty, 0) + coalesce(sd_frq, 0)) as q from saldet " &
                            "where sd_shid = @id group by sd_stid) d where stomas.st_id = d.sd_stid", "id", CLng(Old))
                        For Each T As String In {"delete from saldet where sd_shid = @id", "delete from saladdless where sa_shid = @id", "delete from saloffer where so_shid = @id",
                                                 "delete from credit where cr_shid = @id and cr_brcod = @br", "delete from ledger where le_vtyp = '02' and le_rn = @no and le_bc = @br", "delete from points where p_billno = @no and p_brcod = @br and p_trn = 1", "delete from salhead where sh_id = @id"}
                            Run(Cn, T, "id", CLng(Old), "br", Brcod, "no", Billno)
                        Next
                    Else
                        Dim Seq As Double = CDbl(Br.Rows(0)(Counter)) + 1
                        Billno = Trim(CStr(Br.Rows(0)("br_prefix"))) & Seq.ToString(CultureInfo.InvariantCulture)
                        Run(Cn, "update brmas set " & Counter & " = @seq where br_id = @id", "seq", Seq, "id", Brid)
                    End If
                    Dim Salid As Long = CLng(Scalar(Cn, "insert into " & Hd & " (sh_no, sh_brcod, sh_brid, sh_dt, sh_tc, sh_typ, sh_cucod, sh_cuid, sh_name, sh_mobile, sh_rc, sh_usr, " &
                        "sh_amt, sh_disamt, sh_disper, sh_offerdis, sh_tax, sh_cess, sh_cess2, sh_coi, sh_add, sh_cashrcvd, sh_baltopay, sh_cramt, sh_sramt, sh_srno, sh_ratetyp, " &
                        "sh_ordno, sh_orddt, sh_ohid, sh_ship1, sh_ship2, sh_ship3, sh_ship4, sh_rem) values (@no, @br, @brid, @dt, @tc, @typ, @cucod, @cuid, @name, @mobile, @rc, @usr, " &
                        "@amt, @disamt, @disper, @offerdis, @tax, @cess, @cess2, @coi, @add, @cash, @bal, @cramt, @sramt, @srno, @ratetyp, @ordno, @orddt, @ohid, @s1, @s2, @s3, @s4, @rem) returning sh_id",
                        "no", Billno, "br", Brcod, "brid", Brid, "dt", Bdt, "tc", Tc, "typ", Btyp, "cucod", Party, "cuid", CLng(B.Num("Cuid")),
                        "name", B.Text("Cuname"), "mobile", B.Text("MobileNo"), "rc", B.Text("Rc"), "usr", Usr, "amt", B.Num("Tot"), "disamt", B.Num("Tdisamt"), "disper", Odis,
                        "offerdis", B.Num("Offerdis"), "tax", B.Num("Taxamt"), "cess", B.Num("Cess"), "cess2", B.Num("Cess2"), "coi", B.Num("Coiamt"), "add", B.Num("Addless"),
                        "cash", B.Num("CashPaid"), "bal", B.Num("Balancetopay"), "cramt", B.Num("Cramt"), "sramt", B.Num("Sramt"), "srno", B.Text("Srno"), "ratetyp", B.Int("RateType"),
                        "ordno", B.Text("Orderno"), "orddt", SalesDate(B.Text("Orderdate")), "ohid", CLng(B.Num("Ohid")), "s1", B.Text("Ship1"), "s2", B.Text("Ship2"), "s3", B.Text("Ship3"),
                        "s4", B.Text("Ship4"), "rem", B.Text("Remark")))
                    ' A bill belongs to the counter its user has open (CounterOpen), and keeps the offers given on it.
                    If Btyp = 0 Then Run(Cn, "update salhead set sh_couid = (select max(ct_id) from counters where ct_usr = @usr and ct_closed = 0) where sh_id = @id", "usr", Usr, "id", Salid)
                    For Each O As XmlData In SalesRows(Offerdet)
                        If Btyp <> 0 OrElse O.Num("om_id") = 0 Then Continue For
                        Run(Cn, "insert into saloffer (so_shid, so_omid, so_name, so_des, so_pmcod, so_oepmcod, so_typ, so_qty, so_amt) values (@shid, @omid, @nm, @des, @pc, @oe, @typ, @qty, @amt)",
                            "shid", Salid, "omid", CLng(O.Num("om_id")), "nm", O.Text("om_name"), "des", O.Text("Description"), "pc", O.Text("om_pmcod"), "oe", O.Text("oe_pmcod"),
                            "typ", O.Int("om_typ"), "qty", O.Num("Qty"), "amt", O.Num("Amount"))
                    Next
                    Dim Sl As Integer = 0
                    ' The sales value of each line, with its cess, goes to its product's sales account, its GST to the rate's
                    ' sales GST accounts (ptxmas tx_sgstac, tx_cgstac, tx_igstac; else the sales account), as a GRN posts its tax.
                    Dim Post As New Dictionary(Of String, Double)(StringComparer.OrdinalIgnoreCase)
                    For Each L As XmlData In Lines
                        Dim Pm As DataTable = Fill(Cn, "select pm_id, pm_cod, pm_nm, coalesce(pm_un, 1) as pm_un, pm_uom, pm_srt, pm_crt, pm_wrt, pm_nrt, pm_hsn, coalesce(pm_saaccod, '') as pm_saaccod " &
                            "from promas where pm_cod = @pc", "", New Object() {"pc", L.Text("TRD_PC")}).Tables(0)
                        If Pm.Rows.Count = 0 Then Return "Error Product " & L.Text("TRD_PC") & " not found"
                        Dim P As DataRow = Pm.Rows(0)
                        Dim Pmun As Double = If(CDbl(P("pm_un")) = 0, 1, CDbl(P("pm_un")))
                        Dim Bun As Double = If(L.Num("TRD_BUN") = 0, 1, L.Num("TRD_BUN"))
                        Dim Qty As Double = L.Num("TRD_QTY") * Bun
                        Dim Frq As Double = L.Num("TRD_FRQ") * Bun
                        If Qty + Frq = 0 Then Continue For
                        Dim Tax As Double = L.Num("TRD_TAX")
                        Dim Srate As Double = L.Num("TRD_SRT") / Bun * Pmun
                        If Not Dc AndAlso Incl = 1 Then Srate = Math.Round(Srate / (100 + Tax) * 100, 2)
                        Dim Totval As Double = Math.Round(Srate * Qty / Pmun, Decpos)
                        ' The line's discount as the screen reckoned it (Billing folds a loyalty member's % into it), else from the rates.
                        Dim Idis As Double = If(L.Text("TRD_DISAMT") <> "", L.Num("TRD_DISAMT"), Math.Round(Totval * (L.Num("TRD_DIS") + Odis) / 100, Decpos))
                        Dim Itax As Double = Math.Round((Totval - Idis) * Tax / 100, Decpos)
                        Dim Cess As Double = Math.Round((Totval - Idis) * L.Num("TRD_CESS") / 100, Decpos)
                        Dim Cess2 As Double = Math.Round(L.Num("TRD_CESS2") * Qty, Decpos)
                        Dim Sgst As Double = Math.Round(Itax / 2, Decpos)
                        Dim Cgst As Double = Math.Round(Itax / 2, Decpos)
                        Itax = Sgst + Cgst
                        Dim Igst As Double = 0
                        If Ftyp = 2 Then Itax = 0 : Cess = 0 : Cess2 = 0 : Sgst = 0 : Cgst = 0
                        If Ftyp <> 0 Then Sgst = 0 : Cgst = 0 : Igst = Itax
                        Dim Stid As Long = CLng(L.Num("TRD_STID"))
                        If Stid = 0 Then
                            Dim V As Object = Scalar(Cn, "select st_id from stomas where st_cod = @pc and st_brcod = @br order by (coalesce(st_qty, 0) > 0) desc, st_id limit 1",
                                "pc", P("pm_cod"), "br", Brcod)
                            If V IsNot Nothing Then Stid = CLng(V)
                        End If
                        Dim Lcost As Double = L.Num("TRD_NRT")
                        If Stid <> 0 Then
                            If Dc Then
                                Run(Cn, "update stomas set st_qty = coalesce(st_qty, 0) - @q, st_dcqty = coalesce(st_dcqty, 0) + @q where st_id = @id", "q", Qty + Frq, "id", Stid)
                            ElseIf L.Num("TRD_SHID") = 0 Then
                                ' A line from a delivery note (TRD_SHID) took its stock when the note was made.
                                Run(Cn, "update stomas set st_qty = coalesce(st_qty, 0) - @q where st_id = @id", "q", Qty + Frq, "id", Stid)
                            End If
                            If Lcost = 0 Then Lcost = CDbl(If(Scalar(Cn, "select coalesce(st_nrt, 0) from stomas where st_id = @id", "id", Stid), 0.0))
                        End If
                        Sl += 1
                        Run(Cn, "insert into " & Det & " (sd_shid, sd_brcod, sd_brid, sd_tc, sd_no, sd_dt, sd_slno, sd_pc, sd_pmid, sd_pn, sd_des, sd_typ, sd_stid, sd_qty, sd_frq, sd_un, sd_bun, sd_uom, " &
                            "sd_srt, sd_mrp, sd_crt, sd_wrt, sd_retrate, sd_lcost, sd_amt, sd_disper, sd_disamt, sd_odis, sd_stper, sd_taxamt, sd_sgstamt, sd_cgstamt, sd_igstamt, sd_cess, sd_cess2, " &
                            "sd_cessamt, sd_cessamt2, sd_hsn, sd_dcsdid, sd_jobid, sd_promodisper) values (@shid, @br, @brid, @tc, @no, @dt, @sl, @pc, @pmid, @pn, @des, @typ, @stid, @qty, @frq, @un, @bun, @uom, " &
                            "@srt, @mrp, @crt, @wrt, @ret, @lcost, @amt, @disper, @disamt, @odis, @stper, @tax, @sgst, @cgst, @igst, @cess, @cess2, @cessamt, @cessamt2, @hsn, @dcsdid, @jobid, @promo)",
                            "shid", Salid, "br", Brcod, "brid", Brid, "tc", Tc, "no", Billno, "dt", Bdt, "sl", Sl, "pc", P("pm_cod"), "pmid", CLng(P("pm_id")),
                            "pn", If(L.Text("TRD_NM") = "", P("pm_nm"), L.Text("TRD_NM")), "des", L.Text("TRD_DES"), "typ", Btyp, "stid", Stid, "qty", Qty, "frq", Frq, "un", Pmun, "bun", Bun,
                            "uom", If(L.Text("TRD_UOM") = "", P("pm_uom"), L.Text("TRD_UOM")), "srt", Srate, "mrp", L.Num("TRD_MRP"), "crt", P("pm_crt"), "wrt", P("pm_wrt"), "ret", P("pm_srt"),
                            "lcost", Lcost, "amt", Totval, "disper", L.Num("TRD_DIS"), "disamt", Idis, "odis", Odis, "stper", Tax, "tax", Itax, "sgst", Sgst, "cgst", Cgst, "igst", Igst,
                            "cess", L.Num("TRD_CESS"), "cess2", L.Num("TRD_CESS2"), "cessamt", Cess, "cessamt2", Cess2, "hsn", P("pm_hsn"), "dcsdid", CLng(L.Num("TRD_SDID")), "jobid", CLng(L.Num("TRD_JOBID")), "promo", L.Num("TRD_PROMODISPER"))
                        Dim Acc As String = CStr(P("pm_saaccod"))
                        If Not Post.ContainsKey(Acc) Then Post(Acc) = 0
                        Post(Acc) += Totval - Idis + Cess + Cess2
                        For Each G As KeyValuePair(Of String, Double) In GstPosts(Cn, Acc, Tax, Sgst, Cgst, Igst)
                            If Not Post.ContainsKey(G.Key) Then Post(G.Key) = 0
                            Post(G.Key) += G.Value
                        Next
                    Next
                    ' Delivery notes in the bill are invoiced now, each once: what they hold leaves st_dcqty.
                    For Each Shid As Long In Lines.Select(Function(L) CLng(L.Num("TRD_SHID"))).Distinct()
                        If Btyp = 0 AndAlso Shid <> 0 AndAlso Run(Cn, "update dcsalhead set sh_conflg = 1 where sh_id = @id and coalesce(sh_conflg, 0) = 0", "id", Shid) > 0 Then
                            Run(Cn, "update dcsaldet set sd_conflg = 1 where sd_shid = @id", "id", Shid)
                            Run(Cn, "update stomas set st_dcqty = coalesce(st_dcqty, 0) - d.q from (select sd_stid, sum(coalesce(sd_qty, 0) + coalesce(sd_frq, 0) - coalesce(sd_retqty, 0)) as q from dcsaldet " &
                                "where sd_shid = @id group by sd_stid) d where stomas.st_id = d.sd_stid", "id", Shid)
                        End If
                    Next
                    If Btyp = 0 Then SalesPost(Cn, B, Salid, Billno, Brcod, Brid, Bdt, Usr, Paydet, AddlessDet, Post)
                    ' A bill whose mobile is an active loyalty member's, its type not frozen (as Billing finds it), earns the net times the points per currency unit (sy_cuspoint).
                    If Btyp = 0 AndAlso B.Text("MobileNo") <> "" Then Run(Cn, "insert into points (p_lmcod, p_dt, p_billno, p_brcod, p_pointamt, p_trn) select lm_cod, @dt, @no, @br, @net * sy_cuspoint, 1 " &
                        "from loyaltymas left join loyaltytype on lt_id = lm_ltyp cross join (select * from sysc limit 1) s where lm_mobile = @mob and coalesce(lm_inactive, 0) <> 1 " &
                        "and coalesce(lt_freeze, 0) <> 1 and s.sy_cusloy = 1 and coalesce(s.sy_cuspoint, 0) <> 0 order by lm_cod limit 1",
                        "dt", Bdt, "no", Billno, "br", Brcod, "net", B.Num("Netamt"), "mob", B.Text("MobileNo"))
                    Tr.Commit()
                    Return Billno
                End Using
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("fsUpdateOfferBill: " & ex.Message)
            Return "Error " & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' A sales bill's payments (credit: each pay row with a code, and the cash, net less the pay
    ''' rows, return and redemption, on sysc's cash account), add/less entries, and its sales voucher
    ''' '02': the sales accounts, add/less accounts, offer discount and COI credited, the
    ''' payment accounts debited; COI takes up what is left between the two sides.
    ''' </summary>
    Private Sub SalesPost(ByVal Cn As NpgsqlConnection, ByVal B As XmlData, ByVal Salid As Long, ByVal Billno As String, ByVal Brcod As String, ByVal Brid As Long,
            ByVal Bdt As Date, ByVal Usr As String, ByVal Paydet As String, ByVal AddlessDet As String, ByVal Post As Dictionary(Of String, Double))
        ' The offer discount and the redeemed points go to the settings' discount account (sy_discode) when the
        ' books hold it, else to the first line's sales account.
        Dim Dis As String = CStr(If(Scalar(Cn, "select ac_cod from acmas where ac_cod = (select sy_discode from sysc limit 1)"), Post.Keys.FirstOrDefault()))
        Dim Tpay As Double = 0
        For Each R As XmlData In SalesRows(Paydet)
            If R.Text("PAY_COD") = "" OrElse R.Num("PAY_AMT") = 0 Then Continue For
            Run(Cn, "insert into credit (cr_no, cr_typ, cr_dt, cr_amt, cr_cod, cr_rc, cr_qty, cr_rate, cr_shid, cr_cardno, cr_brcod) values (@no, 0, @dt, @amt, @cod, @usr, @qty, @rate, @shid, @card, @br)",
                "no", Billno, "dt", Bdt, "amt", R.Num("PAY_AMT"), "cod", R.Text("PAY_COD"), "usr", Usr, "qty", R.Num("PAY_QTY"), "rate", R.Num("PAY_RATE"), "shid", Salid, "card", R.Text("PAY_CARDNO"), "br", Brcod)
            Tpay += R.Num("PAY_AMT")
        Next
        If B.Num("CashPaid") <> 0 Then
            Dim Cash As Double = B.Num("Netamt") - Tpay - B.Num("Sramt") - B.Num("Redeemed")
            Run(Cn, "insert into credit (cr_no, cr_typ, cr_dt, cr_amt, cr_cod, cr_rc, cr_qty, cr_rate, cr_shid, cr_brcod) select @no, 0, @dt, @amt, sy_ca, @usr, 1, @amt, @shid, @br from sysc limit 1",
                "no", Billno, "dt", Bdt, "amt", Cash, "usr", Usr, "shid", Salid, "br", Brcod)
        End If
        If B.Num("Redeemed") <> 0 Then
            Run(Cn, "insert into credit (cr_no, cr_typ, cr_dt, cr_amt, cr_cod, cr_rc, cr_qty, cr_rate, cr_shid, cr_brcod) values (@no, 0, @dt, @amt, @cod, @usr, 1, 1, @shid, @br)",
                "no", Billno, "dt", Bdt, "amt", B.Num("Redeemed"), "cod", Dis, "usr", Usr, "shid", Salid, "br", Brcod)
        End If
        Dim Credits As New List(Of KeyValuePair(Of String, Double))
        For Each Kv As KeyValuePair(Of String, Double) In Post
            Credits.Add(Kv)
        Next
        For Each R As XmlData In SalesRows(AddlessDet)
            If R.Num("ac_amt") = 0 Then Continue For
            Run(Cn, "insert into saladdless (sa_shid, sa_accod, sa_amt, sa_rem, sa_acid) values (@shid, @cod, @amt, @rem, @acid)",
                "shid", Salid, "cod", R.Text("ac_cod"), "amt", R.Num("ac_amt"), "rem", R.Text("ac_rem"), "acid", CLng(R.Num("ac_acid")))
            Credits.Add(New KeyValuePair(Of String, Double)(R.Text("ac_cod"), R.Num("ac_amt")))
        Next
        If B.Num("Offerdis") <> 0 Then Credits.Add(New KeyValuePair(Of String, Double)(Dis, -B.Num("Offerdis")))
        Dim Debits As DataTable = Fill(Cn, "select cr_cod, sum(cr_amt) as amt from credit where cr_shid = @shid and cr_brcod = @br group by cr_cod order by min(cr_id)", "",
            New Object() {"shid", Salid, "br", Brcod}).Tables(0)
        Dim Crcode As String = B.Text("Crcode")
        If Debits.Rows.Count > 0 Then Crcode = CStr(Debits.Rows(0)("cr_cod"))
        Dim Vn As Double = CDbl(Scalar(Cn, "select coalesce(max(le_vn), 0) + 1 from ledger where le_vtyp = '02'"))
        Dim Sn As Integer = 0
        Dim Tcr As Double = 0
        Dim Opc As String = ""
        Dim Narr As String = If(B.Text("Orderno") <> "", B.Text("Orderno"), B.Text("Remark"))
        For Each Kv As KeyValuePair(Of String, Double) In Credits
            Sn += 1
            If Sn = 1 Then Opc = Kv.Key
            AddLedger(Cn, "02", Vn, Sn, Bdt, Kv.Key, SalesAcid(Cn, Kv.Key), "2", Kv.Value, Billno, "", Bdt, Nothing, "", Nothing, "", "", Nothing, Brcod, Brid, "", Crcode, SalesAcid(Cn, Crcode))
            Tcr += Kv.Value
        Next
        Tcr += B.Num("Coiamt")
        Dim Tdr As Double = 0
        For Each R As DataRow In Debits.Rows
            Sn += 1
            AddLedger(Cn, "02", Vn, Sn, Bdt, CStr(R("cr_cod")), SalesAcid(Cn, CStr(R("cr_cod"))), "1", CDbl(R("amt")), Billno, Narr, Bdt, Nothing, "", Nothing, "", "", Nothing, Brcod, Brid, B.Text("Rc"), Opc, SalesAcid(Cn, Opc))
            Tdr += CDbl(R("amt"))
        Next
        Dim Coi As Double = B.Num("Coiamt") - (Tcr - Tdr)
        If Math.Abs(Coi) > 0.0000001 Then
            Sn += 1
            AddLedger(Cn, "02", Vn, Sn, Bdt, "COI", SalesAcid(Cn, "COI"), "2", Coi, Billno, "", Bdt, Nothing, "", Nothing, "", "", Nothing, Brcod, Brid, "", Crcode, SalesAcid(Cn, Crcode))
        End If
    End Sub

    ''' <summary>
    ''' The accounts a line's GST goes to, each with its SGST, CGST or IGST (those not 0): the rate Per's sales
    ''' GST accounts (ptxmas tx_sgstac, tx_cgstac, tx_igstac), else the sales account Acc.
    ''' </summary>
    Private Function GstPosts(ByVal Cn As NpgsqlConnection, ByVal Acc As String, ByVal Per As Double, ByVal Sgst As Double, ByVal Cgst As Double, ByVal Igst As Double) As List(Of KeyValuePair(Of String, Double))
        Dim Gst As DataRow = Fill(Cn, "select coalesce(nullif(tx_sgstac, ''), @acc::citext), coalesce(nullif(tx_cgstac, ''), @acc::citext), coalesce(nullif(tx_igstac, ''), @acc::citext) " &
            "from (select 1) o left join ptxmas on tx_per = @per", "", New Object() {"acc", Acc, "per", Per}).Tables(0).Rows(0)
        Dim Posts As New List(Of KeyValuePair(Of String, Double))
        For Each G As Object() In {New Object() {Gst(0), Sgst}, New Object() {Gst(1), Cgst}, New Object() {Gst(2), Igst}}
            If CDbl(G(1)) <> 0 Then Posts.Add(New KeyValuePair(Of String, Double)(CStr(G(0)), CDbl(G(1))))
        Next
        Return Posts
    End Function

    Private Function SalesAcid(ByVal Cn As NpgsqlConnection, ByVal Cod As String) As Object
        If Trim(Cod) = "" Then Return Nothing
        Return Scalar(Cn, "select ac_id from acmas where ac_cod = @cod", "cod", Trim(Cod))
    End Function

    ''' <summary>The rows (DataTable.WriteXml: Table elements) of a grid sent as XML; none for "".</summary>
    Private Shared Function SalesRows(ByVal Xml As String) As List(Of XmlData)
        Dim Rows As New List(Of XmlData)
        If Trim(Xml) = "" Then Return Rows
        Dim Doc As New XmlDocument
        Doc.LoadXml(Xml)
        For Each N As XmlNode In Doc.DocumentElement.ChildNodes
            If TypeOf N Is XmlElement AndAlso N.NamespaceURI <> "http://www.w3.org/2001/XMLSchema" AndAlso N.HasChildNodes Then Rows.Add(New XmlData(N.OuterXml))
        Next
        Return Rows
    End Function

    ''' <summary>The day a document is saved on: DT (yyyy-MM-dd), or today where the screen leaves its date unset (0001-01-01).</summary>
    Private Shared Function SalesDay(ByVal DT As String) As Date
        Dim D As Date = Date.ParseExact(DT, "yyyy-MM-dd", CultureInfo.InvariantCulture)
        If D.Year < 1900 Then D = Date.Today
        Return D
    End Function

    Private Shared Function SalesDate(ByVal S As String) As Object
        Dim D As Date
        If Date.TryParse(S, CultureInfo.InvariantCulture, DateTimeStyles.None, D) Then Return D
        Return Nothing
    End Function

    ''' <summary>A saved bill's lines with its head, for its print (Billing's View_Bill).</summary>
    Public Function fvRptbill(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sConnStr, "select h.sh_no, h.sh_dt, h.sh_cucod, h.sh_name, h.sh_rc, h.sh_amt, h.sh_disamt, h.sh_tax, h.sh_cess, h.sh_coi, " &
            "h.sh_amt - coalesce(h.sh_disamt, 0) + coalesce(h.sh_tax, 0) + coalesce(h.sh_cess, 0) + coalesce(h.sh_coi, 0) as sh_net, " &
            "d.sd_slno, d.sd_pc, d.sd_pn, d.sd_qty / coalesce(nullif(d.sd_bun, 0), 1) as sd_qty, d.sd_srt, d.sd_amt, d.sd_disamt, d.sd_stper, d.sd_taxamt, d.sd_hsn " &
            "from salhead h join saldet d on d.sd_shid = h.sh_id where h.sh_no = @no and h.sh_brcod = @br order by d.sd_slno", "no", Trim(Billno), "br", Trim(Brcod))
    End Function

    ''' <summary>A saved delivery note's lines with its head, for its print (Billing's View_DCBill).</summary>
    Public Function fvRptDCbill(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sConnStr, "select h.sh_no, h.sh_dt, h.sh_cucod, h.sh_name, h.sh_rc, h.sh_amt, " &
            "d.sd_slno, d.sd_pc, d.sd_pn, d.sd_qty / coalesce(nullif(d.sd_bun, 0), 1) as sd_qty, d.sd_srt, d.sd_amt " &
            "from dcsalhead h join dcsaldet d on d.sd_shid = h.sh_id where h.sh_no = @no and h.sh_brcod = @br order by d.sd_slno", "no", Trim(Billno), "br", Trim(Brcod))
    End Function

    ''' <summary>A saved bill's add/less entries (the ADDLESS part of its print).</summary>
    Public Function fvRptbillADDLESS(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sConnStr, "select a.sa_accod, m.ac_nm, a.sa_amt, a.sa_rem from saladdless a join salhead h on h.sh_id = a.sa_shid " &
            "left join acmas m on m.ac_cod = a.sa_accod where h.sh_no = @no and h.sh_brcod = @br", "no", Trim(Billno), "br", Trim(Brcod))
    End Function

    ''' <summary>
    ''' The stock rows of product code in branch brcod that Billing's stock panel and stock check
    ''' read (ST_ID, ST_BN, ST_EXP, ST_QTY, ST_SRT, ST_MRP, ST_BARCODE, ST_DT); id, when not 0, the
    ''' one row of that id.
    ''' </summary>
    Public Function fvGetStockforbillingbranch(ByVal sCons As String, ByVal code As String, ByVal Opt As Integer, ByVal id As Double, ByVal brcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select ST_ID, ST_COD, ST_BN, ST_EXP, ST_QTY, ST_SRT, ST_MRP, ST_NRT, ST_BARCODE, ST_DT from stomas " &
            "where st_cod = @pc and st_brcod = @br and (@id = 0 or st_id = @id) order by st_id", "pc", Trim(code), "br", Trim(brcod), "id", CLng(id))
    End Function

    ''' <summary>The special rates (sr_rate, sr_dis) of product PMCOD in branch BRCOD that hold on DT.</summary>
    Public Function fvGetSPLRATECODE(ByVal sCons As String, ByVal BRCOD As String, ByVal PMCOD As String, ByVal DT As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select sr_rate, sr_dis from splrate where sr_brcod = @br and sr_pmcod = @pc " &
            "and (sr_dtfr is null or sr_dtfr <= @dt) and (sr_dtto is null or sr_dtto >= @dt) order by sr_id",
            "br", Trim(BRCOD), "pc", Trim(PMCOD), "dt", Date.ParseExact(DT, "yyyy-MM-dd", CultureInfo.InvariantCulture))
    End Function

    ''' <summary>The favourite groups (ft_sn, ft_nm) whose names POSNEW puts on its five buttons.</summary>
    Public Function fvGetfavgroup(ByVal sCons As String) As DataSet
        Return GetDataSet(sCons, "select ft_sn, ft_nm from favgroup order by ft_sn")
    End Function

    ''' <summary>The items of favourite group slno (FT_ISNO, FT_PMCOD, PM_NM), in order.</summary>
    Public Function fvGetfavitems(ByVal slno As Integer, ByVal sCons As String) As DataSet
        Return GetDataSet(sCons, "select f.FT_ISNO, f.FT_PMCOD, p.PM_NM from favitem f left join promas p on p.pm_cod = f.ft_pmcod " &
            "where f.ft_sn = @sn order by f.ft_isno", "sn", slno)
    End Function

    ''' <summary>The stock rows of product code (ST_ID, ST_QTY, ST_SRT, ST_MRP) POSNEW picks a line's rate from; Stid, when not 0, that row.</summary>
    Public Function fvGetWritegridbill(ByVal sCons As String, ByVal code As String, ByVal Stid As Double, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select ST_ID, ST_COD, ST_BRCOD, ST_QTY, ST_SRT, ST_MRP, ST_NRT, ST_BN, ST_EXP from stomas " &
            "where st_cod = @pc and (@id = 0 or st_id = @id) order by st_id", "pc", Trim(code), "id", CLng(Stid))
    End Function

    ''' <summary>Records a line taken off a POS bill (its product, the user and the computer).</summary>
    Public Function fbADD_VOID(ByVal PMCOD As String, ByVal Usr As String, ByVal Comp As String, ByVal sCons As String) As Boolean
        Try
            Return Execute(sCons, "insert into voids (vo_pmcod, vo_usr, vo_comp) values (@pc, @usr, @comp)", "pc", Trim(PMCOD), "usr", Usr, "comp", Comp) > 0
        Catch ex As Exception
            Console.Error.WriteLine("fbADD_VOID: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The head of sales bill sBillno of branch sBrcod that is not cancelled (sh_id, sh_dt, sh_crcode,
    ''' sh_cunm, sh_tot, sh_taxamt, sh_netamt), for the cancel and copy panels; sType "1" is a sales
    ''' bill (the other, an estimate, is not saved here, so it finds none).
    ''' </summary>
    Public Function fvGetBillHead(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select sh_id, sh_no, sh_dt, sh_cucod as sh_crcode, sh_name as sh_cunm, sh_amt as sh_tot, sh_tax as sh_taxamt, " &
            "coalesce(sh_amt, 0) - coalesce(sh_disamt, 0) + coalesce(sh_tax, 0) + coalesce(sh_cess, 0) + coalesce(sh_coi, 0) as sh_netamt " &
            "from salhead where sh_no = @no and sh_brcod = @br and trim(@typ) = '1' and coalesce(sh_flg, '') <> 'C'",
            "no", Trim(sBillno), "br", Trim(sBrcod), "typ", sType)
    End Function

    ''' <summary>
    ''' Cancels sales bill sBillno (id DSalid) of branch sBrcod: the bill is flagged 'C', its stock
    ''' goes back to its stomas rows, and its sales voucher, payments and the points it earned are taken
    ''' out. The answer is the message the screen shows.
    ''' </summary>
    Public Function fsCancelBill(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal acbase As String, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Id As Long = CLng(DSalid)
                    If Run(Cn, "update salhead set sh_flg = 'C', sh_rem = trim(coalesce(sh_rem, '') || ' Cancelled by ' || @usr) " &
                           "where sh_id = @id and sh_no = @no and sh_brcod = @br and coalesce(sh_flg, '') <> 'C'", "usr", SUser, "id", Id, "no", Trim(sBillno), "br", Trim(sBrcod)) = 0 Then
                        Return "Bill not found"
                    End If
                    Run(Cn, "update stomas set st_qty = coalesce(st_qty, 0) + d.q from (select sd_stid, sum(coalesce(sd_qty, 0) + coalesce(sd_frq, 0)) as q from saldet " &
                        "where sd_shid = @id group by sd_stid) d where stomas.st_id = d.sd_stid", "id", Id)
                    Run(Cn, "delete from ledger where le_vtyp = '02' and le_rn = @no and le_bc = @br", "no", Trim(sBillno), "br", Trim(sBrcod))
                    Run(Cn, "delete from credit where cr_shid = @id and cr_brcod = @br", "id", Id, "br", Trim(sBrcod))
                    Run(Cn, "delete from points where p_billno = @no and p_brcod = @br and p_trn = 1", "no", Trim(sBillno), "br", Trim(sBrcod))
                    Tr.Commit()
                End Using
            End Using
            Return "Bill Cancelled"
        Catch ex As Exception
            Console.Error.WriteLine("fsCancelBill: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>A saved branch transfer's lines with its head, for its print (Billing's View_TFRBill).</summary>
    Public Function fvRptTFRbill(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sConnStr, "select h.sh_no, h.sh_dt, h.sh_brcod, h.sh_cucod as sh_tobrcod, h.sh_amt, " &
            "d.sd_slno, d.sd_pc, d.sd_pn, d.sd_qty / coalesce(nullif(d.sd_bun, 0), 1) as sd_qty, d.sd_srt, d.sd_amt " &
            "from tfrhead h join tfrdet d on d.sd_shid = h.sh_id where h.sh_no = @no and h.sh_brcod = @br order by d.sd_slno", "no", Trim(Billno), "br", Trim(Brcod))
    End Function

    ''' <summary>
    ''' The offers that hold today for the lines of a bill (s: its grid as DataTable.WriteXml, rows of
    ''' TRD_PC, TRD_QTY, TRD_SRT): each offer of the year's inventory catalog (offermas, offerlink) with
    ''' the product of the bill it is linked to by code, brand, group or sub group (oe_pmcod), that
    ''' product's quantity on the bill (oe_qty) and its rate (oe_srt).
    ''' </summary>
    Public Function fvGetBilloffers(ByVal sCons As String, ByVal s As String, ByVal BrCod As String) As DataSet
        Dim Pc As New List(Of String), Qty As New List(Of Double), Srt As New List(Of Double)
        Dim Cc As New List(Of String), Ig As New List(Of String), Sg As New List(Of String)
        Dim Inv As Object
        Using Cn As NpgsqlConnection = Connect(sCons)
            For Each L As XmlData In SalesRows(s)
                Dim P As DataTable = Fill(Cn, "select pm_cod, coalesce(pm_cc, '') as pm_cc, coalesce(pm_ig, '') as pm_ig, coalesce(pm_sg, '') as pm_sg from promas where pm_cod = @pc", "",
                    New Object() {"pc", L.Text("TRD_PC")}).Tables(0)
                If P.Rows.Count = 0 Then Continue For
                Dim I As Integer = Pc.FindIndex(Function(X) String.Equals(X, CStr(P.Rows(0)("pm_cod")), StringComparison.OrdinalIgnoreCase))
                If I >= 0 Then Qty(I) += L.Num("TRD_QTY") : Continue For
                Pc.Add(CStr(P.Rows(0)("pm_cod"))) : Qty.Add(L.Num("TRD_QTY")) : Srt.Add(L.Num("TRD_SRT"))
                Cc.Add(CStr(P.Rows(0)("pm_cc"))) : Ig.Add(CStr(P.Rows(0)("pm_ig"))) : Sg.Add(CStr(P.Rows(0)("pm_sg")))
            Next
        End Using
        Using Cn As NpgsqlConnection = Connect("Initial Catalog=ALLANIAMAS")
            Inv = Scalar(Cn, "select i_data from yearmas where yr_database = @ac and coalesce(i_data, '') <> '' limit 1", "ac", CatalogOf(sCons))
        End Using
        Return GetDataSet("Initial Catalog=" & CStr(If(Inv, "ALLANIAINV")),
            "select o.om_id, o.om_name, o.om_pmcod, o.om_amt, o.om_qty, o.om_dis, o.om_typ, l.oe_pmcod, l.oe_qty, l.oe_srt from offermas o " &
            "join offerlink k on k.ol_omid = o.om_id join unnest(@pc::text[], @qty::float8[], @srt::float8[], @cc::text[], @ig::text[], @sg::text[]) " &
            "as l(oe_pmcod, oe_qty, oe_srt, pm_cc, pm_ig, pm_sg) on upper(k.ol_code) = upper(case o.om_ptyp when 1 then l.pm_cc when 2 then l.pm_ig when 3 then l.pm_sg else l.oe_pmcod end) " &
            "where o.om_ptyp <> 4 and (o.om_dtf is null or o.om_dtf <= current_date) and (o.om_dtt is null or o.om_dtt >= current_date) order by o.om_id, l.oe_pmcod",
            "pc", Pc.ToArray(), "qty", Qty.ToArray(), "srt", Srt.ToArray(), "cc", Cc.ToArray(), "ig", Ig.ToArray(), "sg", Sg.ToArray())
    End Function

    ''' <summary>The offers given on a saved bill (the TOFFER part of its print).</summary>
    Public Function fvRptbillOFFER(ByVal sConnStr As String, ByVal Billno As String, ByVal BRCOD As String) As DataSet
        Return GetDataSet(sConnStr, "select o.so_des as ""Description"", o.so_qty as ""Qty"", o.so_amt as ""Amount"", o.so_omid as om_id, o.so_name as om_name, o.so_pmcod as om_pmcod, " &
            "o.so_oepmcod as oe_pmcod, o.so_typ as om_typ from saloffer o join salhead h on h.sh_id = o.so_shid where h.sh_no = @no and h.sh_brcod = @br order by o.so_id",
            "no", Trim(Billno), "br", Trim(BRCOD))
    End Function

    ''' <summary>A saved bill's payments (the SODOX part of its print).</summary>
    Public Function fvRptbill_PayPOS(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer) As DataSet
        Return GetDataSet(sConnStr, "select c.cr_cod, m.ac_nm, c.cr_amt, c.cr_qty, c.cr_rate, c.cr_cardno from credit c join salhead h on h.sh_id = c.cr_shid " &
            "left join acmas m on m.ac_cod = c.cr_cod where h.sh_no = @no and h.sh_brcod = @br order by c.cr_id", "no", Trim(Billno), "br", Trim(Brcod))
    End Function

    ''' <summary>
    ''' Writes one line of a quotation or sales return (L: a TRD_ row of the screen's grid) into Det
    ''' under head Shid, valued as a bill line is; Value gets its value after discount with its tax.
    ''' The answer is the line's stock row (TRD_STID, else the product's first row in the branch).
    ''' </summary>
    Private Function SalesLine(ByVal Cn As NpgsqlConnection, ByVal Det As String, ByVal Shid As Long, ByVal Brcod As String, ByVal Brid As Long, ByVal Tc As String,
            ByVal No As String, ByVal Dt As Date, ByVal Sl As Integer, ByVal L As XmlData, ByVal Odis As Double, ByVal Ftyp As Integer, ByVal Incl As Integer,
            ByVal Decpos As Integer, ByRef Value As Double, ByRef Qty As Double, ByRef Acc As String) As Long
        Dim P As DataRow = Fill(Cn, "select pm_id, pm_cod, pm_nm, coalesce(pm_un, 1) as pm_un, pm_uom, pm_crt, pm_wrt, pm_srt, pm_hsn, coalesce(nullif(pm_sraccod, ''), pm_saaccod, '') as pm_sraccod " &
            "from promas where pm_cod = @pc", "", New Object() {"pc", L.Text("TRD_PC")}).Tables(0).Rows(0)
        Dim Pmun As Double = If(CDbl(P("pm_un")) = 0, 1, CDbl(P("pm_un")))
        Dim Bun As Double = If(L.Num("TRD_BUN") = 0, 1, L.Num("TRD_BUN"))
        Qty = L.Num("TRD_QTY") * Bun
        Dim Frq As Double = L.Num("TRD_FRQ") * Bun
        Dim Tax As Double = L.Num("TRD_TAX")
        Dim Srate As Double = L.Num("TRD_SRT") / Bun * Pmun
        If Incl = 1 Then Srate = Math.Round(Srate / (100 + Tax) * 100, 2)
        Dim Totval As Double = Math.Round(Srate * Qty / Pmun, Decpos)
        ' A sales return's line takes off the discount its screen reckoned from the bill's line, bill and loyalty %.
        Dim Idis As Double = If(Det = "sretdet", L.Num("TRD_DISAMT"), Math.Round(Totval * (L.Num("TRD_DIS") + Odis) / 100, Decpos))
        Dim Itax As Double = If(Ftyp = 2, 0, Math.Round((Totval - Idis) * Tax / 100, Decpos))
        Itax = Math.Round(Itax / 2, Decpos) * 2 ' two halves rounded to the decimals, as a bill's line
        Dim Cess As Double = If(Ftyp = 2, 0, Math.Round((Totval - Idis) * L.Num("TRD_CESS") / 100, Decpos))
        Dim Stid As Long = CLng(L.Num("TRD_STID"))
        If Stid = 0 Then Stid = CLng(If(Scalar(Cn, "select st_id from stomas where st_cod = @pc and st_brcod = @br order by st_id limit 1", "pc", P("pm_cod"), "br", Brcod), 0L))
        Run(Cn, "insert into " & Det & " (sd_shid, sd_brcod, sd_brid, sd_tc, sd_no, sd_dt, sd_slno, sd_pc, sd_pmid, sd_pn, sd_des, sd_stid, sd_qty, sd_frq, sd_un, sd_bun, sd_uom, " &
            "sd_srt, sd_mrp, sd_crt, sd_wrt, sd_retrate, sd_lcost, sd_amt, sd_disper, sd_disamt, sd_odis, sd_stper, sd_taxamt, sd_sgstamt, sd_cgstamt, sd_igstamt, sd_cess, sd_cess2, sd_cessamt, sd_hsn) " &
            "values (@shid, @br, @brid, @tc, @no, @dt, @sl, @pc, @pmid, @pn, @des, @stid, @qty, @frq, @un, @bun, @uom, @srt, @mrp, @crt, @wrt, @ret, @lcost, @amt, @disper, @disamt, @odis, " &
            "@stper, @tax, @sgst, @cgst, @igst, @cess, @cess2, @cessamt, @hsn)",
            "shid", Shid, "br", Brcod, "brid", Brid, "tc", Tc, "no", No, "dt", Dt, "sl", Sl, "pc", P("pm_cod"), "pmid", CLng(P("pm_id")),
            "pn", If(L.Text("PM_NM") = "", P("pm_nm"), L.Text("PM_NM")), "des", L.Text("TRD_DES"), "stid", Stid, "qty", Qty, "frq", Frq, "un", Pmun, "bun", Bun,
            "uom", If(L.Text("TRD_UOM") = "", P("pm_uom"), L.Text("TRD_UOM")), "srt", Srate, "mrp", L.Num("TRD_MRP"), "crt", P("pm_crt"), "wrt", P("pm_wrt"), "ret", P("pm_srt"),
            "lcost", L.Num("TRD_NRT"), "amt", Totval, "disper", L.Num("TRD_DIS"), "disamt", Idis, "odis", Odis, "stper", Tax, "tax", Itax,
            "sgst", If(Ftyp = 0, Itax / 2, 0.0), "cgst", If(Ftyp = 0, Itax / 2, 0.0), "igst", If(Ftyp = 0, 0.0, Itax), "cess", L.Num("TRD_CESS"), "cess2", L.Num("TRD_CESS2"),
            "cessamt", Cess, "hsn", P("pm_hsn"))
        Qty += Frq
        Value = Totval - Idis + Itax + Cess
        Acc = CStr(P("pm_sraccod"))
        Return Stid
    End Function

    ''' <summary>
    ''' Saves a quotation of QUOTE (Ts: a serialised ClassBilling; Orddet: its lines, rows of TRD_*
    ''' with the head's TRH_NOTES, TRH_CURCOD, TRH_CURRATE, TRH_CURNAME, TRH_EXPORT, TRH_DECPOS): a new
    ''' one numbered by the branch's br_quot, or, when Billno names one still open, that one again
    ''' with its new lines. The answer is the quotation number, or a text starting with Error.
    ''' </summary>
    Public Function fsUpdateQUOTE(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Incl As Integer, ByVal Orddet As String, ByVal AddlessDet As String, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim B As New XmlData(Ts)
            Dim Brcod As String = B.Text("Brcod")
            Dim Lines As List(Of XmlData) = SalesRows(Orddet).FindAll(Function(X) X.Text("TRD_PC") <> "")
            If Lines.Count = 0 Then Return "Error No items"
            Dim H As XmlData = Lines(0)
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Br As DataRow = Fill(Cn, "select br_id, coalesce(br_prefix, '') as br_prefix, coalesce(br_quot, 0) as br_quot from brmas where br_cod = @br for update", "",
                        New Object() {"br", Brcod}).Tables(0).Rows(0)
                    Dim Brid As Long = CLng(Br("br_id"))
                    Dim Billno As String = B.Text("Billno")
                    Dim Qdt As Date = SalesDay(DT)
                    Dim Shid As Long
                    If Billno <> "" Then
                        Dim Old As Object = Scalar(Cn, "select sh_id from quothead where sh_no = @no and sh_brcod = @br and coalesce(sh_approvalflg, 0) = 0", "no", Billno, "br", Brcod)
                        If Old Is Nothing Then Return "Error Quotation " & Billno & " not found or closed"
                        Shid = CLng(Old)
                        Run(Cn, "delete from quotdet where sd_shid = @id", "id", Shid)
                    Else
                        Dim Seq As Double = CDbl(Br("br_quot")) + 1
                        Billno = Trim(CStr(Br("br_prefix"))) & Seq.ToString(CultureInfo.InvariantCulture)
                        Run(Cn, "update brmas set br_quot = @seq where br_id = @id", "seq", Seq, "id", Brid)
                        Shid = CLng(Scalar(Cn, "insert into quothead (sh_no, sh_brcod, sh_brid, sh_dt, sh_tc, sh_typ) values (@no, @br, @brid, @dt, '53', 0) returning sh_id",
                            "no", Billno, "br", Brcod, "brid", Brid, "dt", Qdt))
                    End If
                    Run(Cn, "update quothead set sh_cucod = @cucod, sh_cuid = @cuid, sh_name = @name, sh_rc = @rc, sh_usr = @usr, sh_amt = @amt, sh_disamt = @disamt, sh_disper = @disper, " &
                        "sh_tax = @tax, sh_cess = @cess, sh_cess2 = @cess2, sh_add = @add, sh_ratetyp = @ratetyp, sh_ordno = @ordno, sh_orddt = @orddt, sh_ohid = @ohid, sh_ship1 = @s1, " &
                        "sh_ship2 = @s2, sh_ship3 = @s3, sh_rem = @rem, sh_nar = @nar, sh_notes = @notes, sh_export = @export, sh_curcod = @curcod, sh_currate = @currate, " &
                        "sh_curname = @curname, sh_decpos = @decpos where sh_id = @id",
                        "cucod", B.Text("Crcode"), "cuid", CLng(B.Num("Cuid")), "name", B.Text("Cuname"), "rc", B.Text("Rc"), "usr", Usr, "amt", B.Num("Tot"),
                        "disamt", B.Num("Tdisamt"), "disper", B.Num("Odis"), "tax", B.Num("Taxamt"), "cess", B.Num("Cess"), "cess2", B.Num("Cess2"), "add", B.Num("Addless"),
                        "ratetyp", B.Int("RateType"), "ordno", B.Text("Orderno"), "orddt", SalesDate(B.Text("Orderdate")), "ohid", CLng(B.Num("Ohid")), "s1", B.Text("Ship1"),
                        "s2", B.Text("Ship2"), "s3", B.Text("Ship3"), "rem", B.Text("Remark"), "nar", B.Text("Nar"), "notes", H.Text("TRH_NOTES"), "export", H.Int("TRH_EXPORT"),
                        "curcod", H.Text("TRH_CURCOD"), "currate", H.Num("TRH_CURRATE"), "curname", H.Text("TRH_CURNAME"), "decpos", H.Int("TRH_DECPOS"), "id", Shid)
                    Dim Sl As Integer = 0
                    For Each L As XmlData In Lines
                        Sl += 1
                        Dim V As Double, Q As Double, Acc As String = ""
                        SalesLine(Cn, "quotdet", Shid, Brcod, Brid, "53", Billno, Qdt, Sl, L, B.Num("Odis"), If(H.Int("TRH_EXPORT") = 1, 2, B.Int("Ftyp")), Incl, Decpos, V, Q, Acc)
                        Run(Cn, "update quotdet set sd_rem2 = @r2, sd_rem3 = @r3 where sd_shid = @id and sd_slno = @sl", "r2", L.Text("TRD_REM2"), "r3", L.Text("TRD_REM3"), "id", Shid, "sl", Sl)
                    Next
                    Tr.Commit()
                    Return Billno
                End Using
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("fsUpdateQUOTE: " & ex.Message)
            Return "Error " & ex.Message
        End Try
    End Function

    ''' <summary>A quotation's head on each of its lines, for QUOTE's Edit and Revise.</summary>
    Public Function fvGetQUOTFOREDIT(ByVal Scon As String, ByVal Billno As String, ByVal BRCOD As String, ByVal wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(Scon, "select h.*, d.* from quothead h join quotdet d on d.sd_shid = h.sh_id where h.sh_no = @no and h.sh_brcod = @br order by d.sd_slno",
            "no", Trim(Billno), "br", Trim(BRCOD))
    End Function

    ''' <summary>
    ''' Saves a sales return of CreditNote (Ts: a serialised ClassBilling; Orddet: its lines, rows of
    ''' TRD_* with TRD_SDID the bill line returned, its bill in Orderno), numbered by the branch's br_sretno: the
    ''' stock comes back into its stomas rows and the return is posted as a sales return voucher '07'
    ''' (the products' return accounts debited with the lines' value, the GST accounts the bill credited with their tax, the party credited with the net, the round-off taking the rest). The answer is the return's
    ''' number, or a text starting with Error.
    ''' </summary>
    Public Function fsUpdateSalesreturn(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Refdt As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String, ByVal acebasepro As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim B As New XmlData(Ts)
            Dim Brcod As String = B.Text("Brcod")
            Dim Lines As List(Of XmlData) = SalesRows(Orddet).FindAll(Function(X) X.Text("TRD_PC") <> "")
            If Lines.Count = 0 Then Return "Error No items"
            Dim Rdt As Date = SalesDay(DT)
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Br As DataRow = Fill(Cn, "select br_id, coalesce(br_prefix, '') as br_prefix, coalesce(br_sretno, 0) as br_sretno from brmas where br_cod = @br for update", "",
                        New Object() {"br", Brcod}).Tables(0).Rows(0)
                    Dim Brid As Long = CLng(Br("br_id"))
                    Dim Seq As Double = CDbl(Br("br_sretno")) + 1
                    Dim Srno As String = Trim(CStr(Br("br_prefix"))) & Seq.ToString(CultureInfo.InvariantCulture)
                    Run(Cn, "update brmas set br_sretno = @seq where br_id = @id", "seq", Seq, "id", Brid)
                    Dim Shid As Long = CLng(Scalar(Cn, "insert into srethead (sh_no, sh_brcod, sh_brid, sh_dt, sh_tc, sh_typ, sh_cucod, sh_cuid, sh_name, sh_rc, sh_usr, sh_amt, sh_disamt, " &
                        "sh_tax, sh_cess, sh_cess2, sh_coi, sh_offerdis, sh_ordno, sh_refdt, sh_rem) values (@no, @br, @brid, @dt, '54', @typ, @cucod, @cuid, @name, @rc, @usr, @amt, @disamt, " &
                        "@tax, @cess, @cess2, @coi, @offerdis, @ordno, @refdt, @rem) returning sh_id",
                        "no", Srno, "br", Brcod, "brid", Brid, "dt", Rdt, "typ", B.Int("Billtype"), "cucod", B.Text("Crcode"), "cuid", CLng(B.Num("Cuid")), "name", B.Text("Cuname"),
                        "rc", B.Text("Rc"), "usr", Usr, "amt", B.Num("Tot"), "disamt", B.Num("Tdisamt"), "tax", B.Num("Taxamt"), "cess", B.Num("Cess"), "cess2", B.Num("Cess2"),
                        "coi", B.Num("Coiamt"), "offerdis", B.Num("Offerdis"), "ordno", B.Text("Orderno"), "refdt", SalesDate(Refdt), "rem", B.Text("Remark")))
                    Dim Post As New Dictionary(Of String, Double)(StringComparer.OrdinalIgnoreCase)
                    Dim Sl As Integer = 0
                    For Each L As XmlData In Lines
                        Sl += 1
                        Dim V As Double, Q As Double, Acc As String = ""
                        Dim Stid As Long = SalesLine(Cn, "sretdet", Shid, Brcod, Brid, "54", Srno, Rdt, Sl, L, 0, B.Int("Ftyp"), 0, Decpos, V, Q, Acc)
                        Run(Cn, "update sretdet set sd_salshid = (select s.sd_shid from saldet s where s.sd_id = @sd), sd_salsdid = @sd where sd_shid = @id and sd_slno = @sl",
                            "sd", CLng(L.Num("TRD_SDID")), "id", Shid, "sl", Sl)
                        If Stid <> 0 Then Run(Cn, "update stomas set st_qty = coalesce(st_qty, 0) + @q where st_id = @id", "q", Q, "id", Stid)
                        If Not Post.ContainsKey(Acc) Then Post(Acc) = 0
                        Post(Acc) += V
                        ' The line's GST comes back from the accounts a bill posts it to (GstPosts with the product's sales account).
                        Dim D As DataRow = Fill(Cn, "select coalesce(p.pm_saaccod, '') as acc, coalesce(d.sd_stper, 0) as per, coalesce(d.sd_sgstamt, 0) as sgst, coalesce(d.sd_cgstamt, 0) as cgst, " &
                            "coalesce(d.sd_igstamt, 0) as igst from sretdet d join promas p on p.pm_id = d.sd_pmid where d.sd_shid = @id and d.sd_slno = @sl", "", New Object() {"id", Shid, "sl", Sl}).Tables(0).Rows(0)
                        For Each G As KeyValuePair(Of String, Double) In GstPosts(Cn, CStr(D("acc")), CDbl(D("per")), CDbl(D("sgst")), CDbl(D("cgst")), CDbl(D("igst")))
                            If Not Post.ContainsKey(G.Key) Then Post(G.Key) = 0
                            Post(G.Key) += G.Value
                            Post(Acc) = Math.Round(Post(Acc) - G.Value, Math.Max(Decpos, 0))
                        Next
                    Next
                    Dim Vn As Double = CDbl(Scalar(Cn, "select coalesce(max(le_vn), 0) + 1 from ledger where le_vtyp = '07'"))
                    Dim Party As String = B.Text("Crcode")
                    Dim Sn As Integer = 0, Tot As Double = 0
                    For Each Kv As KeyValuePair(Of String, Double) In Post
                        Sn += 1
                        AddLedger(Cn, "07", Vn, Sn, Rdt, Kv.Key, SalesAcid(Cn, Kv.Key), "1", Kv.Value, Srno, B.Text("Remark"), Rdt, Nothing, "", Nothing, "", "", Nothing, Brcod, Brid, B.Text("Rc"), Party, SalesAcid(Cn, Party))
                        Tot += Kv.Value
                    Next
                    ' The party gets the screen's net; the round-off (COI) takes what the lines' posts leave, as on a bill.
                    Dim Coi As Double = Math.Round(B.Num("Netamt") - Tot, Math.Max(Decpos, 0))
                    If Coi <> 0 Then
                        Sn += 1
                        AddLedger(Cn, "07", Vn, Sn, Rdt, "COI", SalesAcid(Cn, "COI"), "1", Coi, Srno, B.Text("Remark"), Rdt, Nothing, "", Nothing, "", "", Nothing, Brcod, Brid, B.Text("Rc"), Party, SalesAcid(Cn, Party))
                        Tot += Coi
                    End If
                    Sn += 1
                    AddLedger(Cn, "07", Vn, Sn, Rdt, Party, SalesAcid(Cn, Party), "2", Tot, Srno, B.Text("Remark"), Rdt, Nothing, "", Nothing, "", "", Nothing, Brcod, Brid, B.Text("Rc"), "", Nothing)
                    Tr.Commit()
                    Return Srno
                End Using
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("fsUpdateSalesreturn: " & ex.Message)
            Return "Error " & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' A sales bill's lines with its head and what of each is left to return, its returns not cancelled
    ''' taken off (CreditNote's recall of a bill); a line with nothing left comes flagged '*' (SH_FLG), which
    ''' the screen does not load; each line's loyalty % as Billing saved it (SD_promodisper); the member and the
    ''' points the bill earned (p_lmcod, p_pointamt).
    ''' </summary>
    Public Function fvGetrecallBillFORSRT(ByVal sc As String, ByVal sBillno As String, ByVal sBrcod As String) As DataSet
        Return GetDataSet(sc, "select h.sh_id, h.SH_CUCOD, h.SH_DISPER, h.SH_DT, case when coalesce(d.sd_qty, 0) + coalesce(d.sd_frq, 0) - r.q - r.f <= 0 then '*' else h.SH_FLG end as SH_FLG, " &
            "h.SH_RATETYP, d.sd_id, d.SD_PC, d.SD_PN, d.SD_TC, d.SD_QTY - r.q as SD_QTY, d.SD_FRQ - r.f as SD_FRQ, d.SD_BUN, d.SD_UN, d.SD_UOM, d.SD_SRT, d.SD_MRP, d.SD_AMT, d.SD_DISPER, d.SD_DISAMT, d.SD_STPER, " &
            "d.SD_TAXAMT, d.SD_CESS, d.SD_CESS2, d.SD_CESSAMT, d.SD_LCOST, d.SD_STID, coalesce(d.sd_promodisper, 0) as SD_promodisper, p.PM_BARCODE, h.sh_amt as p_billamt, coalesce(pt.p_lmcod, '') as p_lmcod, 0 as p_lmid, " &
            "coalesce(pt.p_pointamt, 0) as p_pointamt from salhead h join saldet d on d.sd_shid = h.sh_id left join promas p on p.pm_id = d.sd_pmid " &
            "left join points pt on pt.p_billno = h.sh_no and pt.p_brcod = h.sh_brcod and pt.p_trn = 1 " &
            "cross join lateral (select coalesce(sum(x.sd_qty), 0) as q, coalesce(sum(x.sd_frq), 0) as f from sretdet x where x.sd_salsdid = d.sd_id " &
            "and not exists (select 1 from srethead y where y.sh_id = x.sd_shid and y.sh_flg = 'C')) r " &
            "where h.sh_no = @no and h.sh_brcod = @br and coalesce(h.sh_flg, '') <> 'C' order by d.sd_slno", "no", Trim(sBillno), "br", Trim(sBrcod))
    End Function

    ''' <summary>A saved sales return's lines with its head, for its print (CreditNote's View_Bill).</summary>
    Public Function fvRptSalesreturn(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal WUSR As String, ByVal WPWD As String) As DataSet
        Return GetDataSet(sConnStr, "select h.sh_no, h.sh_dt, h.sh_cucod, h.sh_name, h.sh_rc, h.sh_ordno, h.sh_amt, h.sh_disamt, h.sh_tax, " &
            "d.sd_slno, d.sd_pc, d.sd_pn, d.sd_qty / coalesce(nullif(d.sd_bun, 0), 1) as sd_qty, d.sd_srt, d.sd_amt, d.sd_disamt, d.sd_stper, d.sd_taxamt " &
            "from srethead h join sretdet d on d.sd_shid = h.sh_id where h.sh_no = @no and h.sh_brcod = @br order by d.sd_slno", "no", Trim(Billno), "br", Trim(Brcod))
    End Function

    ''' <summary>A saved quotation's lines with its head, for its print (QUOTE's View_Bill).</summary>
    Public Function fvRptQUOTE(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sConnStr, "select h.sh_id as qh_id, h.sh_dt as qh_dt, h.sh_no, h.sh_dt, h.sh_cucod, h.sh_name, h.sh_rc, h.sh_notes, h.sh_amt, h.sh_disamt, h.sh_tax, " &
            "d.sd_slno, d.sd_pc, d.sd_pn, d.sd_qty / coalesce(nullif(d.sd_bun, 0), 1) as sd_qty, d.sd_srt, d.sd_amt, d.sd_disamt, d.sd_stper, d.sd_taxamt, d.sd_rem2, d.sd_rem3 " &
            "from quothead h join quotdet d on d.sd_shid = h.sh_id where h.sh_no = @no and h.sh_brcod = @br order by d.sd_slno", "no", Trim(Billno), "br", Trim(Brcod))
    End Function

    ''' <summary>
    ''' The head of branch transfer sBillno of branch sBrcod that is not cancelled (sh_id, sh_dt,
    ''' sh_crcode the branch it went to, sh_cunm, sh_tot, sh_taxamt, sh_netamt), for Transfer Cancel.
    ''' </summary>
    Public Function fvGetTFRBillHead(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select sh_id, sh_no, sh_dt, sh_cucod as sh_crcode, sh_name as sh_cunm, sh_amt as sh_tot, sh_tax as sh_taxamt, " &
            "coalesce(sh_amt, 0) - coalesce(sh_disamt, 0) + coalesce(sh_tax, 0) + coalesce(sh_cess, 0) + coalesce(sh_coi, 0) as sh_netamt " &
            "from tfrhead where sh_no = @no and sh_brcod = @br and coalesce(sh_flg, '') <> 'C'", "no", Trim(sBillno), "br", Trim(sBrcod))
    End Function

    ''' <summary>
    ''' Cancels branch transfer sBillno (id DSalid) of branch sBrcod: it is flagged 'C', and its stock
    ''' goes back to its stomas rows (the branch it was sent to holds it only through its GRN). The answer is the message
    ''' the screen shows.
    ''' </summary>
    Public Function fsCancelTFRBill(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal acbase As String, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Id As Long = CLng(DSalid)
                    Dim Tobr As Object = Scalar(Cn, "update tfrhead set sh_flg = 'C', sh_rem = trim(coalesce(sh_rem, '') || ' Cancelled by ' || @usr) " &
                        "where sh_id = @id and sh_no = @no and sh_brcod = @br and coalesce(sh_flg, '') <> 'C' returning sh_cucod", "usr", SUser, "id", Id, "no", Trim(sBillno), "br", Trim(sBrcod))
                    If Tobr Is Nothing Then Return "Transfer not found"
                    Run(Cn, "update stomas set st_qty = coalesce(st_qty, 0) + d.q from (select sd_stid, sum(coalesce(sd_qty, 0) + coalesce(sd_frq, 0)) as q from tfrdet " &
                        "where sd_shid = @id group by sd_stid) d where stomas.st_id = d.sd_stid", "id", Id)
                    Tr.Commit()
                End Using
            End Using
            Return "Transfer Cancelled"
        Catch ex As Exception
            Console.Error.WriteLine("fsCancelTFRBill: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Redeems Amt points of loyalty member lmcod (its code or mobile; given back as its code) in
    ''' branch Brcod on Dt (Redeem Point): a redeem numbered in the year, and the points taken off
    ''' (points, p_trn -1). The answer is the redeem number, or a text starting with Error when the
    ''' member is unknown or has fewer points (with sysc's same-day redeem off, the points earned on Dt
    ''' not counted, as Billing leaves them out).
    ''' </summary>
    Public Function fsUpdateRedeem(ByRef lmcod As String, ByVal Amt As Double, ByVal Brcod As String, ByVal Dt As String, ByVal Rmcod As String, ByVal Sc As String) As String
        Try
            Using Cn As NpgsqlConnection = Connect(Sc)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Cod As Object = Scalar(Cn, "select lm_cod from loyaltymas where (lm_cod = @c or lm_mobile = @c) and coalesce(lm_inactive, 0) = 0 order by (lm_cod = @c) desc limit 1", "c", Trim(lmcod))
                    If Cod Is Nothing Then Return "Error Member not found"
                    lmcod = CStr(Cod)
                    Dim Rdt As Date = Date.ParseExact(Dt, "yyyy-MM-dd", CultureInfo.InvariantCulture)
                    Dim Bal As Double = CDbl(Scalar(Cn, "select coalesce(sum(p_pointamt::numeric * p_trn), 0) - coalesce(sum(p_pointamt::numeric) filter (where p_trn = 1 and p_dt::date = @dt " &
                        "and (select coalesce(sy_samedayredeem, 0) from sysc limit 1) = 0), 0) from points where p_lmcod = @c", "c", lmcod, "dt", Rdt))
                    If Amt <= 0 OrElse Amt > Bal Then Return "Error Points more than balance " & Bal.ToString(CultureInfo.InvariantCulture)
                    Run(Cn, "lock table redeem in exclusive mode")
                    Dim No As String = CStr(Scalar(Cn, "select (coalesce(max(rd_no::numeric), 0) + 1)::text from redeem where rd_no ~ '^[0-9]+$'"))
                    Run(Cn, "insert into redeem (rd_no, rd_dt, rd_lmcod, rd_amt, rd_brcod, rd_rmcod) values (@no, @dt, @c, @amt, @br, @rm)",
                        "no", No, "dt", Rdt, "c", lmcod, "amt", Amt, "br", Trim(Brcod), "rm", Trim(Rmcod))
                    Run(Cn, "insert into points (p_lmcod, p_dt, p_billno, p_brcod, p_pointamt, p_trn) values (@c, @dt, @no, @br, @amt, -1)",
                        "c", lmcod, "dt", Rdt, "no", No, "br", Trim(Brcod), "amt", Amt)
                    Tr.Commit()
                    Return No
                End Using
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("fsUpdateRedeem: " & ex.Message)
            Return "Error " & ex.Message
        End Try
    End Function

    ''' <summary>A redeem of branch Brcod (rd_amt the amount a bill may set against it).</summary>
    Public Function fvRptredeem(ByVal sC As String, ByVal Billno As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(sC, "select r.rd_no, r.rd_dt, r.rd_lmcod, m.lm_nm, r.rd_amt, r.rd_rmcod from redeem r left join loyaltymas m on m.lm_cod = r.rd_lmcod " &
            "where r.rd_no = @no and r.rd_brcod = @br", "no", Trim(Billno), "br", Trim(Brcod))
    End Function

    ''' <summary>
    ''' E-Invoice Copy: the sales bills of branch Brcod ("" every branch) dated dtf to dtt (yyyy-MM-dd)
    ''' that have an e-invoice reference (einvoice), with their IRN, acknowledgement and QR code.
    ''' </summary>
    Public Function GetQRCODINVOICEFROPRINT(ByVal sCons As String, ByVal Opt As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String) As DataSet
        Return EinvoicedDocs(sCons, "salhead", dtf, dtt, Brcod)
    End Function

    ''' <summary>E-Creditnote Copy: the sales returns of the branch and period that have an e-invoice reference, as GetQRCODINVOICEFROPRINT.</summary>
    Public Function GetQRCODCRNOTEFROPRINT(ByVal sCons As String, ByVal Opt As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String) As DataSet
        Return EinvoicedDocs(sCons, "srethead", dtf, dtt, Brcod)
    End Function

    Private Function EinvoicedDocs(ByVal sCons As String, ByVal Hd As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(sCons, "select h.sh_no, h.sh_dt, h.sh_cucod, h.sh_name, " &
            "coalesce(h.sh_amt, 0) - coalesce(h.sh_disamt, 0) + coalesce(h.sh_tax, 0) + coalesce(h.sh_cess, 0) + coalesce(h.sh_coi, 0) as sh_netamt, " &
            "e.ei_irn, e.ei_ackno, e.ei_ackdt, e.ei_qrcode from " & Hd & " h join einvoice e on e.ei_billno = h.sh_no and e.ei_billdt::date = h.sh_dt::date " &
            "where h.sh_dt::date between @f and @t and (@br = '' or h.sh_brcod = @br) and coalesce(e.ei_irn, '') <> '' and coalesce(h.sh_flg, '') <> 'C' order by h.sh_dt, h.sh_no",
            "f", Date.ParseExact(Trim(dtf), "yyyy-MM-dd", CultureInfo.InvariantCulture), "t", Date.ParseExact(Trim(dtt), "yyyy-MM-dd", CultureInfo.InvariantCulture), "br", Trim(Brcod))
    End Function

    ''' <summary>The delivery notes of branch Brcod to customer Cuscod not invoiced yet, for DCtoInv's pending list.</summary>
    Public Function fvGetPENDINGDCFORBILLING(ByVal sC As String, ByVal Brcod As String, ByVal Cuscod As String) As DataSet
        Return GetDataSet(sC, "select SH_NO, SH_DT, SH_ID, sh_ordno as LPO, coalesce(sh_orddt, sh_dt) as LPODATE, sh_rem as REMARK, sh_disper as DISCOUNT, SH_RC, " &
            "sh_mobile as SH_MOB, SH_SHIP1, SH_SHIP2, SH_SHIP3, '' as SH_WORKORDERNO, '' as SH_NOTES, '' as SH_CURCOD, '' as SH_CURNAME, 0 as SH_CURRATE, 0 as SH_EXPORT, " &
            "0 as SH_DECPOS, (select sum(d.sd_qty - coalesce(d.sd_retqty, 0)) from dcsaldet d where d.sd_shid = dcsalhead.sh_id and coalesce(d.sd_conflg, 0) = 0) as SD_QTY " &
            "from dcsalhead where sh_brcod = @br and sh_cucod = @cu and coalesce(sh_conflg, 0) = 0 and coalesce(sh_flg, '') <> 'C' order by sh_dt, sh_id",
            "br", Trim(Brcod), "cu", Trim(Cuscod))
    End Function

    ''' <summary>The lines of delivery note Id with their products, for DCtoInv (and JOBBILL, a job's issue) to bill.</summary>
    Public Function fvGetPENDINGDCDETAILFORBILLING(ByVal sC As String, ByVal Id As Double) As DataSet
        Return GetDataSet(sC, "select d.SD_ID, d.SD_PC, p.PM_NM, p.PM_BARCODE, d.SD_QTY - coalesce(d.sd_retqty, 0) as SD_QTY, coalesce(nullif(d.sd_bun, 0), 1) as SD_BUN, d.SD_FRQ, d.SD_SRT, " &
            "coalesce(nullif(d.sd_un, 0), 1) as SD_UN, d.SD_MRP, d.SD_DISPER, p.PM_TPS, d.SD_AMT, d.SD_STID, p.PM_INV, d.SD_DISAMT, d.SD_LCOST, d.SD_DES, p.PM_CESS, " &
            "p.PM_CESS2, p.PM_ID, d.SD_PMID, d.SD_UOM, '' as SD_REM2, '' as SD_REM3 from dcsaldet d join promas p on p.pm_id = d.sd_pmid " &
            "where d.sd_shid = @id and coalesce(d.sd_conflg, 0) = 0 and d.sd_qty - coalesce(d.sd_retqty, 0) > 0 order by d.sd_slno", "id", CLng(Id))
    End Function

    ''' <summary>
    ''' Saves a delivery note return of DCReturn (Ts: a serialised ClassBilling; Orddet: its lines, rows
    ''' of TRD_* with the note line each comes from in TRD_SDID), numbered by the branch's br_dcretno:
    ''' the stock comes back from st_dcqty into st_qty and the note line keeps what came back in
    ''' sd_retqty. The answer is the return's number, or a text starting with Error.
    ''' </summary>
    Public Function fsUpdateDCreturn(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim B As New XmlData(Ts)
            Dim Brcod As String = B.Text("Brcod")
            Dim Lines As List(Of XmlData) = SalesRows(Orddet).FindAll(Function(X) X.Text("TRD_PC") <> "")
            If Lines.Count = 0 Then Return "Error No items"
            Dim Rdt As Date = SalesDay(DT)
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Br As DataTable = Fill(Cn, "select br_id, coalesce(br_prefix, '') as br_prefix, coalesce(br_dcretno, 0) as br_dcretno from brmas where br_cod = @br for update", "",
                        New Object() {"br", Brcod}).Tables(0)
                    If Br.Rows.Count = 0 Then Return "Error Branch " & Brcod & " not found"
                    Dim Brid As Long = CLng(Br.Rows(0)("br_id"))
                    Dim Seq As Double = CDbl(Br.Rows(0)("br_dcretno")) + 1
                    Dim Rno As String = Trim(CStr(Br.Rows(0)("br_prefix"))) & Seq.ToString(CultureInfo.InvariantCulture)
                    Run(Cn, "update brmas set br_dcretno = @seq where br_id = @id", "seq", Seq, "id", Brid)
                    Dim Shid As Long = CLng(Scalar(Cn, "insert into dcrethead (sh_no, sh_brcod, sh_brid, sh_dt, sh_tc, sh_typ, sh_cucod, sh_cuid, sh_name, sh_rc, sh_usr, sh_amt, sh_disamt, " &
                        "sh_tax, sh_cess, sh_cess2, sh_coi, sh_offerdis, sh_orddt, sh_rem) values (@no, @br, @brid, @dt, '56', @typ, @cucod, @cuid, @name, @rc, @usr, @amt, @disamt, " &
                        "@tax, @cess, @cess2, @coi, @offerdis, @orddt, @rem) returning sh_id",
                        "no", Rno, "br", Brcod, "brid", Brid, "dt", Rdt, "typ", B.Int("Billtype"), "cucod", B.Text("Crcode"), "cuid", CLng(B.Num("Cuid")), "name", B.Text("Cuname"),
                        "rc", B.Text("Rc"), "usr", Usr, "amt", B.Num("Tot"), "disamt", B.Num("Tdisamt"), "tax", B.Num("Taxamt"), "cess", B.Num("Cess"), "cess2", B.Num("Cess2"),
                        "coi", B.Num("Coiamt"), "offerdis", B.Num("Offerdis"), "orddt", SalesDate(B.Text("Orderdate")), "rem", B.Text("Remark")))
                    Dim Sl As Integer = 0
                    For Each L As XmlData In Lines
                        Sl += 1
                        Dim V As Double, Q As Double, Acc As String = ""
                        Dim Stid As Long = SalesLine(Cn, "dcretdet", Shid, Brcod, Brid, "56", Rno, Rdt, Sl, L, 0, B.Int("Ftyp"), 0, Decpos, V, Q, Acc)
                        Run(Cn, "update dcretdet set sd_dcsdid = @sd where sd_shid = @id and sd_slno = @sl", "sd", CLng(L.Num("TRD_SDID")), "id", Shid, "sl", Sl)
                        Run(Cn, "update dcsaldet set sd_retqty = coalesce(sd_retqty, 0) + @q where sd_id = @sd",
                            "q", L.Num("TRD_QTY") * If(L.Num("TRD_BUN") = 0, 1, L.Num("TRD_BUN")), "sd", CLng(L.Num("TRD_SDID")))
                        If Stid <> 0 Then Run(Cn, "update stomas set st_qty = coalesce(st_qty, 0) + @q, st_dcqty = coalesce(st_dcqty, 0) - @q where st_id = @id", "q", Q, "id", Stid)
                    Next
                    Tr.Commit()
                    Return Rno
                End Using
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("fsUpdateDCreturn: " & ex.Message)
            Return "Error " & ex.Message
        End Try
    End Function

    ''' <summary>A saved delivery note return's lines with its head and the notes they came from, for its print (DCReturn's View_DCBill).</summary>
    Public Function fvRptDCRETURN(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sConnStr, "select h.sh_no, h.sh_dt, h.sh_cucod, h.sh_name, h.sh_rc, h.sh_amt, d.sd_slno, d.sd_pc, d.sd_pn, " &
            "d.sd_qty / coalesce(nullif(d.sd_bun, 0), 1) as sd_qty, d.sd_srt, d.sd_amt, s.sd_no as dc_no " &
            "from dcrethead h join dcretdet d on d.sd_shid = h.sh_id left join dcsaldet s on s.sd_id = d.sd_dcsdid " &
            "where h.sh_no = @no and h.sh_brcod = @br order by d.sd_slno", "no", Trim(Billno), "br", Trim(Brcod))
    End Function

    ''' <summary>A saved sales bill's head (Tables(0)) and lines with their products (Tables(1)), for BillEdit to load.</summary>
    Public Function fvGetFORBILLEDIT(ByVal sC As String, ByVal Brcod As String, ByVal Billno As String) As DataSet
        Using Cn As NpgsqlConnection = Connect(sC)
            Dim Ds As DataSet = Fill(Cn, "select sh_id, sh_cucod, sh_ordno, sh_orddt, sh_disper, sh_rc, sh_dt, sh_mobile, sh_rem, sh_offerdis from salhead " &
                "where sh_no = @no and sh_brcod = @br and coalesce(sh_flg, '') <> 'C'", "", New Object() {"no", Trim(Billno), "br", Trim(Brcod)})
            Dim Ld As DataSet = Fill(Cn, "select d.SD_ID, d.SD_PC, p.PM_NM, d.SD_QTY, coalesce(nullif(d.sd_bun, 0), 1) as SD_BUN, d.SD_FRQ, d.SD_SRT, coalesce(nullif(d.sd_un, 0), 1) as SD_UN, " &
                "d.SD_MRP, d.SD_DISPER, d.SD_STPER, d.SD_AMT, d.SD_STID, p.PM_INV, d.SD_LCOST, p.PM_CESS, p.PM_CESS2, d.SD_PMID, d.SD_UOM from salhead h join saldet d on d.sd_shid = h.sh_id " &
                "left join promas p on p.pm_id = d.sd_pmid where h.sh_no = @no and h.sh_brcod = @br and coalesce(h.sh_flg, '') <> 'C' order by d.sd_slno", "", New Object() {"no", Trim(Billno), "br", Trim(Brcod)})
            Dim T As DataTable = Ld.Tables(0)
            Ld.Tables.Remove(T)
            T.TableName = "Table1"
            Ds.Tables.Add(T)
            Return Ds
        End Using
    End Function

    ''' <summary>The bill already made against customer order number sBillno in branch sBrcod (sh_billno), for the order-number box's warning.</summary>
    Public Function CHECK_LPO(ByVal sCons As String, ByVal sBillno As String, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select sh_no as sh_billno, sh_dt from salhead where sh_ordno = @ord and sh_brcod = @br and coalesce(sh_flg, '') <> 'C' order by sh_id limit 1",
            "ord", Trim(sBillno), "br", Trim(sBrcod))
    End Function

    ''' <summary>The rates product PMID was sold at to customer CUID, the latest first (the bill line's rate history).</summary>
    Public Function fvGetCUSRATE(ByVal Scon As String, ByVal PMID As Double, ByVal CUID As Double, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(Scon, "select h.sh_brcod as ""SD_BRCOD"", h.sh_no as ""SD_NO"", h.sh_dt as ""SD_DT"", d.sd_srt / coalesce(nullif(d.sd_un, 0), 1) * coalesce(nullif(d.sd_bun, 0), 1) as ""SD_SRT"", " &
            "d.sd_uom as ""SD_UOM"", d.sd_bun as ""SD_BUN"", d.sd_disper as ""SD_DISPER"" from saldet d join salhead h on h.sh_id = d.sd_shid " &
            "where d.sd_pmid = @pm and h.sh_cuid = @cu and coalesce(h.sh_flg, '') <> 'C' order by h.sh_dt desc, h.sh_id desc",
            "pm", CLng(PMID), "cu", CLng(CUID))
    End Function

    ''' <summary>
    ''' Cancels quotation sBillno (id DSalid) of branch sBrcod that no bill has taken up: flagged 'C' and
    ''' closed (sh_approvalflg 9), so it is neither edited nor pending. The answer is the message the screen shows.
    ''' </summary>
    Public Function fsCancelQUOTE(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            If Execute(sCons, "update quothead set sh_flg = 'C', sh_approvalflg = 9, sh_rem = trim(coalesce(sh_rem, '') || ' Cancelled by ' || @usr) where sh_id = @id and sh_no = @no and sh_brcod = @br " &
                "and coalesce(sh_flg, '') <> 'C' and coalesce(sh_approvalflg, 0) = 0", "usr", SUser, "id", CLng(DSalid), "no", Trim(sBillno), "br", Trim(sBrcod)) = 0 Then Return "Quotation not found"
            Return "Quotation Cancelled"
        Catch ex As Exception
            Console.Error.WriteLine("fsCancelQUOTE: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' The head of sales return sBillno of branch sBrcod that is not cancelled (as fvGetBillHead); its
    ''' sh_netamt is what is left to set against a bill or pay out: the return's net, less what bills
    ''' took of it (sh_srno, sh_sramt) and what was paid out (billpay 'SR').
    ''' </summary>
    Public Function fvGetSretHead(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(sCons, "select r.sh_id, r.sh_no, r.sh_dt, r.sh_cucod as sh_crcode, r.sh_name as sh_cunm, r.sh_amt as sh_tot, r.sh_tax as sh_taxamt, " &
            "coalesce(r.sh_amt, 0) - coalesce(r.sh_disamt, 0) + coalesce(r.sh_tax, 0) + coalesce(r.sh_cess, 0) + coalesce(r.sh_coi, 0) " &
            "- coalesce((select sum(b.sh_sramt) from salhead b where b.sh_srno = r.sh_no and b.sh_brcod = r.sh_brcod and coalesce(b.sh_flg, '') <> 'C'), 0) " &
            "- coalesce((select sum(p.bp_amt) from billpay p where p.bp_cod = 'SR' and p.bp_no = r.sh_no), 0) as sh_netamt " &
            "from srethead r where r.sh_no = @no and r.sh_brcod = @br and coalesce(r.sh_flg, '') <> 'C'", "no", Trim(sBillno), "br", Trim(sBrcod))
    End Function

    ''' <summary>
    ''' Cancels sales return sBillno (id DSalid) of branch sBrcod: it is flagged 'C', its stock leaves
    ''' its stomas rows again and its sales return voucher ('07') is taken out. The answer is the
    ''' message the screen shows.
    ''' </summary>
    Public Function fsCancelSalesReturn(ByVal sCons As String, ByVal sBillno As String, ByVal sTyp As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal acbase As String, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Id As Long = CLng(DSalid)
                    If Run(Cn, "update srethead set sh_flg = 'C', sh_rem = trim(coalesce(sh_rem, '') || ' Cancelled by ' || @usr) " &
                           "where sh_id = @id and sh_no = @no and sh_brcod = @br and coalesce(sh_flg, '') <> 'C'", "usr", SUser, "id", Id, "no", Trim(sBillno), "br", Trim(sBrcod)) = 0 Then
                        Return "Sales Return not found"
                    End If
                    Run(Cn, "update stomas set st_qty = coalesce(st_qty, 0) - d.q from (select sd_stid, sum(coalesce(sd_qty, 0) + coalesce(sd_frq, 0)) as q from sretdet " &
                        "where sd_shid = @id group by sd_stid) d where stomas.st_id = d.sd_stid", "id", Id)
                    Run(Cn, "delete from ledger where le_vtyp = '07' and le_rn = @no and le_bc = @br", "no", Trim(sBillno), "br", Trim(sBrcod))
                    Tr.Commit()
                End Using
            End Using
            Return "Sales Return Cancelled"
        Catch ex As Exception
            Console.Error.WriteLine("fsCancelSalesReturn: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>The name last billed to mobile number sCode (mob_no, mob_nm), for a customer who has no account.</summary>
    Public Function fvGET_MOBILE(ByVal sConnStr As String, ByVal sCode As String) As DataSet
        Return GetDataSet(sConnStr, "select sh_mobile as mob_no, sh_name as mob_nm from salhead where sh_mobile = @mob and coalesce(sh_name, '') <> '' order by sh_id desc limit 1",
            "mob", Trim(sCode))
    End Function

    ''' <summary>
    ''' The head of a sales bill for POS's copy panel, as fvGetBillHead gives it; POS names no branch until
    ''' it has saved a bill, and then the bill of that number is looked up in any branch.
    ''' </summary>
    Public Function fvGetBillHeadPOS(ByVal sCons As String, ByVal sBillno As String, ByVal sType As String, ByVal sBrcod As String) As DataSet
        If Trim(sBrcod) <> "" Then Return fvGetBillHead(sCons, sBillno, sType, sBrcod, "", "")
        Return GetDataSet(sCons, "select sh_id, sh_no, sh_dt, sh_cucod as sh_crcode, sh_name as sh_cunm, sh_amt as sh_tot, sh_tax as sh_taxamt, " &
            "coalesce(sh_amt, 0) - coalesce(sh_disamt, 0) + coalesce(sh_tax, 0) + coalesce(sh_cess, 0) + coalesce(sh_coi, 0) as sh_netamt " &
            "from salhead where sh_no = @no and trim(@typ) = '1' and coalesce(sh_flg, '') <> 'C' order by sh_id desc limit 1", "no", Trim(sBillno), "typ", sType)
    End Function

    ''' <summary>
    ''' Records a payment made from a bill's screen (billpay): CoD 'SR' pays out sales return nO, 'HD'
    ''' is the payment of home-delivery bill nO. The answer is its reference number.
    ''' </summary>
    Public Function fbAddPayFROMBILL(ByVal nO As String, ByVal dt As String, ByVal AMT As Double, ByVal sCons As String, ByVal CoD As String, ByVal Usr As String, ByVal shift As Integer, ByVal couid As Double) As Double
        Using Cn As NpgsqlConnection = Connect(sCons)
            Return CDbl(Scalar(Cn, "insert into billpay (bp_no, bp_dt, bp_amt, bp_cod, bp_usr, bp_shift, bp_couid) values (@no, @dt, @amt, @cod, @usr, @shift, @cou) returning bp_id",
                "no", Trim(nO), "dt", SalesDay(dt), "amt", AMT, "cod", Trim(CoD), "usr", Usr, "shift", shift, "cou", CLng(couid)))
        End Using
    End Function

    ''' <summary>Keeps the QR image of a bill's print (qrimage, by its number), replacing an earlier one.</summary>
    Public Function ADDQRIMAGE(ByVal sCons As String, ByVal IMG() As Byte, ByVal BILLNO As String) As String
        Execute(sCons, "insert into qrimage (billno, img) values (@no, @img) on conflict (billno) do update set img = excluded.img", "no", Trim(BILLNO), "img", IMG)
        Return "1"
    End Function

End Class
End Namespace
