Imports System.Reflection
Imports allaNia

''' <summary>Small steps the voucher, book and statement tests share: a private field of a form read,
''' a grid cell typed and committed the way the KtFlex grid commits it, and a query through the
''' program's own client.</summary>
Friend Module Steps
    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    ''' <summary>Clicks a voucher's Save while the service cannot be reached.</summary>
    Sub SaveUnreachable(save As Button)
        Dim url = m_URL
        m_URL = "http://127.0.0.1:9/DBService.asmx"
        Try
            save.PerformClick()
        Finally
            m_URL = url
        End Try
    End Sub

    ''' <summary>A form's private field.</summary>
    Function Field(target As Object, name As String) As Object
        Return target.GetType().GetField(name, Flags).GetValue(target)
    End Function

    ''' <summary>Types text into cell (row, col) of a KtFlex grid and presses Enter, as a user does:
    ''' the grid's view takes the focus and the cursor goes to the cell (as a click does), a row not there yet
    ''' is reached by Enter from the last cell, the cell's editor takes the text, and Enter goes through
    ''' the editor's own key handling, which commits the edit (KtValidate) and moves on (RowColChange).
    ''' Only the handlers the form joins to the grid's events run.</summary>
    Sub Cell(grid As AxProject1.AxKtFlex, row As Integer, col As Integer, text As String)
        Dim view = grid.Controls.OfType(Of DataGridView)().First()
        If Not grid.ContainsFocus Then view.Focus()
        For i = 1 To 10
            If grid.Rows > row Then Exit For
            grid.Row = grid.Rows - 1
            grid.Col = grid.Cols - 1
            Key(view, Keys.Enter)
        Next
        grid.Row = row
        grid.Col = col
        grid.Edit = True
        Dim editor = grid.Controls.OfType(Of TextBox)().First()
        editor.Text = text
        Key(editor, Keys.Enter)
    End Sub

    ''' <summary>Rows of a select run by the stand-in through the program's client.</summary>
    Function Q(sql As String) As DataTable
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        Return Srv.fvGetAQUERY(m_Constring, sql, "", "").Tables(0)
    End Function

    ''' <summary>The Mainform after logging in as ADMIN, every other child window closed.</summary>
    Function Admin() As Mainform
        Dim m = Ui.Login("ADMIN", "admin")
        For Each c In m.MdiChildren.ToList()
            c.Close()
        Next
        Return m
    End Function

    ''' <summary>Posts a journal voucher (type 05) through the program's ClassJVFn, as Journalvoucher's
    ''' save writes it: lines are (code, debit, credit) triples. Returns its number.</summary>
    Function PostJv(dt As Date, nar As String, ParamArray lines() As Object) As Double
        Return SaveJv(0, dt, nar, lines)
    End Function

    Function SaveJv(vn As Double, dt As Date, nar As String, lines() As Object) As Double
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        Dim Fn As New ClassJVFn
        Dim t As New DataTable("Table")
        For Each c In {"le_sn", "le_cod", "ac_nm", "le_rn", "le_DRamt", "le_CRamt", "le_rem"}
            t.Columns.Add(c, GetType(String))
        Next
        t.Columns.Add("le_cdt", GetType(DateTime))
        For Each c In {"le_flg", "le_pc", "pr_nm", "ac_untyp", "le_rc", "le_acid", "le_prid"}
            t.Columns.Add(c, GetType(String))
        Next
        For i = 0 To lines.Length - 1 Step 3
            Dim Ac As New ClassAcmas
            Call New ClassAcmasFn().GetAcmas(CStr(lines(i)), Ac, Srv)
            t.Rows.Add(i \ 3 + 1, lines(i), Ac.Acnm, "", lines(i + 1), lines(i + 2), "", dt, "", "", "", Ac.AcUntyp, "", Ac.Acid, 0)
        Next
        Dim w As New IO.StringWriter
        t.WriteXml(w)
        Dim Br As New ClassBrmas
        Call New ClassBrmasFn().GetBrmas("HO", Br, Srv)
        If vn = 0 Then vn = Fn.Get_Vou(Srv)
        Dim Jv As New ClassJV With {.Brcod = "HO", .Brid = Br.Brid, .Nar = nar, .Ledt = Format(dt, "yyyy-MM-dd"), .Vouno = vn, .Det = w.ToString(),
                                    .editdata = If(Q("select le_vn from ledger where le_vtyp='05' and le_vn=" & vn).Rows.Count > 0, 1, 0)}
        Fn.AddJv(Jv, Jv.Det, Srv)
        Return vn
    End Function
    ''' <summary>An account of the tests' own (made once through the program's ClassAcmasFn).</summary>
    Sub Account(code As String, name As String, group As String)
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        Dim Fn As New ClassAcmasFn
        Dim Ac As New ClassAcmas
        Fn.GetAcmas(code, Ac, Srv)
        If Ac.AcExists Then Return
        ' Kind, main group and group id as the Account Master fills them in for the seed's groups:
        ' the group's code for a bank, cash, purchase, sales, debtors or creditors group, and the
        ' capital or current group it stands under.
        Dim g = Q("select gr_id, gr_und from groupmas where gr_cod='" & group & "'").Rows(0)
        Dim up = Convert.ToString(g("gr_und")).Trim()
        Dim kind = If({"BA", "CA", "PU", "SA", "SD", "SC"}.Contains(group), group, "")
        Dim main = If({"CAP", "CUA", "CUL"}.Contains(group), group, If({"CAP", "CUA", "CUL"}.Contains(up), up, ""))
        Fn.AddAcmas(New ClassAcmas With {.Accod = code, .Acnm = name, .AcGc = group, .Acgrid = CDbl(g("gr_id")), .AcUntyp = kind, .AcMainGc = main, .Adad1 = "TEST"}, Srv)
    End Sub
    ''' <summary>A table as text, for a failing assertion's message.</summary>
    Function Dump(t As DataTable) As String
        If t Is Nothing Then Return "(no table)"
        Dim lines As New List(Of String) From {String.Join(" | ", t.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName))}
        For Each r As DataRow In t.Rows
            lines.Add(String.Join(" | ", r.ItemArray.Select(Function(v) Convert.ToString(v))))
        Next
        Return String.Join(Environment.NewLine, lines)
    End Function
    ''' <summary>Posts a cash receipt (type 01) through the program's ClassRctVouFn, as ReceiptVoucher's
    ''' save writes it: cash debited, the party credited. With pdcIn, a post-dated cheque received
    ''' (type PI) as PDCIn's save writes it, that account debited. Returns its number.</summary>
    Function PostReceipt(dt As Date, party As String, amount As Double, ref As String, Optional pdcIn As String = Nothing) As Double
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        Dim Fn As New ClassRctVouFn
        Dim t As New DataTable("Table")
        For Each c In {"le_sn", "le_cod", "ac_nm", "le_rn", "le_chdt", "le_amt", "le_rem"}
            t.Columns.Add(c, GetType(String))
        Next
        t.Columns.Add("le_cdt", GetType(DateTime))
        For Each c In {"le_flg", "le_pc", "pr_nm", "ac_untyp", "le_rc", "le_acid", "le_prid"}
            t.Columns.Add(c, GetType(String))
        Next
        Dim Ac As New ClassAcmas, Ca As New ClassAcmas, Br As New ClassBrmas
        Call New ClassAcmasFn().GetAcmas(party, Ac, Srv)
        Call New ClassAcmasFn().GetAcmas(If(pdcIn, "CASH"), Ca, Srv)
        Call New ClassBrmasFn().GetBrmas("HO", Br, Srv)
        t.Rows.Add(1, party, Ac.Acnm, ref, Format(dt, "yyyy-MM-dd"), amount, "", dt, "", "", "", Ac.AcUntyp, "", Ac.Acid, 0)
        Dim w As New IO.StringWriter
        t.WriteXml(w)
        Dim vn = If(pdcIn Is Nothing, Fn.Get_Vou(Srv), Fn.Get_PDCVou("PI", Srv))
        Dim R As New ClassRctVou With {.Accod = If(pdcIn, "CASH"), .Acid = Ca.Acid, .LeAmt = amount, .Remark = "", .editdata = 0, .LeCldt = Format(dt, "yyyy-MM-dd"), .Leflg = "",
                                       .Brcod = "HO", .Brid = Br.Brid, .Nar = "T2 RECEIPT", .Ledt = dt, .Lern = ref, .Lechdt = Format(dt, "yyyy-MM-dd"),
                                       .Leopc = party, .Opcid = Ac.Acid.ToString(), .Vouno = vn, .Det = w.ToString(), .Rc = ""}
        If pdcIn Is Nothing Then Fn.AddRctVou(R, R.Det, Srv) Else Fn.AddPDCINVou(R, R.Det, Srv)
        Return vn
    End Function
End Module
