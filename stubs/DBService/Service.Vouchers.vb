' Stand-in for the DBService web service: the web methods of the voucher screens (journal, receipt,
' payment, contra, sales, purchase, their returns, opening, credit and debit notes) and of their
' bill-wise adjustment panels (hashcol while a voucher is entered, col once it is saved), over the
' ledger, nar, hashcol and col tables of sql/accounts.vouchers.sql.
Imports System.Globalization
Imports System.Xml
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    ' A voucher line with the names the voucher screens read back (le_DRamt/le_CRamt by side).
    Private Const VouLineSelect As String = "select le_sn, le_cod, ac_nm, le_rn, le_chdt, le_chn, le_amt, " &
        "case when le_tc = '1' then le_amt else 0 end as le_DRamt, case when le_tc = '2' then le_amt else 0 end as le_CRamt, " &
        "le_rem, le_cdt, le_flg, le_pc, pr_nm, ac_untyp, le_rc, le_acid, le_prid, le_dt, le_bdt, le_bc, le_brid, br_nm, na_nar, " &
        "le_tc, le_vtyp, le_vn, le_opc " &
        "from ledger left join acmas on ac_id = le_acid left join brmas on br_id = le_brid left join profit on pr_id = le_prid " &
        "left join nar on na_vtyp = le_vtyp and na_vn = le_vn "

    ' Vouchers whose bill panel (its line 1) settles the bills of the header account (le_sn 0).
    Private Function HeadBills(ByVal Vtyp As String) As Boolean
        Return Vtyp = "OC" OrElse Vtyp = "OD" OrElse Vtyp = "06"
    End Function

    ' Postings of the discounts given in bill-wise adjustments, by voucher type.
    Private Function DiscountVtyp(ByVal Vtyp As String) As String
        Select Case Vtyp
            Case "01" : Return "RD"
            Case "03" : Return "PD"
            Case "05" : Return "JD"
            Case "07" : Return "SD"
            Case Else : Return ""
        End Select
    End Function

