' Stand-in for the DBService web service: the web methods of the GST returns (GSTR1 B2B, B2CS and
' HSN summary) and of the e-invoice upload. They read the sales bills not cancelled (salhead / saldet, defined with
' the sales screens in sql/accounts.Sales.sql: a line's taxable value is sd_amt less sd_disamt, a
' bill's value sh_amt - sh_disamt + sh_tax + sh_cess + sh_coi) with the customer accounts (acmas) and
' their addresses (acaddress: ad_stno is the customer's GSTIN, ad_state the place of supply when the
' bill has no sh_place); the e-invoice numbers the upload receives are kept in einvoice
' (sql/accounts.Gst.sql).
Imports System.Globalization
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    ''' <summary>A date as the GST screens send it (yyyy-MM-dd, yyyy/MM/dd, or dd/MM/yyyy).</summary>
    Private Function GstDate(ByVal S As String) As DateTime
        Dim D As DateTime
        If DateTime.TryParseExact(Trim(S), New String() {"yyyy-MM-dd", "yyyy/MM/dd", "dd/MM/yyyy", "dd-MM-yyyy", "yyyy-MM-ddTHH:mm:ss"},
                CultureInfo.InvariantCulture, DateTimeStyles.None, D) Then Return D
        Return DateTime.Parse(S, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' GSTR1 B2B (GSTR1B2B): the bills from FromDt to ToDt of branch Brcod ("" every branch) to
    ''' customers with a GSTIN, one row per bill and tax rate: cu_tin, cu_nm, sh_no, sh_dt, sh_net
    ''' (the bill's value), sh_place, sh_revch, sh_typ, ecomgstn, sd_stper, sd_amt (taxable value),
    ''' sd_cess; a bill's rows one after another.
    ''' </summary>
    Public Function fvGetRptGstR1B2B(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(sConnStr,
            "select ad.ad_stno as cu_tin, coalesce(nullif(a.ac_nm, ''), h.sh_name) as cu_nm, h.sh_no, h.sh_dt, " &
            "coalesce(h.sh_amt, 0) - coalesce(h.sh_disamt, 0) + coalesce(h.sh_tax, 0) + coalesce(h.sh_cess, 0) + coalesce(h.sh_coi, 0) as sh_net, " &
            "coalesce(nullif(trim(h.sh_place), ''), ad.ad_state, '') as sh_place, case when coalesce(h.sh_revch, 0) = 1 then 'Y' else 'N' end as sh_revch, " &
            "'Regular'::citext as sh_typ, ''::citext as ecomgstn, " &
            "coalesce(d.sd_stper, 0) as sd_stper, sum(coalesce(d.sd_amt, 0) - coalesce(d.sd_disamt, 0)) as sd_amt, sum(coalesce(d.sd_cessamt, 0)) as sd_cess " &
            "from salhead h join saldet d on d.sd_shid = h.sh_id " &
            "join acmas a on a.ac_cod = h.sh_cucod join acaddress ad on ad.ad_acid = a.ac_id " &
            "where h.sh_dt::date between @f and @t and (@bc = '' or h.sh_brcod = @bc) and coalesce(h.sh_flg, '') <> 'C' and coalesce(trim(ad.ad_stno), '') <> '' " &
            "group by h.sh_id, a.ac_nm, ad.ad_stno, ad.ad_state, d.sd_stper " &
            "order by h.sh_dt, h.sh_no, h.sh_id, d.sd_stper",
            "f", GstDate(FromDt).Date, "t", GstDate(ToDt).Date, "bc", Trim(Brcod))
    End Function

    ''' <summary>
    ''' GSTR1 B2CS (GSTR1B2CS): the bills from FromDt to ToDt of branch BRCOD ("" every branch) to
    ''' customers without a GSTIN, summed per place of supply and tax rate: sh_typ (OE), sh_place
    ''' (the bill's, else the customer's state, else Sc, the firm's state), sd_stper, sd_amt (taxable
    ''' value), sd_cess, ecomgstn.
    ''' </summary>
    Public Function fvGetRptGstR1B2CS(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal BRCOD As String, ByVal Sc As String) As DataSet
        Return GetDataSet(sConnStr,
            "select 'OE'::citext as sh_typ, coalesce(nullif(trim(h.sh_place), ''), nullif(trim(ad.ad_state), ''), @sc) as sh_place, coalesce(d.sd_stper, 0) as sd_stper, " &
            "sum(coalesce(d.sd_amt, 0) - coalesce(d.sd_disamt, 0)) as sd_amt, sum(coalesce(d.sd_cessamt, 0)) as sd_cess, ''::citext as ecomgstn " &
            "from salhead h join saldet d on d.sd_shid = h.sh_id " &
            "left join acmas a on a.ac_cod = h.sh_cucod left join acaddress ad on ad.ad_acid = a.ac_id " &
            "where h.sh_dt::date between @f and @t and (@bc = '' or h.sh_brcod = @bc) and coalesce(h.sh_flg, '') <> 'C' and coalesce(trim(ad.ad_stno), '') = '' " &
            "group by 2, 3 order by 2, 3",
            "f", GstDate(FromDt).Date, "t", GstDate(ToDt).Date, "bc", Trim(BRCOD), "sc", Trim(Sc))
    End Function

    ''' <summary>
    ''' GSTR1 HSN summary (GSTR1HSNNEW): the sales lines from FromDt to ToDt of branch Brcod (""
    ''' every branch) summed per HSN code and unit: hsn, des, uqc, qty, net (value with tax), txble,
    ''' igst, cgst, sgst, cess. Opt 1 keeps only the 0% lines, 2 only the taxed ones, 0 all.
    ''' </summary>
    Public Function fvGetRptGstR1HSNEW(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Opt As Integer) As DataSet
        Return GetDataSet(sConnStr,
            "select coalesce(d.sd_hsn, '') as hsn, max(coalesce(nullif(d.sd_pn, ''), d.sd_des, '')) as des, coalesce(d.sd_uom, '') as uqc, " &
            "sum(coalesce(d.sd_qty, 0) / coalesce(nullif(d.sd_bun, 0), 1)) as qty, " &
            "sum(coalesce(d.sd_amt, 0) - coalesce(d.sd_disamt, 0) + coalesce(d.sd_taxamt, 0) + coalesce(d.sd_cessamt, 0)) as net, " &
            "sum(coalesce(d.sd_amt, 0) - coalesce(d.sd_disamt, 0)) as txble, " &
            "sum(coalesce(d.sd_igstamt, 0)) as igst, sum(coalesce(d.sd_cgstamt, 0)) as cgst, sum(coalesce(d.sd_sgstamt, 0)) as sgst, " &
            "sum(coalesce(d.sd_cessamt, 0)) as cess " &
            "from salhead h join saldet d on d.sd_shid = h.sh_id " &
            "where h.sh_dt::date between @f and @t and (@bc = '' or h.sh_brcod = @bc) and coalesce(h.sh_flg, '') <> 'C' " &
            "and (@opt = 0 or (@opt = 1 and coalesce(d.sd_stper, 0) = 0) or (@opt = 2 and coalesce(d.sd_stper, 0) <> 0)) " &
            "group by 1, 3 order by 1, 3",
            "f", GstDate(FromDt).Date, "t", GstDate(ToDt).Date, "bc", Trim(Brcod), "opt", Opt)
    End Function

    ''' <summary>
    ''' E-invoice upload (EINVUpload): the bills of day Dt of branch BRCOD ("" every branch) to
    ''' customers with a GSTIN that have no invoice reference number yet, with the buyer's details
    ''' and the bill's totals: sh_id, sh_no, sh_dt, sh_brcod, gstin, lglnm, addr1, addr2, loc, stcd,
    ''' assval, igstval, cgstval, sgstval, cesval, totinvval.
    ''' </summary>
    Public Function GET_INVHEADFOREINVOICE(ByVal Cs As String, ByVal Dt As String, ByVal BRCOD As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(Cs,
            "select h.sh_id, h.sh_no, h.sh_dt, h.sh_brcod, ad.ad_stno as gstin, a.ac_nm as lglnm, coalesce(ad.ad_ad1, '') as addr1, " &
            "coalesce(ad.ad_ad2, '') as addr2, coalesce(a.ac_pl, '') as loc, coalesce(nullif(trim(h.sh_place), ''), ad.ad_state, '') as stcd, " &
            "sum(coalesce(d.sd_amt, 0) - coalesce(d.sd_disamt, 0)) as assval, sum(coalesce(d.sd_igstamt, 0)) as igstval, sum(coalesce(d.sd_cgstamt, 0)) as cgstval, " &
            "sum(coalesce(d.sd_sgstamt, 0)) as sgstval, sum(coalesce(d.sd_cessamt, 0)) as cesval, " &
            "max(coalesce(h.sh_amt, 0) - coalesce(h.sh_disamt, 0) + coalesce(h.sh_tax, 0) + coalesce(h.sh_cess, 0) + coalesce(h.sh_coi, 0)) as totinvval " &
            "from salhead h join saldet d on d.sd_shid = h.sh_id " &
            "join acmas a on a.ac_cod = h.sh_cucod join acaddress ad on ad.ad_acid = a.ac_id " &
            "where h.sh_dt::date = @d and (@bc = '' or h.sh_brcod = @bc) and coalesce(h.sh_flg, '') <> 'C' and coalesce(trim(ad.ad_stno), '') <> '' " &
            "and not exists (select 1 from einvoice e where e.ei_billno = h.sh_no and coalesce(e.ei_irn, '') <> '') " &
            "group by h.sh_id, ad.ad_stno, a.ac_nm, ad.ad_ad1, ad.ad_ad2, a.ac_pl, ad.ad_state " &
            "order by h.sh_no",
            "d", GstDate(Dt).Date, "bc", Trim(BRCOD))
    End Function

    ''' <summary>
    ''' E-invoice upload: the lines of bill Billno of branch BRCOD dated BDt, as the e-invoice's item
    ''' list takes them: slno, des, hsn, qty, uom, rate, disamt, amt (taxable), stper, igst, cgst,
    ''' sgst, cess.
    ''' </summary>
    Public Function GET_INVDETFOREINVOICE(ByVal Cs As String, ByVal Billno As String, ByVal BDt As String, ByVal Typ As String, ByVal BRCOD As String, ByVal Unit As Integer, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(Cs,
            "select row_number() over (order by d.sd_slno, d.sd_id) as slno, coalesce(nullif(d.sd_pn, ''), d.sd_des, '') as des, coalesce(d.sd_hsn, '') as hsn, " &
            "coalesce(d.sd_qty, 0) / coalesce(nullif(d.sd_bun, 0), 1) as qty, coalesce(d.sd_uom, '') as uom, coalesce(d.sd_srt, 0) as rate, coalesce(d.sd_disamt, 0) as disamt, " &
            "coalesce(d.sd_amt, 0) - coalesce(d.sd_disamt, 0) as amt, coalesce(d.sd_stper, 0) as stper, coalesce(d.sd_igstamt, 0) as igst, coalesce(d.sd_cgstamt, 0) as cgst, " &
            "coalesce(d.sd_sgstamt, 0) as sgst, coalesce(d.sd_cessamt, 0) as cess " &
            "from salhead h join saldet d on d.sd_shid = h.sh_id " &
            "where h.sh_no = @no and h.sh_dt::date = @d and (@bc = '' or h.sh_brcod = @bc) order by d.sd_slno, d.sd_id",
            "no", Trim(Billno), "d", GstDate(BDt).Date, "bc", Trim(BRCOD))
    End Function

    ''' <summary>
    ''' E-invoice upload: keeps what the e-invoice service answered for bill BILLNO (its reference
    ''' number, signed QR code and invoice, acknowledgement number and time). Answers the row's id.
    ''' </summary>
    Public Function UPDATEEINVOICEKSA(ByVal BILLNO As String, ByVal BILLDT As String, ByVal IRN As String, ByVal QRCODE As String, ByVal ACKNO As String, ByVal ACKDT As Date, ByVal SIGNEDINV As String, ByVal Unit As Integer, ByVal Wusr As String, ByVal Wpwd As String, ByVal Cs As String) As Double
        Using Cn As NpgsqlConnection = Connect(Cs)
            Return CDbl(Scalar(Cn, "insert into einvoice (ei_billno, ei_billdt, ei_unit, ei_irn, ei_qrcode, ei_ackno, ei_ackdt, ei_signedinv) " &
                "values (@no, @dt, @unit, @irn, @qr, @ackno, @ackdt, @signed) on conflict (ei_billno, ei_unit) do update set ei_billdt = excluded.ei_billdt, " &
                "ei_irn = excluded.ei_irn, ei_qrcode = excluded.ei_qrcode, ei_ackno = excluded.ei_ackno, ei_ackdt = excluded.ei_ackdt, " &
                "ei_signedinv = excluded.ei_signedinv returning ei_id",
                "no", Trim(BILLNO), "dt", GstDate(BILLDT), "unit", Unit, "irn", Trim(IRN), "qr", QRCODE, "ackno", Trim(ACKNO), "ackdt", ACKDT,
                "signed", SIGNEDINV))
        End Using
    End Function

End Class
End Namespace
