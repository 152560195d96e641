' Builds SQL SELECT statements over master and transaction tables and shows the rows in a modal
' search form. Each public Sub takes the caller's control and follows the same steps. It builds
' the query text, a pipe-separated header and an array of column names, then creates a form and
' assigns the control to RtnControl. It then passes everything to SearchData, seeded with the
' control's current text, and finally calls ShowDialog. Some Subs accept an optional Qr condition.
' Three of them also read the program-wide values m_Branchid, m_Sysc.Partno and m_ShowCost to
' choose the query or its layout.
Option Strict Off
Option Explicit On

Namespace allaNia
''' <summary>
''' Members of a Module are shared, so forms call these Subs directly. Each call builds its own form
''' and strings, so no state carries over from one search to the next.
''' </summary>
Module ModuleSrch
    ''' <summary>
    ''' Lists branches by name, first address line and code. The optional Qr narrows the rows. The
    ''' control's text is trimmed before it seeds the search, so stray spaces typed in the box are
    ''' dropped.
    ''' </summary>
    Public Sub m_SrchBranch(ByVal Ctl As System.Windows.Forms.Control, Optional ByVal Qr As String = "")
        Dim sQuery As String
        ' In VB, Dim sColT(3) creates four elements, indexed 0 to 3. Only three are filled, so the
        ' last one stays Nothing. The same one-extra-slot sizing repeats in most Subs below.
        Dim sColT(3) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew
        ' The with (nolock) hint lets the read skip shared locks. The list does not wait behind
        ' open transactions, but it can show rows that are not yet committed.
        sQuery = "SELECT br_nm,br_ad1,br_cod FROM brmas with (nolock)  "
        ' Qr is appended exactly as written after " where ", so it must be a bare SQL condition
        ' with no leading keyword. For example, Qr "br_cod='01'" yields "... with (nolock)   where
        ' br_cod='01'". A blank or all-space Qr fails the Trim length test and adds nothing.
        If Len(Trim(Qr)) <> 0 Then sQuery = sQuery & " where " & Qr
        ' The header titles are separated by "|" and listed in the same order as sColT and the
        ' SELECT list. The padding spaces are part of the string handed to the form. When adding a
        ' column, change all three together.
        sHead = "Branch                                 |Address                                    |Code"
        sColT(0) = "br_nm"
        sColT(1) = "br_ad1"
        sColT(2) = "br_cod"
        ' The order is fixed in every Sub: create the form, assign RtnControl, call SearchData,
        ' and call ShowDialog last. ShowDialog is modal, so this Sub returns only after the form
        ' closes.
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "br_nm", "br_nm", Trim(Ctl.Text), 2, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists business units by name and code. It follows the same Qr and trimming rules as
    ''' m_SrchBranch, with two columns.
    ''' </summary>
    Public Sub m_SrchBUNIT(ByVal Ctl As System.Windows.Forms.Control, Optional ByVal Qr As String = "")
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew
        sQuery = "SELECT bu_nm,bu_cod FROM bunit with (nolock)  "
        If Len(Trim(Qr)) <> 0 Then sQuery = sQuery & " where " & Qr
        sHead = "Unit                                 |Code"
        sColT(0) = "bu_nm"
        sColT(1) = "bu_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "bu_nm", "bu_nm", Trim(Ctl.Text), 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub

    ''' <summary>
    ''' Joins stomas to ACMAS with a comma join on st_SUID=AC_ID, so only rows with a matching
    ''' account appear. The st_TC='25' test restricts stomas to that type code. Unlike the trimmed
    ''' variants, Ctl.Text is passed as-is.
    ''' </summary>
    Public Sub m_GrnSrch(ByVal Ctl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(4) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT MAX(AC_nm) AC_nm,max(st_rn) st_rn,max(st_dt) st_dt,max(st_vn) st_vn FROM stomas with (nolock),ACMAS WITH (NOLOCK) WHERE st_TC='25' AND st_SUID=AC_ID"
        sHead = "Supplier                        |Bill No.       |Date         |GRN No.      "

        sColT(0) = "AC_nm"
        sColT(1) = "st_rn"
        sColT(2) = "st_dt"
        sColT(3) = "st_vn"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        ' This call passes "ST_VN,ST_DT" in the argument slot where most other calls pass "N".
        Search.SearchData(sQuery, "AC_nm", "AC_nm", Ctl.Text, 3, sHead, sColT, "D", "ST_VN,ST_DT", 0)

        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists genmas names and codes. There is no Qr parameter, so every row is queried.
    ''' </summary>
    Public Sub m_srchgenmas(ByVal Pctrl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT ge_nm,ge_cod FROM genmas with (nolock)  "
        sHead = "Name                                 |Code        "
        sColT(0) = "ge_nm"
        sColT(1) = "ge_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Pctrl
        Search.SearchData(sQuery, "ge_nm", "ge_nm", Pctrl.Text, 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists sgroup names and codes, with the same two-column shape as m_srchgenmas.
    ''' </summary>
    Public Sub m_srchprocat(ByVal Pctrl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT sg_nm,sg_cod FROM sgroup with (nolock) "
        sHead = "Name                                 |Code        "

        sColT(0) = "sg_nm"
        sColT(1) = "sg_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Pctrl
        Search.SearchData(sQuery, "sg_nm", "sg_nm", Pctrl.Text, 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists subcat names and codes, with the same two-column shape.
    ''' </summary>
    Public Sub m_srchproSUBcat(ByVal Pctrl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT sc_nm,sc_cod FROM subcat with (nolock) "
        sHead = "Name                                 |Code        "

        sColT(0) = "sc_nm"
        sColT(1) = "sc_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Pctrl
        Search.SearchData(sQuery, "sc_nm", "sc_nm", Pctrl.Text, 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists location descriptions and numbers. The SELECT writes l_DES and l_NO, while sColT and
    ''' SearchData use the lower-case spellings.
    ''' </summary>
    Public Sub m_srchLocation(ByVal Pctrl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT l_DES,l_NO FROM location with (nolock) "
        sHead = "Name                                 |Code        "

        sColT(0) = "l_des"
        sColT(1) = "l_no"
        Search = New Search_FrmNew()
        Search.RtnControl = Pctrl
        Search.SearchData(sQuery, "l_des", "l_des", Pctrl.Text, 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub

    ''' <summary>
    ''' Uses Search_Frm rather than Search_FrmNew and hands over two controls, RtnControl and
    ''' RtnControl2. Both LEFT JOINs keep every product even without a company or stock row. A
    ''' product with several stomas rows is listed once per row.
    ''' </summary>
    Public Sub m_srchpromasstomas(ByVal Pctrl As System.Windows.Forms.Control, ByVal Pctrl2 As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(9) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_Frm
        ' The str(isnull(x,0),w,2) expressions turn numbers into right-aligned text with two
        ' decimals. For example, st_prt 12.5 becomes the 9-character "    12.50". A product with
        ' no stock row shows "     0.00" rather than NULL. pm_barcode is aliased pm_mbcod to match
        ' sColT(6).
        sQuery = "SELECT pm_nm ,str(isnull(st_prt,0),9,2) pm_prt,str(isnull(st_nrt,0),10,2) pm_nrt,str(isnull(st_srt,0),9,2) pm_srt,str(isnull(st_mrp,0),9,2) pm_mrp,cm_nm,pm_barcode pm_mbcod,  pm_cod ,st_id FROM promas with (nolock) LEFT JOIN commas ON (PM_CC=CM_COD) left join stomas with (nolock) on (pm_cod=st_cod)"
        sHead = "Name                                 |By.Rate   |Cost     |Se.Rate   |M.R.P     |Company                             |M.Barcode       |Code        "

        sColT(0) = "pm_nm"
        sColT(1) = "pm_prt"
        sColT(2) = "pm_nrt"
        sColT(3) = "pm_srt"
        sColT(4) = "pm_mrp"
        sColT(5) = "cm_nm"
        sColT(6) = "pm_mbcod"
        sColT(7) = "pm_cod"
        sColT(8) = "st_id"
        Search = New Search_Frm()
        Search.RtnControl = Pctrl
        Search.RtnControl2 = Pctrl2
        ' The integer arguments here are 7 and 8, while most other calls pass 0 as the final one.
        Search.SearchData(sQuery, "pm_nm", "pm_nm", Pctrl.Text, 7, sHead, sColT, "D", "N", 8)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists repmas names and codes.
    ''' </summary>
    Public Sub m_srchRepMas(ByVal Pctrl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT rm_nm,rm_cod FROM repmas with (nolock) "
        sHead = "Name                                 |Code        "

        sColT(0) = "rm_nm"
        sColT(1) = "rm_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Pctrl
        Search.SearchData(sQuery, "rm_nm", "rm_nm", Pctrl.Text, 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists delmas names and codes.
    ''' </summary>
    Public Sub m_srchDelMas(ByVal Pctrl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT dm_nm,dm_cod FROM delmas with (nolock) "
        sHead = "Name                                 |Code        "

        sColT(0) = "dm_nm"
        sColT(1) = "dm_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Pctrl
        Search.SearchData(sQuery, "dm_nm", "dm_nm", Pctrl.Text, 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists jobs with their party name. The base query already carries "where JM_ACID=AC_ID", so
    ''' Qr is joined with " AND " rather than a second where. Only jobs whose JM_ACID matches an
    ''' account are listed.
    ''' </summary>
    Public Sub m_srchJOBMAS(ByVal Pctrl As System.Windows.Forms.Control, Optional ByVal Qr As String = "")
        Dim sQuery As String
        Dim sColT(3) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT JM_DES,AC_NM,JM_NO FROM JOBMAS with (nolock),ACMAS WITH (NOLOCK) "
        sHead = "Description                                 |Party                                   |No                    "

        sColT(0) = "JM_DES"
        sColT(1) = "AC_NM"
        sColT(2) = "JM_NO"
        sQuery = sQuery & " where JM_ACID=AC_ID "
        If Len(Trim(Qr)) <> 0 Then sQuery = sQuery & " AND " & Qr
        Search = New Search_FrmNew()
        Search.RtnControl = Pctrl
        ' The search is seeded and keyed on AC_NM, the party column, rather than on the first
        ' column JM_DES.
        Search.SearchData(sQuery, "AC_NM", "AC_NM", Pctrl.Text, 2, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists products with stock for the current branch, rates and rack. m_Sysc.Partno chooses
    ''' between a name-first layout and a part-number-first layout.
    ''' </summary>
    Public Sub m_srchpromas(ByVal Pctrl As System.Windows.Forms.Control, Optional ByVal Qr As String = "")
        Dim sQuery As String
        Dim sColT() As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew
        ' The form is created before the query so that its Width can be set further down.
        Search = New Search_FrmNew()
        ' ReDim gives nine slots, indexed 0 to 8. Both layouts fill seven of them, indexed 0 to 6.
        ReDim sColT(8)
        ' The branch test sits in the ON clause of the LEFT JOIN. A product with no VIEWBRSTOCK
        ' row for branch m_Branchid is still listed, and ISNULL shows 0 for its stock. Putting
        ' VST_BRID in a WHERE would drop it. TOP 200 caps the rows returned.
        sQuery = "SELECT TOP 200 max(pm_nm) pm_nm ,MAX(ISNULL(VST_QTY,0)) Stock,max(str(pm_srt,9,2)) pm_srt,max(str(pm_crt,9,2)) pm_crt,max(VBK_RACKNO) RACK,max(pm_barcode) pm_barcode, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN VIEWBRSTOCK ON (PM_ID=VST_PMID AND VST_BRID=" & m_Branchid & ")  "
        ' With Partno 1 the same columns are selected, but pm_barcode comes first. The SELECT,
        ' sHead, sColT and the search column must all follow this order.
        If (m_Sysc.Partno = 1) Then
            sQuery = "SELECT TOP 200 max(pm_barcode) pm_barcode,max(pm_nm) pm_nm ,MAX(ISNULL(VST_QTY,0)) Stock,max(str(pm_srt,9,2)) pm_srt,max(str(pm_crt,9,2)) pm_crt,max(VBK_RACKNO) RACK, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN VIEWBRSTOCK ON (PM_ID=VST_PMID AND VST_BRID=" & m_Branchid & ")  "
        End If
        ' Qr is added with " where " after the join, so it filters the joined rows.
        If Len(Trim(Qr)) <> 0 Then sQuery = sQuery & " where " & Qr
        Search.RtnControl = Pctrl
        ' The form is widened to the main form's width to fit the seven padded header titles.
        Search.Width = My.Forms.Mainform.Width
        If (m_Sysc.Partno = 1) Then
            sHead = "Part No                        |Name                                 |Stock            |Se.Rate   |C.Price     |Rack         |Code        "

            sColT(0) = "pm_barcode"
            sColT(1) = "pm_nm"
            sColT(2) = "Stock"
            sColT(3) = "pm_srt"
            sColT(4) = "pm_crt"
            sColT(5) = "RACK"
            sColT(6) = "pm_cod"
            ' In the part-number layout the search is keyed and seeded on pm_barcode, and the
            ' final integer is 2. The name layout below uses pm_nm and 0. Both pass "pm_cod" where
            ' most calls pass "N".
            Search.SearchData(sQuery, "pm_barcode", "pm_barcode", Pctrl.Text, 6, sHead, sColT, "D", "pm_cod", 2)
        Else
            sHead = "Name                                 |Stock            |Se.Rate   |C.Price     |Rack         |Part No                        |Code        "

            sColT(0) = "pm_nm"
            sColT(1) = "Stock"
            sColT(2) = "pm_srt"
            sColT(3) = "pm_crt"
            sColT(4) = "RACK"
            sColT(5) = "pm_barcode"
            sColT(6) = "pm_cod"
            Search.SearchData(sQuery, "pm_nm", "pm_nm", Pctrl.Text, 6, sHead, sColT, "D", "pm_cod", 0)
        End If
        Search.ShowDialog()
    End Sub

    ''' <summary>
    ''' Lists trcthead vouchers with bill number, supplier and a computed amount. The LEFT JOIN
    ''' keeps vouchers that have no matching supplier code.
    ''' </summary>
    Public Sub m_srchtgrn(ByVal Pctrl As System.Windows.Forms.Control, Optional ByVal Qr As String = "")
        Dim sQuery As String
        Dim sColT(4) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew
        ' The amount is trh_tot+trh_taxamt-trh_disamt+trh_coi, formatted by str(...,12,2). For
        ' example, 100 + 18 - 5 + 2 gives 115, shown as "      115.00".
        sQuery = "SELECT trh_vn ,trh_rn,AC_nm,str(trh_tot+trh_taxamt-trh_disamt+trh_coi,12,2) trh_tot FROM trcthead with (nolock) LEFT JOIN ACMAS with (nolock) ON TRH_SUP=AC_COD"
        ' When m_ShowCost is 0, the literal '****' replaces the amount. The alias trh_tot stays,
        ' so the four columns and sColT(3) still line up.
        If m_ShowCost = 0 Then
            sQuery = "SELECT trh_vn ,trh_rn,AC_nm,'****' trh_tot FROM trcthead with (nolock) LEFT JOIN ACMAS with (nolock) ON TRH_SUP=AC_COD"
        End If
        sHead = "Vou.No        |Billno             |Supplier                              |Amount     "

        sColT(0) = "trh_vn"
        sColT(1) = "trh_rn"
        sColT(2) = "ac_nm"
        sColT(3) = "trh_tot"
        ' Qr is appended with " where " after the join's ON clause and filters the joined rows.
        If Len(Trim(Qr)) <> 0 Then sQuery = sQuery & " where " & Qr
        Search = New Search_FrmNew()
        Search.RtnControl = Pctrl
        ' The search is keyed on trh_vn. The integer argument is 0 here, although four columns are
        ' listed.
        Search.SearchData(sQuery, "trh_vn", "trh_vn", Pctrl.Text, 0, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Does the same as m_srchtgrn, over tprethead instead of trcthead. The same m_ShowCost masking
    ''' and Qr rules apply.
    ''' </summary>
    Public Sub m_srchtPRET(ByVal Pctrl As System.Windows.Forms.Control, Optional ByVal Qr As String = "")
        Dim sQuery As String
        Dim sColT(4) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew
        sQuery = "SELECT trh_vn ,trh_rn,AC_nm,str(trh_tot+trh_taxamt-trh_disamt+trh_coi,12,2) trh_tot FROM tprethead with (nolock) LEFT JOIN ACMAS with (nolock) ON TRH_SUP=AC_COD"
        If m_ShowCost = 0 Then
            sQuery = "SELECT trh_vn ,trh_rn,AC_nm,'****' trh_tot FROM tPREThead with (nolock) LEFT JOIN ACMAS with (nolock) ON TRH_SUP=AC_COD"
        End If
        sHead = "Vou.No        |Billno             |Supplier                              |Amount     "

        sColT(0) = "trh_vn"
        sColT(1) = "trh_rn"
        sColT(2) = "ac_nm"
        sColT(3) = "trh_tot"
        If Len(Trim(Qr)) <> 0 Then sQuery = sQuery & " where " & Qr
        Search = New Search_FrmNew()
        Search.RtnControl = Pctrl
        Search.SearchData(sQuery, "trh_vn", "trh_vn", Pctrl.Text, 0, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists loyaltytype names and ids.
    ''' </summary>
    Public Sub m_srchLoyaltyTyp(ByVal Pctrl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT lt_nm,lt_id FROM loyaltytype with (nolock) "
        sHead = "Name                                 |Code        "

        sColT(0) = "lt_nm"
        sColT(1) = "lt_id"
        Search = New Search_FrmNew()
        Search.RtnControl = Pctrl
        Search.SearchData(sQuery, "lt_nm", "lt_nm", Pctrl.Text, 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists loyaltymas names, mobile numbers and codes, keyed on lm_nm.
    ''' </summary>
    Public Sub m_srchLoyaltymas(ByVal Pctrl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(3) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT lm_nm,lm_mobile,lm_cod FROM loyaltymas with (nolock) "
        sHead = "Name                                 |Mobile              |Code        "

        sColT(0) = "lm_nm"
        sColT(1) = "lm_mobile"
        sColT(2) = "lm_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Pctrl
        Search.SearchData(sQuery, "lm_nm", "lm_nm", Pctrl.Text, 2, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub

    ''' <summary>
    ''' Selects six agent columns, with AG_ad3 placed ahead of AG_ad1 and AG_ad2. sColT mirrors that
    ''' order, and the integer argument is 5.
    ''' </summary>
    Public Sub M_SrchAgent(ByVal Ctl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(6) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew
        sQuery = "SELECT AG_nm,AG_ad3,AG_ad1,AG_ad2,AG_mob,AG_cod FROM AGENTMAS with (nolock)  "
        sHead = "Agent                                    |Code        "
        sColT(0) = "ag_nm"
        sColT(1) = "ag_ad3"
        sColT(2) = "ag_ad1"
        sColT(3) = "ag_ad2"
        sColT(4) = "ag_mob"
        sColT(5) = "ag_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "ag_nm", "ag_nm", Trim(Ctl.Text), 5, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub

    ''' <summary>
    ''' When Opt is 999, every executive is listed. Any other value filters on ex_typ; for example,
    ''' Opt 2 appends "where ex_typ=2". Opt is an Integer concatenated without quotes.
    ''' </summary>
    Public Sub m_SrchExemas(ByVal Ctl As System.Windows.Forms.Control, ByVal Opt As Integer)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        If Opt <> 999 Then
            sQuery = "SELECT ex_nm as Executive,ex_cod as Code FROM executivemas with (nolock) where ex_typ=" & Opt
        Else
            sQuery = "SELECT ex_nm as Executive,ex_cod as Code FROM executivemas with (nolock)  "
        End If


        sHead = "Name                                 |Code        "

        sColT(0) = "ex_nm"
        sColT(1) = "ex_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "ex_nm", "ex_nm", Trim(Ctl.Text), 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists commas companies by name and code.
    ''' </summary>
    Public Sub m_SrchCommas(ByVal Ctl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT cm_nm,cm_cod FROM commas with (nolock)  "
        sHead = "Company                                 |Code"
        sColT(0) = "cm_nm"
        sColT(1) = "cm_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "cm_nm", "cm_nm", Trim(Ctl.Text), 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()

    End Sub
    ''' <summary>
    ''' Lists insmas names and codes under a "Company" header.
    ''' </summary>
    Public Sub m_SrchInsmas(ByVal Ctl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT is_nm,is_cod FROM insmas with (nolock)  "
        sHead = "Company                                 |Code"
        sColT(0) = "is_nm"
        sColT(1) = "is_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "is_nm", "is_nm", Trim(Ctl.Text), 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()

    End Sub
    ''' <summary>
    ''' The test isnull(st_sflg,0)=0 keeps vehstock rows whose flag is 0 or NULL. If sBranch is
    ''' blank or only spaces, rows from all branches are listed.
    ''' </summary>
    Public Sub m_SrchVstockBill(ByVal Ctl As System.Windows.Forms.Control, ByVal sBranch As String)
        Dim sQuery As String
        Dim sColT(3) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew
        If Len(Trim(sBranch)) = 0 Then
            sQuery = "SELECT st_Eng,st_chn,st_his FROM vehstock with (nolock) where isnull(st_sflg,0)=0 "
        Else
            ' Single quotes in sBranch are doubled so the value stays inside the SQL literal. For
            ' example, A'B becomes st_brcod='A''B'.
            sQuery = "SELECT st_Eng,st_chn,st_his FROM vehstock with (nolock) where isnull(st_sflg,0)=0 and st_brcod='" & Replace(Trim(sBranch), "'", "''") & "'"
        End If


        sHead = "Engine No.               |Chasis No.               |Hist No.           "
        sColT(0) = "st_eng"
        sColT(1) = "st_chn"
        sColT(2) = "st_his"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "st_eng", "st_eng", Trim(Ctl.Text), 2, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Has the same six-column shape as M_SrchAgent, over BrokerMAS with Br_ columns.
    ''' </summary>
    Public Sub M_SrchBroker(ByVal Ctl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(6) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew
        sQuery = "SELECT Br_nm,Br_ad3,Br_ad1,Br_ad2,Br_mob,Br_cod FROM BrokerMAS with (nolock)  "
        sHead = "Broker                                    |Code        "
        sColT(0) = "Br_nm"
        sColT(1) = "Br_ad3"
        sColT(2) = "Br_ad1"
        sColT(3) = "Br_ad2"
        sColT(4) = "Br_mob"
        sColT(5) = "Br_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "Br_nm", "Br_nm", Trim(Ctl.Text), 5, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists product names and codes from PROMAS. The SELECT aliases them as Name and Code.
    ''' </summary>
    Public Sub m_SrchSpMas(ByVal Ctl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew
        sQuery = "SELECT PM_Nm as Name,PM_COD as Code FROM PROMAS with (nolock)  "
        sHead = "Name                                    |Code             "
        sColT(0) = "pm_nm"
        sColT(1) = "pm_Cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "pm_nm", "pm_nm", Trim(Ctl.Text), 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists txmas descriptions, percentages and codes, keyed on tx_nm.
    ''' </summary>
    Public Sub M_SrchTx(ByVal Ctl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(3) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew
        sQuery = "SELECT tx_nm,tx_per,tx_cod FROM txmas with (nolock)  "
        sHead = "Description                     |Percentage|Code        "
        sColT(0) = "tx_nm"
        sColT(1) = "tx_per"
        sColT(2) = "tx_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "tx_nm", "tx_nm", Trim(Ctl.Text), 2, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists vehmas names and codes.
    ''' </summary>
    Public Sub m_SrchVehMas(ByVal Ctl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew
        sQuery = "SELECT v_Nm as Name,v_cod as Code FROM vehmas with (nolock)  "
        sHead = "Vehicle                                 |Code         "
        sColT(0) = "v_nm"
        sColT(1) = "v_Cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "v_nm", "v_nm", Trim(Ctl.Text), 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists vehmod names and codes.
    ''' </summary>
    Public Sub m_SrchVehMod(ByVal Ctl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew
        sQuery = "SELECT vm_Nm as Name,vm_cod as Code FROM vehmod with (nolock)  "
        sHead = "Vehicle                                 |Code"
        sColT(0) = "vm_nm"
        sColT(1) = "vm_Cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "vm_nm", "vm_nm", Trim(Ctl.Text), 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists groupmas names and codes.
    ''' </summary>
    Public Sub M_SrchGroup(ByVal Ctl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT gr_nm,gr_cod FROM groupmas with (nolock)  "
        sHead = "Name                                 |Code        "
        sColT(0) = "gr_nm"
        sColT(1) = "gr_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "gr_nm", "gr_nm", Trim(Ctl.Text), 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists currencymas names and codes.
    ''' </summary>
    Public Sub M_SrchCURRENCY(ByVal Ctl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT c_nm ,c_cod FROM currencymas with (nolock)  "
        sHead = "Name                                 |Code        "
        sColT(0) = "c_nm"
        sColT(1) = "c_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "c_nm", "c_nm", Trim(Ctl.Text), 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub

    ''' <summary>
    ''' Lists SY_CASHGRP and SY_CA from sysc. This is the only call here that passes two different
    ''' column names, SY_CASHGRP and SY_CA, in the two name slots of SearchData.
    ''' </summary>
    Public Sub M_Srchsetmas(ByVal Ctl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT SY_CASHGRP, SY_CA FROM sysc with (nolock) "
        sHead = "CashGroup                                 |Code        "
        sColT(0) = "SY_CASHGRP"
        sColT(1) = "SY_CA"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "SY_CASHGRP", "SY_CA", Trim(Ctl.Text), 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists vehcol names and codes. The SELECT aliases them as Area and Code.
    ''' </summary>
    Public Sub M_SrchVehCol(ByVal Ctl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew
        sQuery = "SELECT vc_nm as Area,Vc_cod as Code FROM vehcol with (nolock)  "
        sHead = "Name                                 |Code        "
        sColT(0) = "vc_nm"
        sColT(1) = "vc_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "vc_nm", "vc_nm", Trim(Ctl.Text), 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Has the same layout as M_SrchTx, read from ptxmas instead of txmas.
    ''' </summary>
    Public Sub m_PtxSrch(ByVal Pctrl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(3) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT tx_nm,tx_per,tx_cod FROM ptxmas with (nolock)  "
        sHead = "Description                     |Percentage|Code        "
        sColT(0) = "tx_nm"
        sColT(1) = "tx_per"
        sColT(2) = "tx_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Pctrl
        Search.SearchData(sQuery, "tx_nm", "tx_nm", Trim(Pctrl.Text), 2, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub

    ''' <summary>
    ''' Lists accounts by name, place and code. A non-blank Qr is appended with " where ".
    ''' </summary>
    Public Sub m_SrchAcmas(ByVal Pctrl As System.Windows.Forms.Control, Optional ByVal Qr As String = "")
        Dim sQuery As String
        Dim sColT(3) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew
        sQuery = "SELECT ac_nm,ac_pl,ac_cod FROM acmas with (nolock)  "
        If Len(Trim(Qr)) <> 0 Then sQuery = sQuery & " where " & Qr
        sHead = "Description                     |Place              |Code        "
        sColT(0) = "ac_nm"
        sColT(1) = "ac_pl"
        sColT(2) = "ac_cod"
        Search = New Search_FrmNew()
        Search.RtnControl = Pctrl
        Search.SearchData(sQuery, "ac_nm", "ac_nm", Trim(Pctrl.Text), 2, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists bank accounts linked through pdcset on pd_bnkid=ac_id, with pd_pdcincod as the code
    ''' column. The base query already has a where, so Qr is joined with " AND ".
    ''' </summary>
    Public Sub m_SrchPDCINSET(ByVal Pctrl As System.Windows.Forms.Control, Optional ByVal Qr As String = "")
        Dim sQuery As String
        Dim sColT(3) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew
        sQuery = "SELECT ac_nm,ac_pl,pd_pdcincod FROM acmas with (nolock),pdcset with (nolock) where pd_bnkid=ac_id  "
        If Len(Trim(Qr)) <> 0 Then sQuery = sQuery & " AND " & Qr
        sHead = "Description                     |Place              |Code        "
        sColT(0) = "ac_nm"
        sColT(1) = "ac_pl"
        sColT(2) = "pd_pdcincod"
        Search = New Search_FrmNew()
        Search.RtnControl = Pctrl
        Search.SearchData(sQuery, "ac_nm", "ac_nm", Trim(Pctrl.Text), 2, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Matches m_SrchPDCINSET but shows pd_pdcoutcod as the code column.
    ''' </summary>
    Public Sub m_SrchPDCOUTSET(ByVal Pctrl As System.Windows.Forms.Control, Optional ByVal Qr As String = "")
        Dim sQuery As String
        Dim sColT(3) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew
        sQuery = "SELECT ac_nm,ac_pl,pd_pdcoutcod FROM acmas with (nolock),pdcset with (nolock) where pd_bnkid=ac_id  "
        If Len(Trim(Qr)) <> 0 Then sQuery = sQuery & " AND " & Qr
        sHead = "Description                     |Place              |Code        "
        sColT(0) = "ac_nm"
        sColT(1) = "ac_pl"
        sColT(2) = "pd_pdcoutcod"
        Search = New Search_FrmNew()
        Search.RtnControl = Pctrl
        Search.SearchData(sQuery, "ac_nm", "ac_nm", Trim(Pctrl.Text), 2, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists profit names and codes. SearchData receives the spelling "pr_NM", while the SELECT and
    ''' sColT use PR_NM.
    ''' </summary>
    Public Sub m_SrchPROFIT(ByVal Ctl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT PR_NM,PR_COD  FROM profit with (nolock)  "
        sHead = "PROFIT                   |Code"
        sColT(0) = "PR_NM"
        sColT(1) = "PR_COD"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "pr_NM", "pr_NM", Trim(Ctl.Text), 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub

    ''' <summary>
    ''' Lists NARM names and codes.
    ''' </summary>
    Public Sub m_SrchNARM(ByVal Ctl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT NM_NM,NM_COD  FROM NARM with (nolock)  "
        sHead = "NARM                   |Code"
        sColT(0) = "NM_NM"
        sColT(1) = "NM_COD"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "NM_NM", "NM_NM", Trim(Ctl.Text), 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Selects only NM_NM, so a single header title is given and the integer argument is 0.
    ''' sColT(1) has two slots and uses one.
    ''' </summary>
    Public Sub m_SrchNARMdes(ByVal Ctl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(1) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT NM_NM  FROM NARM with (nolock)  "
        sHead = "NAME                    "
        sColT(0) = "NM_NM"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "NM_NM", "NM_NM", Trim(Ctl.Text), 0, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists BANK names and codes, with the same two-column shape as the other master searches.
    ''' </summary>
    Public Sub m_SrchBANK(ByVal Ctl As System.Windows.Forms.Control)
        Dim sQuery As String
        Dim sColT(2) As String
        Dim sHead As String
        Dim sTitle As String
        Dim Search As Search_FrmNew

        sQuery = "SELECT B_NM,B_COD  FROM BANK with (nolock)  "
        sHead = "BANK                   |Code"
        sColT(0) = "B_NM"
        sColT(1) = "B_COD"
        Search = New Search_FrmNew()
        Search.RtnControl = Ctl
        Search.SearchData(sQuery, "B_NM", "B_NM", Trim(Ctl.Text), 1, sHead, sColT, "D", "N", 0)
        Search.ShowDialog()
    End Sub
End Module
End Namespace