#Region "Voucher numbers"
    ''' <summary>The next free number of voucher type Vtyp.</summary>
    Private Function NextVou(ByVal sCons As String, ByVal Vtyp As String) As Double
        Using Cn As NpgsqlConnection = Connect(sCons)
            Return CDbl(Scalar(Cn, "select coalesce(max(le_vn), 0) + 1 from ledger where le_vtyp = @vtyp", "vtyp", Vtyp))
        End Using
    End Function

    Public Function fvGetLastJV(ByVal sCons As String) As Double
        Return NextVou(sCons, "05")
    End Function

    Public Function fvGetLastRctVou(ByVal sCons As String) As Double
        Return NextVou(sCons, "01")
    End Function

    Public Function fvGetLastPayVou(ByVal sCons As String) As Double
        Return NextVou(sCons, "03")
    End Function

    Public Function fvGetLastACVou(ByVal Pwd As String, ByVal Typ As String) As Double
        Return NextVou(Pwd, Typ)
    End Function

    Public Function fvGetLastSV(ByVal sCons As String) As Double
        Return NextVou(sCons, "02")
    End Function

    Public Function fvGetLastPUVou(ByVal sCons As String) As Double
        Return NextVou(sCons, "04")
    End Function

    Public Function fvGetLastPRVou(ByVal sCons As String) As Double
        Return NextVou(sCons, "06")
    End Function

    Public Function fvGetLastSRV(ByVal sCons As String) As Double
        Return NextVou(sCons, "07")
    End Function

    Public Function fvGetLastOpVou(ByVal sCons As String) As Double
        Return NextVou(sCons, "Op")
    End Function

    Public Function fvGetLastOCRVou(ByVal X As String) As Double
        Return NextVou(X, "OC")
    End Function

    Public Function fvGetLastODRVou(ByVal X As String) As Double
        Return NextVou(X, "OD")
    End Function

    Public Function fvGetLastCLVou(ByVal sCons As String) As Double
        Return NextVou(sCons, "Cl")
    End Function
#End Region

#Region "Saving vouchers"
    Public Function fbAddJV(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveVoucher(sCons, "05", Ts, Det, Comp, "")
    End Function

    Public Function fbAddRctVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
        Return SaveVoucher(sCons, "01", Ts, Det, Comp, "1")
    End Function

    Public Function fbAddPayVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveVoucher(sCons, "03", Ts, Det, Comp, "2")
    End Function

    Public Function fbAddCONTRAVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveVoucher(sCons, "60", Ts, Det, Comp, "1")
    End Function

    Public Function fbAddSV(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveVoucher(sCons, "02", Ts, Det, Comp, "")
    End Function

    Public Function fbAddSeVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveVoucher(sCons, "Se", Ts, Det, Comp, "")
    End Function

    Public Function fbAddRevou(ByVal Ts As String, ByVal Det As String, ByVal s As String, ByVal Comp As String) As Boolean
        Return SaveVoucher(s, "Re", Ts, Det, Comp, "")
    End Function

    Public Function fbAddPUVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveVoucher(sCons, "04", Ts, Det, Comp, "2")
    End Function

    Public Function fbAddPRVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveVoucher(sCons, "06", Ts, Det, Comp, "1")
    End Function

    Public Function fbAddSRV(ByVal Ts As String, ByVal Det As String, ByVal s As String, ByVal Comp As String) As Boolean
        Return SaveVoucher(s, "07", Ts, Det, Comp, "")
    End Function

    Public Function fbAddOpVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveVoucher(sCons, "Op", Ts, Det, Comp, "")
    End Function

    Public Function fbAddOCRVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveVoucher(sCons, "OC", Ts, Det, Comp, "2")
    End Function

    Public Function fbAddODRVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveVoucher(sCons, "OD", Ts, Det, Comp, "1")
    End Function

    ''' <summary>The closing-stock voucher ('Cl') of ClosingVoucher; it has no bill-wise adjustment.</summary>
    Public Function fbAddCLVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String) As Boolean
        Return SaveVoucher(sCons, "Cl", Ts, Det, "", "")
    End Function

    ''' <summary>
    ''' Saves voucher Vtyp from its serialised header (Ts) and its lines (Det, DataTable.WriteXml).
    ''' HeadTc is the side of the header account (Accod, amount LeAmt), whose line is le_sn 0, with
    ''' the lines on the other side; with HeadTc "" there is no header account and each line gives
    ''' its side by le_DRamt/le_CRamt. The workstation's hashcol rows of the voucher become its col
    ''' rows (and discount postings); what a settling line on a customer or supplier leaves
    ''' unadjusted is kept as an 'OAC' row.
    ''' </summary>
    Private Function SaveVoucher(ByVal sCons As String, ByVal Vtyp As String, ByVal Ts As String, ByVal Det As String, ByVal Comp As String, ByVal HeadTc As String) As Boolean
        Try
            Dim X As New XmlData(Ts)
            Dim Lines As List(Of Dictionary(Of String, String)) = DetRows(Det)
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim FormVn As Double = X.Num("Vouno")
                    Dim Vn As Double = FormVn
                    ' A new voucher whose number was taken meanwhile gets the next free number.
                    If X.Int("editdata") = 0 AndAlso Scalar(Cn, "select 1 from ledger where le_vtyp = @vtyp and le_vn = @vn limit 1", "vtyp", Vtyp, "vn", Vn) IsNot Nothing Then
                        Vn = CDbl(Scalar(Cn, "select coalesce(max(le_vn), 0) + 1 from ledger where le_vtyp = @vtyp", "vtyp", Vtyp))
                    End If
                    Dim Dt As Object = ToDate(X.Text("Ledt"))
                    Dim Bc As String = UCase(X.Text("Brcod"))
                    Dim Brid As Object = IdOf(Cn, "select br_id from brmas where br_cod = @cod", Bc, X.Num("Brid"))
                    Dim DisVtyp As String = DiscountVtyp(Vtyp)

                    Run(Cn, "delete from ledger where le_vn = @vn and (le_vtyp = @vtyp or le_vtyp = @dvtyp)", "vn", Vn, "vtyp", Vtyp, "dvtyp", DisVtyp)
                    Run(Cn, "delete from col where co_vtyp = @vtyp and co_vn = @vn", "vtyp", Vtyp, "vn", Vn)
                    Run(Cn, "delete from nar where na_vtyp = @vtyp and na_vn = @vn", "vtyp", Vtyp, "vn", Vn)
                    If X.Text("Nar") <> "" Then
                        Run(Cn, "insert into nar (na_vtyp, na_vn, na_nar) values (@vtyp, @vn, @nar)", "vtyp", Vtyp, "vn", Vn, "nar", X.Text("Nar"))
                    End If

                    Dim HeadCod As String = UCase(X.Text("Accod"))
                    Dim HeadAcid As Object = Nothing
                    If HeadTc <> "" Then
                        HeadAcid = IdOf(Cn, "select ac_id from acmas where ac_cod = @cod", HeadCod, X.Num("Acid"))
                        AddLedger(Cn, Vtyp, Vn, 0, Dt, HeadCod, HeadAcid, HeadTc, X.Num("LeAmt"), X.Text("Lern"), X.Text("Remark"),
                            ToDate(X.Text("LeCldt")), ToDate(X.Text("Lechdt")), X.Text("Lechn"), ToDate(X.Text("Bdt")), X.Text("Leflg"), "", Nothing,
                            Bc, Brid, X.Text("Rc"), UCase(X.Text("Leopc")), IdOf(Cn, "select ac_id from acmas where ac_cod = @cod", UCase(X.Text("Leopc")), Val(X.Text("Opcid"))))
                    End If
                    For Each L As Dictionary(Of String, String) In Lines
                        Dim Cod As String = UCase(Field(L, "le_cod"))
                        ' A lone "." is the screens' mark that line entry ended (it goes to the narration), not an account.
                        If Cod = "" OrElse Cod = "." Then Continue For
                        Dim Tc As String
                        Dim Amt As Double
                        If HeadTc = "" Then
                            Amt = Val(Field(L, "le_DRamt"))
                            Tc = "1"
                            If Amt = 0 Then
                                Amt = Val(Field(L, "le_CRamt"))
                                Tc = "2"
                            End If
                        Else
                            Amt = Val(Field(L, "le_amt"))
                            Tc = If(HeadTc = "1", "2", "1")
                        End If
                        ' Contra lines may name a branch of their own.
                        Dim LineBc As String = UCase(Field(L, "le_bc"))
                        Dim LineBrid As Object = Brid
                        If LineBc = "" Then
                            LineBc = Bc
                        Else
                            LineBrid = IdOf(Cn, "select br_id from brmas where br_cod = @cod", LineBc, Val(Field(L, "le_brid")))
                        End If
                        Dim LineDt As Object = ToDate(Field(L, "le_cdt"))
                        If LineDt Is Nothing Then LineDt = Dt
                        AddLedger(Cn, Vtyp, Vn, CInt(Val(Field(L, "le_sn"))), Dt, Cod,
                            IdOf(Cn, "select ac_id from acmas where ac_cod = @cod", Cod, Val(Field(L, "le_acid"))), Tc, Amt,
                            Field(L, "le_rn"), Field(L, "le_rem"), LineDt, ToDate(Field(L, "le_chdt")), Field(L, "le_chn"), Nothing,
                            Field(L, "le_flg"), Field(L, "le_pc"), IdOf(Cn, "select pr_id from profit where pr_cod = @cod", Field(L, "le_pc"), Val(Field(L, "le_prid"))),
                            LineBc, LineBrid, Field(L, "le_rc"), HeadCod, HeadAcid)
                    Next

                    ' The workstation's adjustments of each line become the voucher's col rows.
                    Run(Cn, "insert into col (co_vtyp, co_vn, co_sn, co_dt, co_tc, co_bno, co_bdt, co_amt, co_ldis, co_cod, co_acid, co_brid, co_bc, " &
                        "co_avtyp, co_avn, co_asn) select @vtyp, @vn, le_sn, le_dt, hc_tc, hc_bno, hc_bdt, coalesce(hc_amt, 0) + coalesce(hc_dis, 0), " &
                        "coalesce(hc_dis, 0), le_cod, le_acid, coalesce(nullif(hc_brid, 0), le_brid), coalesce(nullif(hc_bc, ''), le_bc), hc_avtyp, hc_avn, hc_asn " &
                        "from hashcol join ledger on le_vtyp = @vtyp and le_vn = @vn and le_sn = case when @hb = 1 then 0 else hc_sn end " &
                        "where hc_vtyp = @vtyp and hc_vn = @fvn and hc_comp = @comp and coalesce(hc_bno, '') <> 'OAC' " &
                        "and (coalesce(hc_amt, 0) <> 0 or coalesce(hc_dis, 0) <> 0)",
                        "vtyp", Vtyp, "vn", Vn, "fvn", FormVn, "comp", Comp, "hb", If(HeadBills(Vtyp), 1, 0))
                    ' Discounts allowed in the adjustments: the line's account on its own side, the
                    ' discount account (sysc) on the other.
                    Dim DisCod As String = If(Scalar(Cn, "select sy_discode from sysc limit 1"), "").ToString()
                    If DisVtyp <> "" AndAlso Trim(DisCod) <> "" Then
                        Dim DisAcid As Object = IdOf(Cn, "select ac_id from acmas where ac_cod = @cod", DisCod, 0)
                        Dim Ds As DataSet = Fill(Cn, "select le_sn, le_cod, le_acid, le_tc, le_bc, le_brid, sum(co_ldis) as dis from col join ledger " &
                            "on le_vtyp = co_vtyp and le_vn = co_vn and le_sn = co_sn where co_vtyp = @vtyp and co_vn = @vn " &
                            "group by le_sn, le_cod, le_acid, le_tc, le_bc, le_brid having sum(co_ldis) <> 0", "",
                            New Object() {"vtyp", Vtyp, "vn", Vn})
                        For Each R As DataRow In Ds.Tables(0).Rows
                            Dim Tc As String = R("le_tc").ToString()
                            AddLedger(Cn, DisVtyp, Vn, CInt(R("le_sn")), Dt, R("le_cod").ToString(), R("le_acid"), Tc, CDbl(R("dis")), "", "",
                                Dt, Nothing, "", Nothing, "", "", Nothing, R("le_bc").ToString(), R("le_brid"), "", UCase(DisCod), DisAcid)
                            AddLedger(Cn, DisVtyp, Vn, CInt(R("le_sn")), Dt, UCase(DisCod), DisAcid, If(Tc = "1", "2", "1"), CDbl(R("dis")), "", "",
                                Dt, Nothing, "", Nothing, "", "", Nothing, R("le_bc").ToString(), R("le_brid"), "", R("le_cod").ToString(), R("le_acid"))
                        Next
                    End If
                    ' What a customer's credit line or a supplier's debit line leaves unadjusted
                    ' stays on account.
                    Run(Cn, "insert into col (co_vtyp, co_vn, co_sn, co_dt, co_tc, co_bno, co_bdt, co_amt, co_ldis, co_cod, co_acid, co_brid, co_bc) " &
                        "select le_vtyp, le_vn, le_sn, le_dt, case when ac_untyp = 'SD' then '1' else '2' end, 'OAC', le_dt, " &
                        "le_amt - coalesce((select sum(co_amt - coalesce(co_ldis, 0)) from col where co_vtyp = le_vtyp and co_vn = le_vn and co_sn = le_sn), 0), " &
                        "0, le_cod, le_acid, le_brid, le_bc from ledger join acmas on ac_id = le_acid " &
                        "where le_vtyp = @vtyp and le_vn = @vn and ((ac_untyp = 'SD' and le_tc = '2') or (ac_untyp = 'SC' and le_tc = '1')) " &
                        "and le_amt - coalesce((select sum(co_amt - coalesce(co_ldis, 0)) from col where co_vtyp = le_vtyp and co_vn = le_vn and co_sn = le_sn), 0) > 0.001",
                        "vtyp", Vtyp, "vn", Vn)
                    Run(Cn, "delete from hashcol where hc_vtyp = @vtyp and hc_vn = @fvn and hc_comp = @comp", "vtyp", Vtyp, "fvn", FormVn, "comp", Comp)
                    Tr.Commit()
                End Using
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("SaveVoucher " & Vtyp & ": " & ex.Message)
            Return False
        End Try
    End Function

    Private Sub AddLedger(ByVal Cn As NpgsqlConnection, ByVal Vtyp As String, ByVal Vn As Double, ByVal Sn As Integer, ByVal Dt As Object,
            ByVal Cod As String, ByVal Acid As Object, ByVal Tc As String, ByVal Amt As Double, ByVal Rn As String, ByVal Remark As String,
            ByVal Cdt As Object, ByVal Chdt As Object, ByVal Chn As String, ByVal Bdt As Object, ByVal Flg As String, ByVal Pc As String,
            ByVal Prid As Object, ByVal Bc As String, ByVal Brid As Object, ByVal Rc As String, ByVal Opc As String, ByVal Opcacid As Object)
        Run(Cn, "insert into ledger (le_vtyp, le_vn, le_sn, le_dt, le_cod, le_acid, le_tc, le_trn, le_amt, le_rn, le_rem, le_cdt, le_chdt, le_chn, " &
            "le_bdt, le_flg, le_pc, le_prid, le_bc, le_brid, le_rc, le_opc, le_opcacid) values (@vtyp, @vn, @sn, @dt, @cod, @acid, @tc, @trn, @amt, " &
            "@rn, @rem, @cdt, @chdt, @chn, @bdt, @flg, @pc, @prid, @bc, @brid, @rc, @opc, @opcacid)",
            "vtyp", Vtyp, "vn", Vn, "sn", Sn, "dt", Dt, "cod", Cod, "acid", Acid, "tc", Tc, "trn", If(Tc = "1", 1, -1), "amt", Amt,
            "rn", Rn, "rem", Remark, "cdt", Cdt, "chdt", Chdt, "chn", Chn, "bdt", Bdt, "flg", Flg, "pc", Pc, "prid", Prid, "bc", Bc, "brid", Brid,
            "rc", Rc, "opc", Opc, "opcacid", Opcacid)
    End Sub

    ''' <summary>The id the client sent, or the one of that code in the master (Sql), or Nothing.</summary>
    Private Function IdOf(ByVal Cn As NpgsqlConnection, ByVal Sql As String, ByVal Cod As String, ByVal Sent As Double) As Object
        If Sent <> 0 Then Return CLng(Sent)
        If Trim(Cod) = "" Then Return Nothing
        Dim V As Object = Scalar(Cn, Sql, "cod", Trim(Cod))
        If V Is Nothing Then Return Nothing
        Return CLng(V)
    End Function

    ''' <summary>The rows of a DataTable.WriteXml document, each as column name → text.</summary>
    Private Function DetRows(ByVal Det As String) As List(Of Dictionary(Of String, String))
        Dim Rows As New List(Of Dictionary(Of String, String))
        If Trim(Det) = "" Then Return Rows
        Dim Doc As New XmlDocument
        Doc.LoadXml(Det)
        For Each N As XmlNode In Doc.DocumentElement.ChildNodes
            If Not TypeOf N Is XmlElement OrElse N.LocalName = "schema" Then Continue For
            Dim R As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each C As XmlNode In N.ChildNodes
                If TypeOf C Is XmlElement Then R(C.LocalName) = Trim(C.InnerText)
            Next
            Rows.Add(R)
        Next
        Return Rows
    End Function

    Private Function Field(ByVal R As Dictionary(Of String, String), ByVal Name As String) As String
        Dim V As String = Nothing
        If R.TryGetValue(Name, V) Then Return V
        Return ""
    End Function

    ''' <summary>A date as the client writes it (XML date-time, yyyy-MM-dd, yyyy/MM/dd, dd/MM/yyyy), or Nothing.</summary>
    Private Function ToDate(ByVal S As String) As Object
        S = Trim(S)
        If S = "" Then Return Nothing
        Dim D As DateTimeOffset
        If S.Contains("T") AndAlso DateTimeOffset.TryParse(S, CultureInfo.InvariantCulture, DateTimeStyles.None, D) Then Return D.DateTime
        Dim V As DateTime
        If DateTime.TryParseExact(S, New String() {"yyyy-MM-dd", "yyyy/MM/dd", "dd/MM/yyyy", "dd-MM-yyyy", "yyyy-MM-dd HH:mm:ss", "dd/MM/yyyy HH:mm:ss"},
                CultureInfo.InvariantCulture, DateTimeStyles.None, V) Then Return V
        If DateTime.TryParse(S, CultureInfo.InvariantCulture, DateTimeStyles.None, V) Then Return V
        Return Nothing
    End Function
#End Region

#Region "Reading vouchers"
    ''' <summary>
    ''' Reads voucher Vtyp/Vn: with a header account, the header line (le_sn 0) as the result and
    ''' the other lines in RsDet; without, every line as the result. The voucher's saved
    ''' adjustments are put back into the workstation's hashcol, where its bill panels read them.
    ''' </summary>
    Private Function LoadVoucher(ByVal sCons As String, ByVal Vtyp As String, ByVal Vn As Double, ByVal Comp As String, ByVal WithHead As Boolean, ByRef RsDet As DataSet) As DataSet
        Using Cn As NpgsqlConnection = Connect(sCons)
            Run(Cn, "delete from hashcol where hc_vtyp = @vtyp and hc_vn = @vn and hc_comp = @comp", "vtyp", Vtyp, "vn", Vn, "comp", Comp)
            Run(Cn, "insert into hashcol (hc_vtyp, hc_vn, hc_comp, hc_sn, hc_bno, hc_bdt, hc_amt, hc_dis, hc_dc, hc_dr, hc_cod, hc_tc, hc_bc, " &
                "hc_acid, hc_brid, hc_avtyp, hc_avn, hc_asn) select co_vtyp, co_vn, @comp, case when co_sn = 0 then 1 else co_sn end, co_bno, co_bdt, co_amt - coalesce(co_ldis, 0), " &
                "coalesce(co_ldis, 0), 0, 0, co_cod, co_tc, co_bc, co_acid, co_brid, co_avtyp, co_avn, co_asn from col " &
                "where co_vtyp = @vtyp and co_vn = @vn and co_bno <> 'OAC'", "vtyp", Vtyp, "vn", Vn, "comp", Comp)
            If Not WithHead Then
                Return Fill(Cn, VouLineSelect & "where le_vtyp = @vtyp and le_vn = @vn order by le_sn", VouLineSelect, New Object() {"vtyp", Vtyp, "vn", Vn})
            End If
            RsDet = Fill(Cn, VouLineSelect & "where le_vtyp = @vtyp and le_vn = @vn and le_sn > 0 order by le_sn", VouLineSelect, New Object() {"vtyp", Vtyp, "vn", Vn})
            Return Fill(Cn, VouLineSelect & "where le_vtyp = @vtyp and le_vn = @vn and le_sn = 0", VouLineSelect, New Object() {"vtyp", Vtyp, "vn", Vn})
        End Using
    End Function

    Public Function fvGetJV(ByVal s As String, ByVal DVn As Double, ByVal Comp As String) As DataSet
        Return LoadVoucher(s, "05", DVn, Comp, False, Nothing)
    End Function

    Public Function fvGetSV(ByVal S As String, ByVal DVn As Double, ByVal Comp As String) As DataSet
        Return LoadVoucher(S, "02", DVn, Comp, False, Nothing)
    End Function

    Public Function fvGetSRV(ByVal sCons As String, ByVal DVn As Double, ByVal Comp As String) As DataSet
        Return LoadVoucher(sCons, "07", DVn, Comp, False, Nothing)
    End Function

    Public Function fvGetCLVou(ByVal sCons As String, ByVal DVn As Double) As DataSet
        Return LoadVoucher(sCons, "Cl", DVn, "", False, Nothing)
    End Function

    Public Function fvGetReVou(ByVal sCons As String, ByVal DVn As Double, ByVal Comp As String) As DataSet
        Return LoadVoucher(sCons, "Re", DVn, Comp, False, Nothing)
    End Function

    Public Function fvGetOpVou(ByVal sCons As String, ByVal DVn As Double, ByVal Comp As String) As DataSet
        Return LoadVoucher(sCons, "Op", DVn, Comp, False, Nothing)
    End Function

    Public Function fvGetRctVou(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return LoadVoucher(sCons, "01", DVn, Comp, True, RsDet)
    End Function

    Public Function fvGetPayVou(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadVoucher(sCons, "03", DVn, Comp, True, RsDet)
    End Function

    Public Function fvGetContraVou(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadVoucher(Pwd, "60", DVn, Comp, True, RsDet)
    End Function

    Public Function fvGetPuVou(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadVoucher(sCons, "04", DVn, Comp, True, RsDet)
    End Function

    Public Function fvGetPRVou(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadVoucher(sCons, "06", DVn, Comp, True, RsDet)
    End Function

    Public Function fvGetOCRVou(ByVal X As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadVoucher(X, "OC", DVn, Comp, True, RsDet)
    End Function

    Public Function fvGetODRVou(ByVal X As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadVoucher(X, "OD", DVn, Comp, True, RsDet)
    End Function
#End Region

#Region "Printing vouchers"
    ' The lines of a voucher for its printed form, header line first.
    Private Const RptVouSelect As String = "select le_vtyp, le_vn, le_dt, le_sn, le_cod, ac_nm, ac_pl, le_rn, le_chn, le_chdt, " &
        "case when le_tc = '1' then le_amt else 0 end as le_DRamt, case when le_tc = '2' then le_amt else 0 end as le_CRamt, le_amt, le_rem, " &
        "le_bc, br_nm, na_nar from ledger left join acmas on ac_id = le_acid left join brmas on br_id = le_brid " &
        "left join nar on na_vtyp = le_vtyp and na_vn = le_vn where le_vtyp = @vtyp and le_vn = @vn order by le_sn"

    ' The bills a voucher's lines settled (its col rows of side Tc), for the printed form.
    Private Const RptAdjSelect As String = "select co_sn, co_cod, ac_nm, co_bno, co_bdt, co_amt - coalesce(co_ldis, 0) as co_amt, " &
        "coalesce(co_ldis, 0) as co_ldis from col left join acmas on ac_id = co_acid where co_vtyp = @vtyp and co_vn = @vn and co_tc = @tc " &
        "and co_bno <> 'OAC' order by co_sn, co_bdt, co_bno"

    Private Function RptVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String) As DataSet
        Return GetDataSet(sCons, RptVouSelect, "vtyp", Vtyp, "vn", DVn)
    End Function

    Private Function RptAdj(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String) As DataSet
        Return GetDataSet(sCons, RptAdjSelect, "vtyp", Vtyp, "vn", DVn, "tc", Tc)
    End Function

    Public Function fvGetRPTJvVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RptVou(sCons, DVn, Vtyp)
    End Function

    Public Function fvGetRPTRctVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RptVou(sCons, DVn, Vtyp)
    End Function

    Public Function fvGetRPTRctVouadj(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RptAdj(sCons, DVn, Vtyp, Tc)
    End Function

    Public Function fvGetRPTPayVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RptVou(sCons, DVn, Vtyp)
    End Function

    Public Function fvGetRPTPayVouadj(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RptAdj(sCons, DVn, Vtyp, Tc)
    End Function

    Public Function fvGetRPTMRvVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RptVou(sCons, DVn, Vtyp)
    End Function

    Public Function fvGetRPTOCRVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RptVou(sCons, DVn, Vtyp)
    End Function

    Public Function fvGetRPTOCRVouadj(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RptAdj(sCons, DVn, Vtyp, Tc)
    End Function

    Public Function fvGetRPTODRVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RptVou(sCons, DVn, Vtyp)
    End Function

    Public Function fvGetRPTODRVouadj(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RptAdj(sCons, DVn, Vtyp, Tc)
    End Function
#End Region

#Region "Bill-wise adjustment"
    Private Const HashcolColumns As String = "hc_vtyp, hc_vn, hc_comp, hc_sn, hc_bno, hc_bdt, hc_amt, hc_dis, hc_dc, hc_dr, hc_cod, hc_tc, hc_bc, " &
        "hc_acid, hc_brid, hc_avtyp, hc_avn, hc_asn"

    ''' <summary>The adjustments being entered on workstation Comp for line Sno of voucher Vtyp/DVn.</summary>
    Public Function fvGetHashColgrid(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Comp As String, ByVal Sno As Integer) As DataSet
        Return GetDataSet(sCons, "select " & HashcolColumns & " from hashcol where hc_vtyp = @vtyp and hc_vn = @vn and hc_comp = @comp and hc_sn = @sn " &
            "order by hc_bdt, hc_bno", "vtyp", Vtyp, "vn", DVn, "comp", Comp, "sn", Sno)
    End Function

    Public Function fbDeleteHashcol(ByVal sConnStr As String, ByVal Vtyp As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer) As Boolean
        Execute(sConnStr, "delete from hashcol where hc_vtyp = @vtyp and hc_vn = @vn and hc_comp = @comp and hc_sn = @sn",
            "vtyp", Vtyp, "vn", Vn, "comp", Comp, "sn", Sn)
        Return True
    End Function

    Private Function AddHashRow(ByVal sCons As String, ByVal Vtyp As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String,
            ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Tc As String,
            ByVal Bc As String, ByVal Acid As Double, ByVal Brid As Double, ByVal Avtyp As String, ByVal Avn As Double, ByVal Asn As Integer) As Boolean
        Try
            Execute(sCons, "insert into hashcol (" & HashcolColumns & ") values (@vtyp, @vn, @comp, @sn, @bno, @bdt, @amt, @dis, @dc, @dr, @cod, @tc, " &
                "coalesce(@bc, (select br_cod from brmas where br_id = @brid)), @acid, @brid, @avtyp, @avn, @asn)",
                "vtyp", Vtyp, "vn", Vn, "comp", Comp, "sn", Sn, "bno", Trim(Bno), "bdt", DateTime.SpecifyKind(Bdate.Date, DateTimeKind.Unspecified),
                "amt", Amt, "dis", Dis, "dc", Dc, "dr", Dr, "cod", UCase(Trim(Cod)), "tc", Tc, "bc", If(Trim(Bc) = "", Nothing, Trim(Bc)),
                "acid", CLng(Acid), "brid", CLng(Brid), "avtyp", Avtyp, "avn", Avn, "asn", Asn)
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("hashcol: " & ex.Message)
            Return False
        End Try
    End Function

    Public Function fbAddHashcol(ByVal Vtyp As String, ByVal sCons As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String,
            ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Tc As String,
            ByVal COAVTYP As String, ByVal COAVN As Double, ByVal COASN As Integer, ByVal coacid As Double, ByVal cobrid As Double) As Boolean
        Return AddHashRow(sCons, Vtyp, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, Tc, "", coacid, cobrid, COAVTYP, COAVN, COASN)
    End Function

    Public Function fbAddMHashcol(ByVal Vtyp As String, ByVal sCons As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String,
            ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Tc As String,
            ByVal bc As String, ByVal Acid As Double, ByVal Brid As Double) As Boolean
        Return AddHashRow(sCons, Vtyp, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, Tc, bc, Acid, Brid, "", 0, 0)
    End Function

    Public Function fbAddMHashcolZENNOMEX(ByVal Vtyp As String, ByVal sCons As String, ByVal Vn As Double, ByVal Comp As String, ByVal Sn As Integer, ByVal Bno As String,
            ByVal Bdate As Date, ByVal Amt As Double, ByVal Dis As Double, ByVal Dc As Double, ByVal Dr As Double, ByVal Cod As String, ByVal Tc As String,
            ByVal bc As String, ByVal Acid As Double, ByVal Brid As Double, ByVal Avtyp As String, ByVal Avn As Double, ByVal Aslno As Integer) As Boolean
        Return AddHashRow(sCons, Vtyp, Vn, Comp, Sn, Bno, Bdate, Amt, Dis, Dc, Dr, Cod, Tc, bc, Acid, Brid, Avtyp, Avn, Aslno)
    End Function

    ''' <summary>
    ''' The open items of account Code (branch Bc; every branch when Bc is Nothing) that voucher
    ''' Vtyp/DVn may settle: bills of side BillTc less what other vouchers settled (TTYP 1), and
    ''' entries of the other side not yet set against bills (TTYP 2).
    ''' </summary>
    Private Function OpenBills(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bc As String, ByVal Vtyp As String, ByVal BillTc As String) As DataSet
        Dim Sql As String = "select * from (" &
            "select 1 as ""TTYP"", le_rn as billno, le_dt as bdate, sum(le_amt) as le_amt, sum(le_amt) - coalesce((select sum(co_amt) from col " &
            "where co_tc = @tc and co_bno = le_rn and co_bdt = le_dt and co_acid = le_acid and co_brid = le_brid and not (co_vtyp = @vtyp and co_vn = @vn)), 0) " &
            "as ""AMOUNT"", max(le_vn) as le_vn, max(le_vtyp) as vtyp, max(le_sn) as le_sn, 0::float8 as le_disper, 0::float8 as ledis " &
            "from ledger where le_cod = @code and (coalesce(cast(@bc as text), '') = '' or le_bc = @bc) and le_tc = @tc and le_amt <> 0 " &
            "and le_vtyp not in ('RD', 'PD', 'JD', 'SD', 'TD', 'Cd') and not (le_vtyp = @vtyp and le_vn = @vn) " &
            "group by le_acid, le_brid, le_rn, le_dt " &
            "union all " &
            "select 2, le_rn, le_dt, le_amt, le_amt - coalesce((select sum(co_amt - coalesce(co_ldis, 0)) from col where co_vtyp = le_vtyp and co_vn = le_vn " &
            "and co_sn = le_sn and co_bno <> 'OAC'), 0), le_vn, le_vtyp, le_sn, 0, 0 " &
            "from ledger where le_cod = @code and (coalesce(cast(@bc as text), '') = '' or le_bc = @bc) and le_tc <> @tc and le_amt <> 0 " &
            "and le_vtyp not in ('RD', 'PD', 'JD', 'SD', 'TD', 'Cd') and not (le_vtyp = @vtyp and le_vn = @vn)" &
            ") b where ""AMOUNT"" > 0.001 order by bdate, billno"
        Return GetDataSet(sCons, Sql, "tc", BillTc, "code", Trim(Code), "bc", Bc, "vtyp", Vtyp, "vn", DVn)
    End Function

    ''' <summary>The side of the bills of an account: credit bills for a supplier, debit bills otherwise.</summary>
    Private Function BillSide(ByVal sCons As String, ByVal Code As String) As String
        Using Cn As NpgsqlConnection = Connect(sCons)
            Return If(If(Scalar(Cn, "select ac_untyp from acmas where ac_cod = @cod", "cod", Trim(Code)), "").ToString().ToUpperInvariant() = "SC", "2", "1")
        End Using
    End Function

    Public Function fvGetPBillshow(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bc As String, ByVal Vtyp As String) As DataSet
        Return OpenBills(sCons, DVn, Code, Trim(Bc), Vtyp, BillSide(sCons, Code))
    End Function

    Public Function fvGetPPAYshow(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Bc As String, ByVal Vtyp As String) As DataSet
        Return OpenBills(sCons, DVn, Code, Trim(Bc), Vtyp, "2")
    End Function

    Public Function fvGetMPBILLshow(ByVal sCons As String, ByVal DVn As Double, ByVal Code As String, ByVal Vtyp As String) As DataSet
        Return OpenBills(sCons, DVn, Code, Nothing, Vtyp, BillSide(sCons, Code))
    End Function

    ''' <summary>
    ''' What the account's vouchers left on account ('OAC' col rows) between the dates, in branch
    ''' Brcod, with the account's name and place, as DataSet XML; with no account (the Unadjusted
    ''' Receipt report), what every customer's vouchers left.
    ''' </summary>
    Public Function GetUNADJRCT(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal WsName As String, ByVal WsPwd As String) As String
        Dim Ds As DataSet = GetDataSet(sConnStr, "select co_vtyp, co_vn, co_sn as le_sn, co_dt, co_amt, le_rn, co_tc, ac_nm, ac_pl from col join acmas on ac_id = co_acid " &
            "left join ledger on le_vtyp = co_vtyp and le_vn = co_vn and le_sn = co_sn where co_bno = 'OAC' " &
            "and (co_cod = @cod or (cast(@cod as text) = '' and ac_untyp = 'SD')) " &
            "and (cast(@bc as text) = '' or co_bc = @bc) and co_dt >= cast(@f as timestamp) and co_dt < cast(@t as timestamp) + interval '1 day' " &
            "and co_amt > 0.001 order by co_dt, co_vtyp, co_vn, co_sn",
            "cod", Trim(COD), "bc", Trim(Brcod), "f", FromDt, "t", ToDt)
        Return Ds.GetXml()
    End Function

    ''' <summary>
    ''' Sets the advances chosen in the advance panel (Det: s_vtyp, s_vou, lesn, Adjamt) against bill
    ''' Billno of date BIlldt: each advance's 'OAC' row gives up the amount to a col row of the bill.
    ''' </summary>
    Private Function AdvanceAdj(ByVal sCons As String, ByVal Billno As String, ByVal Det As String, ByVal Billdt As String, ByVal Code As String) As Boolean
        Try
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    For Each R As Dictionary(Of String, String) In DetRows(Det)
                        Dim Amt As Double = Val(Field(R, "Adjamt"))
                        If Amt <= 0 Then Continue For
                        Dim Oac As DataSet = Fill(Cn, "select co_id, co_amt, co_dt, co_tc, co_acid, co_brid, co_bc, co_cod from col where co_vtyp = @vtyp " &
                            "and co_vn = @vn and co_sn = @sn and co_bno = 'OAC'", "",
                            New Object() {"vtyp", Field(R, "s_vtyp"), "vn", Val(Field(R, "s_vou")), "sn", CInt(Val(Field(R, "lesn")))})
                        If Oac.Tables(0).Rows.Count = 0 Then Continue For
                        Dim O As DataRow = Oac.Tables(0).Rows(0)
                        If Amt > CDbl(O("co_amt")) Then Amt = CDbl(O("co_amt"))
                        Run(Cn, "update col set co_amt = co_amt - @amt where co_id = @id", "amt", Amt, "id", O("co_id"))
                        Run(Cn, "delete from col where co_id = @id and co_amt <= 0.001", "id", O("co_id"))
                        Run(Cn, "insert into col (co_vtyp, co_vn, co_sn, co_dt, co_tc, co_bno, co_bdt, co_amt, co_ldis, co_cod, co_acid, co_brid, co_bc) " &
                            "values (@vtyp, @vn, @sn, @dt, @tc, @bno, @bdt, @amt, 0, @cod, @acid, @brid, @bc)",
                            "vtyp", Field(R, "s_vtyp"), "vn", Val(Field(R, "s_vou")), "sn", CInt(Val(Field(R, "lesn"))), "dt", O("co_dt"), "tc", O("co_tc"),
                            "bno", Trim(Billno), "bdt", ToDate(Billdt), "amt", Amt, "cod", UCase(Trim(Code)), "acid", O("co_acid"), "brid", O("co_brid"), "bc", O("co_bc"))
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("advance adjustment: " & ex.Message)
            Return False
        End Try
    End Function

    Public Function fbAddAdvRctAdj(ByVal Billno As String, ByVal Det As String, ByVal sCons As String, ByVal BIlldt As String, ByVal Code As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
        Return AdvanceAdj(sCons, Billno, Det, BIlldt, Code)
    End Function

    Public Function fbAddAdvpayAdj(ByVal Billno As String, ByVal Det As String, ByVal sCons As String, ByVal BIlldt As String, ByVal Code As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
        Return AdvanceAdj(sCons, Billno, Det, BIlldt, Code)
    End Function

    ''' <summary>The balance of an account up to a date (debit positive), in one branch or, with Brcod "", all.</summary>
    Public Function fDGetbalance(ByVal sCons As String, ByVal sCode As String, ByVal Dt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As Double
        Using Cn As NpgsqlConnection = Connect(sCons)
            Return CDbl(Scalar(Cn, "select coalesce(sum(le_amt * le_trn), 0) from ledger where le_cod = @cod " &
                "and le_dt < cast(@dt as timestamp) + interval '1 day' and (cast(@bc as text) = '' or le_bc = @bc)",
                "cod", Trim(sCode), "dt", Dt, "bc", Trim(Brcod)))
        End Using
    End Function
#End Region

#Region "Cash receipts, cheque receipts and cheque returns"
    ' A receipt read back for CashRctMST, ChRCTMST and ChequeRtn (ClassAcRctFn.FillHead): its party
    ' line (le_sn 1), with the cash or bank account on the other side as cr_obc and a return's bank
    ' charge (its line 2) as cr_lbc. A branch code that names no branch does not filter.
    Private Const AcRctSelect As String = "select c.le_rn as cr_rctno, c.le_dt as cr_dt, c.le_rc as cr_rc, c.le_cod as cr_cucod, " &
        "a.ac_nm as cr_party, c.le_usr as cr_user, c.le_chn as cr_chequeno, c.le_chdt as cr_chequedt, c.le_amt as cr_chequeamt, " &
        "c.le_bc as cr_brcod, c.le_brid as cr_brid, c.le_opc as cr_obc, b.ac_nm as cr_obcname, coalesce((select sum(x.le_amt) from ledger x " &
        "where x.le_vtyp = c.le_vtyp and x.le_vn = c.le_vn and x.le_sn = 2), 0) as cr_lbc, c.le_cdt as cr_cdt, c.le_flg as cr_flg " &
        "from ledger c left join acmas a on a.ac_id = c.le_acid left join acmas b on b.ac_cod = c.le_opc " &
        "where c.le_vtyp = @vtyp and c.le_vn = @vn and c.le_sn = 1 and (not exists (select 1 from brmas where br_cod = @bc) or c.le_bc = @bc)"

    Public Function fvGetCASHRCT(ByVal sc As String, ByVal DVn As Double, ByVal Brcod As String) As DataSet
        Return GetDataSet(sc, AcRctSelect, "vtyp", "Ca", "vn", DVn, "bc", Trim(Brcod))
    End Function

    Public Function fvGetCHRCT(ByVal sc As String, ByVal DVn As Double, ByVal Brcod As String) As DataSet
        Return GetDataSet(sc, AcRctSelect, "vtyp", "CC", "vn", DVn, "bc", Trim(Brcod))
    End Function

    Public Function fvGetCHRTN(ByVal sc As String, ByVal DVn As Double, ByVal Brcod As String) As DataSet
        Return GetDataSet(sc, AcRctSelect, "vtyp", "RT", "vn", DVn, "bc", Trim(Brcod))
    End Function

    Public Function Add_CASHRCT(ByVal VN As Double, ByVal Rctno As String, ByVal Brcod As String, ByVal Usr As String, ByVal HXS As String, ByVal EDITFLG As Integer, ByVal DXS As String, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String) As String
        Return SaveAcRct(sCons, "Ca", VN, Rctno, Brcod, Usr, HXS, EDITFLG, DXS)
    End Function

    Public Function Add_CHRCT(ByVal VN As Double, ByVal Brcod As String, ByVal Usr As String, ByVal HXS As String, ByVal EDITFLG As Integer, ByVal DXS As String, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String) As String
        Return SaveAcRct(sCons, "CC", VN, "", Brcod, Usr, HXS, EDITFLG, DXS)
    End Function

    Public Function ADD_CHRTN(ByVal VN As Double, ByVal Brcod As String, ByVal Usr As String, ByVal Editflag As Integer, ByVal HXS As String, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String) As String
        Return SaveAcRct(sCons, "RT", VN, "", Brcod, Usr, HXS, Editflag, "")
    End Function

    ''' <summary>
    ''' Saves a cash receipt ('Ca'), cheque receipt ('CC') or cheque return ('RT') from its head row
    ''' (HXS: H_DT, H_OBC, H_BRCOD, H_CUCOD, H_RC, H_CHENO, H_CHDT, H_AMT, H_CDT, H_FLG, and for a
    ''' return H_BC, H_CHVN, H_CHTYP, H_RVSNO) and the bills it settles (DXS: C_BNO, C_BDT, C_AMT,
    ''' C_DIS). A receipt credits the party (line 1) and debits the cash account of the branch or
    ''' the bank H_OBC (line 0); a return takes the cheque receipt line back, debiting the party
    ''' with the cheque (line 1) and the bank charge (line 2). Answers the receipt number, or
    ''' "Error: " and the reason.
    ''' </summary>
    Private Function SaveAcRct(ByVal sCons As String, ByVal Vtyp As String, ByVal VN As Double, ByVal Rctno As String, ByVal Brcod As String,
            ByVal Usr As String, ByVal HXS As String, ByVal EditFlg As Integer, ByVal DXS As String) As String
        Try
            Dim H As Dictionary(Of String, String) = DetRows(HXS)(0)
            Dim Bills As List(Of Dictionary(Of String, String)) = DetRows(DXS)
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    If EditFlg = 0 OrElse VN = 0 Then
                        VN = CDbl(Scalar(Cn, "select coalesce(max(le_vn), 0) + 1 from ledger where le_vtyp = @vtyp", "vtyp", Vtyp))
                    End If
                    Dim Dt As Object = ToDate(Field(H, "H_DT"))
                    Dim Bc As String = Nothing
                    For Each B As String In New String() {Brcod, Field(H, "H_BRCOD")}
                        If Bc Is Nothing AndAlso Scalar(Cn, "select br_cod from brmas where br_cod = @cod", "cod", Trim(B)) IsNot Nothing Then Bc = UCase(Trim(B))
                    Next
                    If Bc Is Nothing Then Bc = If(Scalar(Cn, "select sy_branch from sysc limit 1"), "").ToString()
                    Dim Brid As Object = IdOf(Cn, "select br_id from brmas where br_cod = @cod", Bc, 0)
                    Dim Cod As String = UCase(Field(H, "H_CUCOD"))
                    Dim Acid As Object = IdOf(Cn, "select ac_id from acmas where ac_cod = @cod", Cod, 0)
                    Dim Bank As String = UCase(Field(H, "H_OBC"))
                    If Bank = "" Then
                        Bank = If(Scalar(Cn, "select coalesce(nullif(br_accod, ''), (select sy_cs from sysc limit 1)) from brmas where br_cod = @bc", "bc", Bc), "").ToString()
                    End If
                    Dim BankAcid As Object = IdOf(Cn, "select ac_id from acmas where ac_cod = @cod", Bank, 0)
                    Dim Amt As Double = Val(Field(H, "H_AMT"))
                    Dim Chn As String = Field(H, "H_CHENO")
                    Dim Chdt As Object = ToDate(Field(H, "H_CHDT"))
                    Dim Cdt As Object = ToDate(Field(H, "H_CDT"))
                    If Cdt Is Nothing Then Cdt = Dt
                    If Vtyp = "Ca" Then
                        If Trim(Rctno) = "" Then Rctno = CStr(VN)
                    Else
                        Rctno = Chn
                    End If

                    ' The cheque line an earlier save of this return took back is given back first.
                    Run(Cn, "update ledger l set le_flg = '' from ledger r where r.le_vtyp = @vtyp and r.le_vn = @vn and r.le_rvtyp is not null " &
                        "and l.le_vtyp = r.le_rvtyp and l.le_vn = r.le_rvn and l.le_sn = r.le_rsn", "vtyp", Vtyp, "vn", VN)
                    Run(Cn, "delete from ledger where le_vn = @vn and (le_vtyp = @vtyp or le_vtyp = @dvtyp)", "vn", VN, "vtyp", Vtyp, "dvtyp", If(Vtyp = "Ca", "Cd", Vtyp))
                    Run(Cn, "delete from col where co_vtyp = @vtyp and co_vn = @vn", "vtyp", Vtyp, "vn", VN)

                    If Vtyp = "RT" Then
                        Dim Charge As Double = Val(Field(H, "H_BC"))
                        AddLedger(Cn, Vtyp, VN, 0, Dt, Bank, BankAcid, "2", Amt + Charge, Rctno, "", Cdt, Chdt, Chn, Nothing, "", "", Nothing, Bc, Brid, Field(H, "H_RC"), Cod, Acid)
                        AddLedger(Cn, Vtyp, VN, 1, Dt, Cod, Acid, "1", Amt, Rctno, "", Cdt, Chdt, Chn, Nothing, "", "", Nothing, Bc, Brid, Field(H, "H_RC"), Bank, BankAcid)
                        If Charge <> 0 Then
                            AddLedger(Cn, Vtyp, VN, 2, Dt, Cod, Acid, "1", Charge, Rctno, "BANK CHARGE", Cdt, Chdt, Chn, Nothing, "", "", Nothing, Bc, Brid, Field(H, "H_RC"), Bank, BankAcid)
                        End If
                        If Field(H, "H_CHTYP") <> "" Then
                            Run(Cn, "update ledger set le_rvtyp = @rvtyp, le_rvn = @rvn, le_rsn = @rsn where le_vtyp = @vtyp and le_vn = @vn and le_sn = 1",
                                "rvtyp", Field(H, "H_CHTYP"), "rvn", Val(Field(H, "H_CHVN")), "rsn", CInt(Val(Field(H, "H_RVSNO"))), "vtyp", Vtyp, "vn", VN)
                            Run(Cn, "update ledger set le_flg = '*' where le_vtyp = @rvtyp and le_vn = @rvn and le_sn = @rsn",
                                "rvtyp", Field(H, "H_CHTYP"), "rvn", Val(Field(H, "H_CHVN")), "rsn", CInt(Val(Field(H, "H_RVSNO"))))
                        End If
                    Else
                        AddLedger(Cn, Vtyp, VN, 0, Dt, Bank, BankAcid, "1", Amt, Rctno, "", Cdt, Chdt, Chn, Nothing, Field(H, "H_FLG"), "", Nothing, Bc, Brid, Field(H, "H_RC"), Cod, Acid)
                        AddLedger(Cn, Vtyp, VN, 1, Dt, Cod, Acid, "2", Amt, Rctno, "", Cdt, Chdt, Chn, Nothing, Field(H, "H_FLG"), "", Nothing, Bc, Brid, Field(H, "H_RC"), Bank, BankAcid)
                        Dim Adjusted As Double = 0
                        Dim Dis As Double = 0
                        For Each C As Dictionary(Of String, String) In Bills
                            If Val(Field(C, "C_AMT")) = 0 AndAlso Val(Field(C, "C_DIS")) = 0 Then Continue For
                            Adjusted += Val(Field(C, "C_AMT"))
                            Dis += Val(Field(C, "C_DIS"))
                            Run(Cn, "insert into col (co_vtyp, co_vn, co_sn, co_dt, co_tc, co_bno, co_bdt, co_amt, co_ldis, co_cod, co_acid, co_brid, co_bc) " &
                                "values (@vtyp, @vn, 1, @dt, '1', @bno, @bdt, @amt, @dis, @cod, @acid, @brid, @bc)",
                                "vtyp", Vtyp, "vn", VN, "dt", Dt, "bno", Field(C, "C_BNO"), "bdt", ToDate(Field(C, "C_BDT")),
                                "amt", Val(Field(C, "C_AMT")) + Val(Field(C, "C_DIS")), "dis", Val(Field(C, "C_DIS")), "cod", Cod, "acid", Acid, "brid", Brid, "bc", Bc)
                        Next
                        ' The discount of a cash receipt: the party credited, the discount account (sysc) debited.
                        Dim DisCod As String = If(Scalar(Cn, "select sy_discode from sysc limit 1"), "").ToString()
                        If Vtyp = "Ca" AndAlso Dis <> 0 AndAlso Trim(DisCod) <> "" Then
                            Dim DisAcid As Object = IdOf(Cn, "select ac_id from acmas where ac_cod = @cod", DisCod, 0)
                            AddLedger(Cn, "Cd", VN, 1, Dt, Cod, Acid, "2", Dis, Rctno, "", Dt, Nothing, "", Nothing, "", "", Nothing, Bc, Brid, "", UCase(DisCod), DisAcid)
                            AddLedger(Cn, "Cd", VN, 1, Dt, UCase(DisCod), DisAcid, "1", Dis, Rctno, "", Dt, Nothing, "", Nothing, "", "", Nothing, Bc, Brid, "", Cod, Acid)
                        End If
                        ' What the receipt leaves unadjusted stays on account.
                        If Amt - Adjusted > 0.001 Then
                            Run(Cn, "insert into col (co_vtyp, co_vn, co_sn, co_dt, co_tc, co_bno, co_bdt, co_amt, co_ldis, co_cod, co_acid, co_brid, co_bc) " &
                                "values (@vtyp, @vn, 1, @dt, '1', 'OAC', @dt, @amt, 0, @cod, @acid, @brid, @bc)",
                                "vtyp", Vtyp, "vn", VN, "dt", Dt, "amt", Amt - Adjusted, "cod", Cod, "acid", Acid, "brid", Brid, "bc", Bc)
                        End If
                    End If
                    Run(Cn, "update ledger set le_usr = @usr where le_vtyp = @vtyp and le_vn = @vn", "usr", Usr, "vtyp", Vtyp, "vn", VN)
                    Tr.Commit()
                End Using
            End Using
            Return Rctno
        Catch ex As Exception
            Console.Error.WriteLine("SaveAcRct " & Vtyp & ": " & ex.Message)
            Return "Error: " & ex.Message
        End Try
    End Function
#End Region

#Region "Account chart"
    ''' <summary>
    ''' The balance (debit positive) of account ID at the end of each month from DTF to DTT, as amt
    ''' with the month (mth) and year (yr), for the voucher screens' balance chart.
    ''' </summary>
    Public Function fvGetCHART(ByVal sCons As String, ByVal ID As Double, ByVal DTF As String, ByVal DTT As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(sCons, "select coalesce((select sum(le_amt * le_trn) from ledger where le_acid = @id " &
            "and le_dt < least(m + interval '1 month', cast(@t as timestamp) + interval '1 day')), 0) as amt, " &
            "extract(month from m)::int as mth, extract(year from m)::int as yr " &
            "from generate_series(date_trunc('month', cast(@f as timestamp)), cast(@t as timestamp), interval '1 month') as m order by m",
            "id", CLng(ID), "f", DTF, "t", DTT)
    End Function
#End Region
End Class
End Namespace
