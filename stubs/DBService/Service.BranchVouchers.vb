' Stand-in for the DBService web service: the web methods of the branch-wise vouchers (receipt,
' payment, MCR/MDR vouchers and journals, and their ZENNOMEX copies) and of the post-dated cheques
' (PDC in and out, their registers, realisation and the PDC setting). The vouchers are kept in the
' ledger, nar, hashcol and col tables of sql/accounts.vouchers.sql through the voucher methods of
' Service.Vouchers.vb; the PDC setting is the pdcset table of sql/accounts.pdc.sql.
'
' Voucher types, as the screens name them in their bill panels and prints:
'   M1 branch receipt, M3 branch payment, MJ branch journal, 08 branch voucher MCR, 09 branch voucher MDR,
'   JX branch journal MCR, JY branch journal MDR, 50 receipt (advanced), 55 payment (advanced),
'   PI PDC in, PO PDC out, PX branch PDC in, PZ branch PDC out, 65 PDC in (grid), 70 PDC out
'   (grid), PR a PDC realisation.
' The MCR/MDR screens keep their bill panels under M1 or M3 while they are entered; the saved
' voucher's adjustments go under its own type.
Imports System.Xml
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    ' PDC vouchers: the PDC in types debit the PDC account of the header (sql pdcset), the PDC out
    ' types credit it.
    Private Shared ReadOnly PdcInTypes As String() = {"PI", "PX", "65"}
    Private Shared ReadOnly PdcOutTypes As String() = {"PO", "PZ", "70"}

#Region "Saving and reading branch vouchers"
    ''' <summary>
    ''' Saves voucher Vtyp whose bill panels were entered under HashVtyp. With TwoSided the lines
    ''' give their side by le_DRamt/le_CRamt and the header account (Accod) takes the difference on
    ''' the side that balances the voucher (HeadTc when the lines' other side is larger).
    ''' </summary>
    Private Function SaveBranchVoucher(ByVal sCons As String, ByVal Vtyp As String, ByVal HashVtyp As String, ByVal Ts As String, ByVal Det As String,
            ByVal Comp As String, ByVal HeadTc As String, ByVal TwoSided As Boolean) As Boolean
        Try
            Dim X As New XmlData(Ts)
            If HashVtyp <> Vtyp Then
                Execute(sCons, "update hashcol set hc_vtyp = @vtyp where hc_vtyp = @hvtyp and hc_vn = @vn and hc_comp = @comp",
                    "vtyp", Vtyp, "hvtyp", HashVtyp, "vn", X.Num("Vouno"), "comp", Comp)
            End If
            If Not TwoSided Then Return SaveVoucher(sCons, Vtyp, Ts, Det, Comp, HeadTc)

            ' The header becomes line 0 of the lines, on the side that balances them.
            Dim Doc As New XmlDocument
            If Trim(Det) = "" Then Doc.LoadXml("<DocumentElement />") Else Doc.LoadXml(Det)
            Dim Net As Double = 0
            For Each L As Dictionary(Of String, String) In DetRows(Det)
                If Field(L, "le_cod") = "" Then Continue For
                Net += Val(Field(L, "le_CRamt")) - Val(Field(L, "le_DRamt"))
            Next
            If HeadTc = "2" Then Net = -Net
            Dim HeadSide As String = If(Net >= 0, HeadTc, If(HeadTc = "1", "2", "1"))
            Dim Head As XmlElement = Doc.CreateElement("Table")
            For Each Pair As String() In New String()() {
                    New String() {"le_sn", "0"}, New String() {"le_cod", UCase(X.Text("Accod"))}, New String() {"le_acid", X.Text("Acid")},
                    New String() {"le_DRamt", If(HeadSide = "1", CStr(Math.Abs(Net)), "0")}, New String() {"le_CRamt", If(HeadSide = "2", CStr(Math.Abs(Net)), "0")},
                    New String() {"le_rn", X.Text("Lern")}, New String() {"le_rem", X.Text("Remark")}, New String() {"le_cdt", X.Text("LeCldt")},
                    New String() {"le_chdt", X.Text("Lechdt")}, New String() {"le_chn", X.Text("Lechn")}, New String() {"le_flg", X.Text("Leflg")},
                    New String() {"le_rc", X.Text("Rc")}}
                Dim E As XmlElement = Doc.CreateElement(Pair(0))
                E.InnerText = Pair(1)
                Head.AppendChild(E)
            Next
            Doc.DocumentElement.PrependChild(Head)
            Return SaveVoucher(sCons, Vtyp, Ts, Doc.OuterXml, Comp, "")
        Catch ex As Exception
            Console.Error.WriteLine("SaveBranchVoucher " & Vtyp & ": " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads voucher Vtyp/DVn (header line 0 as the result, the other lines in RsDet) and puts its
    ''' saved adjustments back in the workstation's hashcol under HashVtyp, where its bill panels read them.
    ''' </summary>
    Private Function LoadBranchVoucher(ByVal sCons As String, ByVal Vtyp As String, ByVal HashVtyp As String, ByVal DVn As Double, ByVal Comp As String, ByRef RsDet As DataSet) As DataSet
        If HashVtyp <> Vtyp Then
            Execute(sCons, "delete from hashcol where hc_vtyp = @hvtyp and hc_vn = @vn and hc_comp = @comp", "hvtyp", HashVtyp, "vn", DVn, "comp", Comp)
        End If
        Dim Ds As DataSet = LoadVoucher(sCons, Vtyp, DVn, Comp, True, RsDet)
        If HashVtyp <> Vtyp Then
            Execute(sCons, "update hashcol set hc_vtyp = @hvtyp where hc_vtyp = @vtyp and hc_vn = @vn and hc_comp = @comp",
                "hvtyp", HashVtyp, "vtyp", Vtyp, "vn", DVn, "comp", Comp)
        End If
        Return Ds
    End Function

    ' Branch receipt and payment
    Public Function fvGetLastMRctVou(ByVal Pwd As String) As Double
        Return NextVou(Pwd, "M1")
    End Function

    Public Function fbAddMRctVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveBranchVoucher(sCons, "M1", "M1", Ts, Det, Comp, "1", False)
    End Function

    Public Function fvGetMRctVou(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadBranchVoucher(Pwd, "M1", "M1", DVn, Comp, RsDet)
    End Function

    Public Function fvGetLastMPayVou(ByVal Pwd As String) As Double
        Return NextVou(Pwd, "M3")
    End Function

    Public Function fbAddMPayVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveBranchVoucher(sCons, "M3", "M3", Ts, Det, Comp, "2", False)
    End Function

    Public Function fvGetMPayVou(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadBranchVoucher(sCons, "M3", "M3", DVn, Comp, RsDet)
    End Function

    ' Receipt and payment (advanced)
    Public Function fvGetLastMRctVouZENNOMEX(ByVal Pwd As String) As Double
        Return NextVou(Pwd, "50")
    End Function

    Public Function fbAddMRctVouZENNOMEX(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveBranchVoucher(sCons, "50", "50", Ts, Det, Comp, "1", True)
    End Function

    Public Function fvGetMRctVouZENNOMEX(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadBranchVoucher(Pwd, "50", "50", DVn, Comp, RsDet)
    End Function

    Public Function fvGetLastMPAYVouZENNOMEX(ByVal Pwd As String) As Double
        Return NextVou(Pwd, "55")
    End Function

    Public Function fbAddMPAYVouZENNOMEX(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveBranchVoucher(sCons, "55", "55", Ts, Det, Comp, "2", True)
    End Function

    Public Function fvGetMPAYVouZENNOMEX(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadBranchVoucher(Pwd, "55", "55", DVn, Comp, RsDet)
    End Function

    ' Branch voucher MCR and MDR
    Public Function fvGetLastBRVOUMCR(ByVal Pwd As String) As Double
        Return NextVou(Pwd, "08")
    End Function

    Public Function fbAddBRVOUMCR(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveBranchVoucher(sCons, "08", "M1", Ts, Det, Comp, "1", False)
    End Function

    Public Function fvGetBRVOUMCR(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadBranchVoucher(Pwd, "08", "M1", DVn, Comp, RsDet)
    End Function

    Public Function fvGetLastBRVOUMDR(ByVal Pwd As String) As Double
        Return NextVou(Pwd, "09")
    End Function

    Public Function fbAddBRVOUMDR(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveBranchVoucher(sCons, "09", "M1", Ts, Det, Comp, "2", False)
    End Function

    Public Function fvGetBRVOUMDR(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadBranchVoucher(Pwd, "09", "M1", DVn, Comp, RsDet)
    End Function

    ' Branch journal: each line gives its own side, there is no header account.
    Public Function fvGetLastMJV(ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String) As Double
        Return NextVou(sCons, "MJ")
    End Function

    Public Function fbAddMJV(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
        Return SaveBranchVoucher(sCons, "MJ", "MJ", Ts, Det, Comp, "", False)
    End Function

    ''' <summary>The lines of branch journal DVn, as the result (whose first row gives the header) and in Rs.</summary>
    Public Function fvGetMJV(ByVal sCons As String, ByVal DVn As Double, ByVal Comp As String, ByRef Rs As DataSet, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Dim Ds As DataSet = LoadVoucher(sCons, "MJ", DVn, Comp, False, Nothing)
        Rs = Ds.Copy()
        Return Ds
    End Function

    ' Branch journal MCR and MDR
    Public Function fvGetLastMJVCREDITVou(ByVal Pwd As String) As Double
        Return NextVou(Pwd, "JX")
    End Function

    Public Function fbAddMJVCREDITVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveBranchVoucher(sCons, "JX", "M1", Ts, Det, Comp, "1", False)
    End Function

    Public Function fvGetMJVCREDITVou(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadBranchVoucher(Pwd, "JX", "M1", DVn, Comp, RsDet)
    End Function

    Public Function fvGetLastMJVDEBITVou(ByVal Pwd As String) As Double
        Return NextVou(Pwd, "JY")
    End Function

    Public Function fbAddMJVDEBITVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveBranchVoucher(sCons, "JY", "M3", Ts, Det, Comp, "2", False)
    End Function

    Public Function fvGetMJVDEBITVou(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadBranchVoucher(sCons, "JY", "M3", DVn, Comp, RsDet)
    End Function
#End Region

#Region "Printing branch vouchers"
    Public Function fvGetRPTMPvVou(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RptVou(sCons, DVn, Vtyp)
    End Function

    Public Function fvGetRPTMPayVouadj(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Tc As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RptAdj(sCons, DVn, Vtyp, Tc)
    End Function

    Public Function fvGetRPTMRvVouZENNOMEX(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RptVou(sCons, DVn, Vtyp)
    End Function

    Public Function fvGetRPTMPvVouZENNOMEX(ByVal sCons As String, ByVal DVn As Double, ByVal Vtyp As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RptVou(sCons, DVn, Vtyp)
    End Function
#End Region

#Region "Post-dated cheques"
    Public Function fvGetLastPDCVou(ByVal sCons As String, ByVal VTYP As String) As Double
        Return NextVou(sCons, Trim(VTYP))
    End Function

    ' PDC in
    Public Function fbAddPDCIN(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
        Return SaveBranchVoucher(sCons, "PI", "PI", Ts, Det, Comp, "1", False)
    End Function

    Public Function fvGetPDCINVou(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return LoadBranchVoucher(sCons, "PI", "PI", DVn, Comp, RsDet)
    End Function

    Public Function fbAddMPDCINVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveBranchVoucher(sCons, "PX", "PX", Ts, Det, Comp, "1", False)
    End Function

    Public Function fvGetMPDCINVou(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadBranchVoucher(Pwd, "PX", "PX", DVn, Comp, RsDet)
    End Function

    Public Function fbAddPDCINVouZENNOMEX(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveBranchVoucher(sCons, "65", "65", Ts, Det, Comp, "1", True)
    End Function

    Public Function fvGetPDCINVouZENNOMEX(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadBranchVoucher(Pwd, "65", "65", DVn, Comp, RsDet)
    End Function

    ' PDC out
    Public Function fbAddPDCOUTVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveBranchVoucher(sCons, "PO", "PO", Ts, Det, Comp, "2", False)
    End Function

    Public Function fvGetPDCOUTVou(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadBranchVoucher(sCons, "PO", "PO", DVn, Comp, RsDet)
    End Function

    Public Function fvGetLastMPDCOUTVou(ByVal Pwd As String) As Double
        Return NextVou(Pwd, "PZ")
    End Function

    Public Function fbAddMPDCOUTVou(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveBranchVoucher(sCons, "PZ", "PZ", Ts, Det, Comp, "2", False)
    End Function

    Public Function fvGetMPDCOUT(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadBranchVoucher(sCons, "PZ", "PZ", DVn, Comp, RsDet)
    End Function

    Public Function fbAddPDCOUTVouZENNOMEX(ByVal Ts As String, ByVal Det As String, ByVal sCons As String, ByVal Comp As String) As Boolean
        Return SaveBranchVoucher(sCons, "70", "70", Ts, Det, Comp, "2", True)
    End Function

    Public Function fvGetPDCOUTVouZENNOMEX(ByVal Pwd As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal Comp As String) As DataSet
        Return LoadBranchVoucher(Pwd, "70", "70", DVn, Comp, RsDet)
    End Function

    ''' <summary>
    ''' The cheques of the PDC vouchers of types Types (their party lines) dated (OPT 0) or with
    ''' cheque dates (OPT 1) between the dates, in branch Brcod ("" for all): the bank is the one
    ''' whose PDC account (pdcset) the voucher's header names; LE_FLG is 'P' once the cheque is realised (s_flg '*').
    ''' </summary>
    Private Function PdcRegister(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal OPT As Integer, ByVal Brcod As String,
            ByVal Types As String(), ByVal PdcCol As String) As DataSet
        Dim DateCol As String = If(OPT = 1, "p.le_chdt", "p.le_dt")
        Using Cn As NpgsqlConnection = Connect(SC)
            Return Fill(Cn, "select p.le_id as ""LE_ID"", p.le_vtyp as ""LE_VTYP"", p.le_vn as ""LE_VN"", p.le_dt as ""LE_DT"", p.le_rn as ""LE_RN"", " &
                "p.le_chdt as ""LE_CHDT"", p.le_cod as ""CODE"", a.ac_nm as ""PARTY"", coalesce(b.ac_cod, h.le_cod) as ""BANK_CODE"", " &
                "coalesce(b.ac_nm, ha.ac_nm) as ""BANK"", p.le_amt as ""LE_AMT"", coalesce(p.le_flg, '') as ""LE_FLG"", case when p.le_flg = 'P' then '*' else '' end as s_flg " &
                "from ledger p join ledger h on h.le_vtyp = p.le_vtyp and h.le_vn = p.le_vn and h.le_sn = 0 " &
                "left join acmas a on a.ac_id = p.le_acid left join acmas ha on ha.ac_id = h.le_acid " &
                "left join pdcset s on s." & PdcCol & " = h.le_cod left join acmas b on b.ac_id = s.pd_bnkid " &
                "where p.le_vtyp = any(@types) and p.le_sn > 0 and " & DateCol & " >= cast(@f as timestamp) and " & DateCol & " < cast(@t as timestamp) + interval '1 day' " &
                "and (cast(@bc as text) = '' or p.le_bc = @bc) order by " & DateCol & ", p.le_vtyp, p.le_vn, p.le_sn",
                "LE_ID LE_VTYP LE_VN LE_DT LE_RN LE_CHDT CODE PARTY BANK_CODE BANK LE_AMT LE_FLG s_flg",
                New Object() {"types", Types, "f", FromDt, "t", ToDt, "bc", Trim(Brcod)})
        End Using
    End Function

    Public Function fvGetRptPDCOUTREG(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal OPT As Integer, ByVal Brcod As String) As DataSet
        Return PdcRegister(SC, FromDt, ToDt, OPT, Brcod, PdcOutTypes, "pd_pdcoutcod")
    End Function

    Public Function fvGetRptPDCINREG(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal OPT As Integer, ByVal Brcod As String) As DataSet
        Return PdcRegister(SC, FromDt, ToDt, OPT, Brcod, PdcInTypes, "pd_pdcincod")
    End Function

    ''' <summary>
    ''' Realises the cheques of Det (DataTable.WriteXml rows naming their cheque line by LE_ID) on
    ''' date Dt into bank Bnkcode: one 'PR' voucher moves each cheque from the PDC account of its
    ''' voucher's header to the bank (Opt 0, cheques received: bank debited; Opt 1, cheques issued:
    ''' bank credited); the cheque line is flagged 'P' with Dt as its cleared date, and so is the
    ''' voucher's header line, which PDCOUT reads as a realised voucher that may not be edited.
    ''' </summary>
    Public Function fbAddPDCREAL(ByVal Brcod As String, ByVal Brid As Double, ByVal Dt As String, ByVal Bnkcode As String, ByVal Bnkid As Double, ByVal Opt As Integer,
            ByVal Det As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
        Try
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Vn As Double = CDbl(Scalar(Cn, "select coalesce(max(le_vn), 0) + 1 from ledger where le_vtyp = 'PR'"))
                    Dim RDt As Object = ToDate(Dt)
                    Dim Bc As String = UCase(Trim(Brcod))
                    Dim BrRow As Object = IdOf(Cn, "select br_id from brmas where br_cod = @cod", Bc, Brid)
                    Dim Bank As String = UCase(Trim(Bnkcode))
                    Dim BankAcid As Object = IdOf(Cn, "select ac_id from acmas where ac_cod = @cod", Bank, Bnkid)
                    Dim Sn As Integer = 0
                    For Each R As Dictionary(Of String, String) In DetRows(Det)
                        Dim Chq As DataSet = Fill(Cn, "select p.le_amt, p.le_rn, p.le_chn, p.le_chdt, p.le_cod, p.le_acid, h.le_cod as pdc, h.le_acid as pdcid " &
                            "from ledger p join ledger h on h.le_vtyp = p.le_vtyp and h.le_vn = p.le_vn and h.le_sn = 0 " &
                            "where p.le_id = @id and p.le_sn > 0 and coalesce(p.le_flg, '') <> 'P'", "", New Object() {"id", CLng(Val(Field(R, "LE_ID")))})
                        If Chq.Tables(0).Rows.Count = 0 Then Continue For
                        Dim C As DataRow = Chq.Tables(0).Rows(0)
                        Dim Amt As Double = CDbl(C("le_amt"))
                        Dim BankTc As String = If(Opt = 1, "2", "1")
                        Dim PdcTc As String = If(Opt = 1, "1", "2")
                        Sn += 1
                        AddLedger(Cn, "PR", Vn, Sn, RDt, Bank, BankAcid, BankTc, Amt, C("le_rn").ToString(), "", RDt, C("le_chdt"), C("le_chn").ToString(),
                            Nothing, "", "", Nothing, Bc, BrRow, "", C("pdc").ToString(), C("pdcid"))
                        Sn += 1
                        AddLedger(Cn, "PR", Vn, Sn, RDt, C("pdc").ToString(), C("pdcid"), PdcTc, Amt, C("le_rn").ToString(), "", RDt, C("le_chdt"), C("le_chn").ToString(),
                            Nothing, "", "", Nothing, Bc, BrRow, "", Bank, BankAcid)
                        Run(Cn, "update ledger set le_flg = 'P', le_cdt = @dt where le_id = @id", "dt", RDt, "id", CLng(Val(Field(R, "LE_ID"))))
                        Run(Cn, "update ledger h set le_flg = 'P' from ledger p where p.le_id = @id and h.le_vtyp = p.le_vtyp and h.le_vn = p.le_vn and h.le_sn = 0",
                            "id", CLng(Val(Field(R, "LE_ID"))))
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAddPDCREAL: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>The PDC setting of bank COD.</summary>
    Public Function GetPDCSET(ByVal sC As String, ByVal COD As String) As DataSet
        Return GetDataSet(sC, "select pd_bnkcod, pd_bnkid, pd_pdcincod, pd_pdcinid, pd_pdcoutcod, pd_pdcoutid from pdcset where pd_bnkcod = @cod",
            "cod", Trim(COD))
    End Function

    ''' <summary>Adds or replaces the PDC setting of bank BNKCOD; answers "1" when it is saved.</summary>
    Public Function ADD_PDCSET(ByVal X As String, ByVal BNKCOD As String, ByVal BNKID As Double, ByVal INCOD As String, ByVal INID As Double,
            ByVal OUTCOD As String, ByVal OUTID As Double, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Using Cn As NpgsqlConnection = Connect(X)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Bank As String = UCase(Trim(BNKCOD))
                    Run(Cn, "delete from pdcset where pd_bnkcod = @cod", "cod", Bank)
                    Run(Cn, "insert into pdcset (pd_bnkcod, pd_bnkid, pd_pdcincod, pd_pdcinid, pd_pdcoutcod, pd_pdcoutid) values (@bank, @bankid, @incod, @inid, @outcod, @outid)",
                        "bank", Bank, "bankid", IdOf(Cn, "select ac_id from acmas where ac_cod = @cod", Bank, BNKID),
                        "incod", UCase(Trim(INCOD)), "inid", IdOf(Cn, "select ac_id from acmas where ac_cod = @cod", UCase(Trim(INCOD)), INID),
                        "outcod", UCase(Trim(OUTCOD)), "outid", IdOf(Cn, "select ac_id from acmas where ac_cod = @cod", UCase(Trim(OUTCOD)), OUTID))
                    Tr.Commit()
                End Using
            End Using
            Return "1"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
#End Region
End Class
End Namespace
