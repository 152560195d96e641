' Drives the product grid of a rent and return entry form: keys and validation fill each grid row
' from product lookups, and the collected rows are serialized with the header fields when a record
' is built. KtFlex1's column layout is set in ClearFlex, and KtValidate, SetGrid and the key
' handler all read and write cells by those fixed column indexes. Save runs in order: SaveData
' sets the grid Tag and totals, then Setdata recalculates, SetGrid copies filled rows into SpDt,
' and the XML of SpDt goes into Rentdata with the header fields. TxtPc, Qty, ProData and LblError
' act as shared scratch state between these handlers.
Imports System.Data.SqlClient
Imports System.Net.Sockets
Imports Newtonsoft.Json
Imports System.IO
Imports System.Threading.Thread
Imports Microsoft.Win32
Imports QRCoder

Namespace allaNia
Partial Public Class RentReturn
    Inherits System.Windows.Forms.Form

    Private Sub KtFlex1_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim I As Double
        With KtFlex1
            I = .Row
            If e.keyCode = Keys.Control And e.keyCode = Keys.F1 Then
                If Val(LblNet.Text) <> 0 Then
                    Call BtnPrint_Click(Me, Nothing)
                    Exit Sub
                End If
            End If
            If e.keyCode = Keys.Delete Then
                ' Adding 256 to the style makes the second button, Cancel, the default, so an
                ' accidental Enter keeps the row.
                If MsgBox("Delete Row", MsgBoxStyle.Information + MsgBoxStyle.OkCancel + 256) = MsgBoxResult.Ok Then
                    ' When only the header and one data row exist, a blank row is added first so
                    ' the grid keeps an entry row. For example, with Rows = 2 and row 1 deleted,
                    ' Rows becomes 3, RemoveItem leaves 2, and the added blank row becomes row 1.
                    If .Rows = 2 Then
                        .Rows = .Rows + 1
                        .Row = .Rows - 1
                    End If
                    Call .RemoveItem(I)
                    If .Rows = 2 Then
                        ' The column is moved to 2 and back to 1 so the current cell ends on the
                        ' code column of the remaining row.
                        .Col = 2
                        .Col = 1
                        .Row = 1
                    ElseIf .Rows > .Row + 1 Then
                        .Row = .Row + 1
                    End If
                    ' Row 0 is the fixed header, so the cursor is kept on a data row.
                    If .Row = 0 Then .Row = 1
                    Call Calc_Total()
                End If
            ElseIf e.keyCode = Keys.F3 Then
                If .Col = 1 Then
                    LblError.Text = .CtlText
                    ' The cell text goes to the search through the label, and whatever the label
                    ' holds afterwards is written back to the code cell.
                    Call m_srchpromasBILL(LblError)
                    .CtlText = LblError.Text
                    .set_TextMatrix(.Row, .Col, LblError.Text)
                    .Refresh()
                    ' Len of the trimmed text acts as a Boolean here, so any non-empty result
                    ' counts as true and re-runs validation on the chosen code.
                    If Len(Trim(LblError.Text)) Then
                        Call KtFlex1_KtValidate(Me, Nothing)
                    Else
                        LblError.Text = ""
                    End If
                End If
            ElseIf e.keyCode = Keys.F8 Then
                ' F8 acts only on a row that already has a code.
                If Len(Trim(.get_TextMatrix(.Row, 1))) Then
                    If .Col = 4 Then
                        ' When the pack column is being edited, its current edit text is committed
                        ' as a number before it is read into Qty.
                        .set_TextMatrix(.Row, 4, Val(.CtlText))
                    End If
                    TxtPc.Text = RnullS(.get_TextMatrix(.Row, 1))
                    Qty = rnull(.get_TextMatrix(.Row, 4))
                Else
                End If
            Else
            End If
        End With
    End Sub

    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim PR_add As New DataTable
        With KtFlex1
            If .Col = 1 Then
                ' A single "." typed as the code ends entry and moves focus to the print button.
                If Trim(RnullS(.get_TextMatrix(.Row, 1))) = "." Then
                    BtnPrint.Focus()
                Else
                    ' The typed text is resolved as a barcode for this station and branch, and the
                    ' product master for the result is loaded into ProData.
                    TxtPc.Text = ProDataFn.GetBarcode(Trim(RnullS(.get_TextMatrix(.Row, 1))), Stid, Trim(txtBranch.Text), "")
                    ProDataFn.GetProMas(TxtPc.Text, ProData)
                    .CtlText = TxtPc.Text
                    If ProData.CPM_EXIST = False Then
                        LblError.Text = Trim(RnullS(.get_TextMatrix(.Row, 1)))
                        Call m_srchpromasBILL(LblError)
                        .CtlText = LblError.Text
                        .set_TextMatrix(.Row, 1, LblError.Text)
                        .Refresh()
                        ' When the search returns a code, Enter is sent so the grid validates the
                        ' cell again with it. Valid = False keeps the cursor in the cell in either
                        ' case.
                        If Len(Trim(LblError.Text)) Then SendKeys.Send("{enter}")
                        LblError.Text = ""
                        .Valid = False
                    Else
                        .set_TextMatrix(.Row, 1, TxtPc.Text)
                        .Refresh()
                        .set_TextMatrix(.Row, 2, ProData.CPM_NM)
                        .set_TextMatrix(.Row, 13, ProData.CPM_ID)
                        ' Column 12 holds the code last validated on this row. Pack, tax% and the
                        ' hidden pack copy in column 14 are reset from the product master only
                        ' when the code has changed, so re-validating the same code keeps values
                        ' edited on the row.
                        If Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1))) <> Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 12))) Then
                            .set_TextMatrix(.Row, 4, rnull(ProData.CPM_UN)) '' PackS
                            .set_TextMatrix(.Row, 6, TransformN(rnull(ProData.Cpm_Tps), 6, 2, True, "")) '' TaxPs
                            .set_TextMatrix(.Row, 14, rnull(ProData.CPM_UN)) '' PackS

                            .Refresh()
                        End If
                        .set_TextMatrix(.Row, 12, Trim(RnullS(TxtPc.Text)))
                        .set_TextMatrix(.Row, 8, Stid)
                        .set_TextMatrix(.Row, 9, ProData.CPm_Inv)

                        Qty = rnull(.get_TextMatrix(.Row, 3))
                    End If
                End If
            Else
                ' Edits in the columns after pack change the amounts, so totals are recalculated.
                If .Col > 4 Then Call Calc_Total()
                If .Col = 3 Then
                    TxtPc.Text = RnullS(.get_TextMatrix(.Row, 1))
                Else

                End If
            End If
        End With

    End Sub
    Private Sub ClearFlex()
        With KtFlex1
            .CellFontSize = 9
            ' Fixed rows are dropped before Rows is set to 0 and the grid is cleared, so the old
            ' header is wiped too. The grid is then rebuilt as one header row plus one blank entry
            ' row.
            .FixedRows = 0
            .BackColorFixed = 11303486
            .Rows = 0
            .Clear()
            .Rows = 2
            .FixedRows = 1
            .Cols = 17
            .set_ColWidth(0, 500)
            .set_ColWidth(1, 1500)
            .set_ColWidth(2, 6000)
            .set_ColWidth(3, 1200)
            ' A width of 0 hides a column while keeping its data. Pack, STID, INV and columns 11
            ' to 16 are hidden here, and tax% and tax amount are hidden further down.
            .set_ColWidth(4, 0)
            .set_ColWidth(5, 1200)
            .set_ColWidth(6, 1200)
            .set_ColWidth(7, 1200)
            .set_ColWidth(8, 0)
            .set_ColWidth(9, 0)
            .set_ColWidth(10, 1200)
            .set_ColWidth(11, 0)
            .set_ColWidth(12, 0)
            .set_ColWidth(13, 0)
            .set_ColWidth(14, 0)
            .set_ColWidth(15, 0)
            .set_ColWidth(16, 0)
            .set_TextMatrix(0, 0, "Sn")
            .set_TextMatrix(0, 1, "Code")
            .set_TextMatrix(0, 2, "Product                 ")
            .set_TextMatrix(0, 3, "Qty")
            .set_TextMatrix(0, 4, "PACK")
            .set_TextMatrix(0, 5, "Rate")
            .set_TextMatrix(0, 6, "Tax%")
            .set_TextMatrix(0, 7, "Amount")
            .set_TextMatrix(0, 8, "STID")
            .set_TextMatrix(0, 9, "INV")
            .set_TextMatrix(0, 10, "Tax Amount")
            .set_TextMatrix(0, 11, "Remark")
            .set_TextMatrix(0, 12, "Ocod")
            .set_TextMatrix(0, 13, "PMID")
            .set_TextMatrix(0, 14, "PMUN")
            .set_TextMatrix(0, 15, "STOCK")
            .set_TextMatrix(0, 16, "SPACK")
            .set_ColWidth(6, 0)
            .set_ColWidth(10, 0)
            .set_ColAlignment(1, 1)
            .set_ColAlignment(2, 1)
            .ValidChar = Valid_string
            ' SkipCol lists columns 0, 2, 4, 6, 7, 9 and 10. Of these, KtValidate fills product
            ' name, pack, tax% and INV itself.
            .SkipCol = "00,02,04,06,07,09,10"

            .Refresh()
            .ColFormat(1, Flexsg.sgFormat.General, 15, 0)

            ' Qty and rate use the quantity decimal places and tax% uses the general decimal
            ' places.
            .ColFormat(3, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
            .ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
            .ColFormat(6, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
            .ColFormat(11, Flexsg.sgFormat.General, 25, 0)
            Call Calc_Total()

            .Row = 1
            .Tag = ""
        End With
    End Sub
    Private Sub ClearItems()
        TxtPc.Text = ""
    End Sub
    Private Sub SaveData()
        ' The grid Tag is "Y" during a save and is reset to empty by ClearFlex.
        KtFlex1.Tag = "Y"
        Call Calc_Total()
        If Setdata() = False Then Exit Sub
    End Sub
    Private Sub SetGrid()

        SpDt = New DataTable
        SpDt.Clear()
        ' SpDt has 14 text columns that mirror grid columns 0 to 13. Columns 14 to 16, which hold
        ' pack copy, stock and spack, are not saved.
        SpDt.Columns.Add(New DataColumn("CRD_SNO", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("CRD_PMCOD", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("PM_NM", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("CRD_QTY", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("CRD_BUN", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("CRD_RATE", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("CRD_TAX", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("CRD_TOT", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("CRD_STID", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("CRD_INV", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("CRD_TAXAMT", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("CRD_DES", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("CRD_OCOD", GetType(System.String)))
        SpDt.Columns.Add(New DataColumn("CRD_PMID", GetType(System.String)))

        With KtFlex1
            For i As Integer = 1 To .Rows - 1
                ' Rows with a blank code are skipped, and the serial number is the grid row index.
                ' For example, if rows 1 and 3 are filled and row 2 is blank, the serial numbers
                ' are 1 and 3. Numeric columns pass through rnull and text columns through RnullS.
                If Len(Trim(RnullS(.get_TextMatrix(i, 1)))) Then
                    SpDt.Rows.Add(i, RnullS(.get_TextMatrix(i, 1)), RnullS(.get_TextMatrix(i, 2)), rnull(.get_TextMatrix(i, 3)), rnull(.get_TextMatrix(i, 4)), rnull(.get_TextMatrix(i, 5)), rnull(.get_TextMatrix(i, 6)), rnull(.get_TextMatrix(i, 7)), rnull(.get_TextMatrix(i, 8)), rnull(.get_TextMatrix(i, 9)), rnull(.get_TextMatrix(i, 10)), RnullS(.get_TextMatrix(i, 11)), RnullS(.get_TextMatrix(i, 12)), rnull(.get_TextMatrix(i, 13)))

                End If
            Next
        End With
    End Sub
    Private Function Setdata() As Boolean
        Dim sww As New StringWriter()

        Dim XDST_ArrDt As New DataTable
        Dim swct As New StringWriter()
        Dim ADST_ArrDt As New DataTable
        Dim swca As New StringWriter()
        Dim swcb As New StringWriter()
        ' Totals are recalculated before the rows are copied, so the amount column and Lbltot hold
        ' current values.
        Call Calc_Total()
        Call SetGrid()
        ' DataTable.WriteXml needs a table name and throws when none is set, so the name is
        ' assigned before writing.
        SpDt.TableName = "Table"
        SpDt.WriteXml(sww)

        Rentdata.CRH_ACCOD = Trim(TxtAccod.Text)
        ' Record ids come from control Tags through Val. ClearAll sets the order Tag to "", so a
        ' new entry gives CRH_ID 0.
        Rentdata.CRH_ACID = Val(TxtAccod.Tag)
        Rentdata.CRH_TYP = CmbRtyp.SelectedIndex
        Rentdata.CRH_LOCCOD = Trim(TxtLoc.Text)
        ' Val parses the number from the text and CInt rounds it half to even. For example, "12.6"
        ' becomes 13 and "12.5" becomes 12.
        Rentdata.CRH_DURATION = CInt(Val(TxtDuration.Text))
        Rentdata.CRH_ID = Val(txtorderno.Tag)
        Rentdata.CRH_LOCID = Val(TxtLoc.Tag)
        Rentdata.CRH_MOB = Trim(TxtMob.Text)
        Rentdata.CRH_NAME = Trim(TxtName.Text)
        Rentdata.CRH_NO = Trim(txtorderno.Text)
        Rentdata.CRH_AD1 = Trim(TxtShip1.Text)
        Rentdata.CRH_AD2 = Trim(TxtShip2.Text)
        Rentdata.CRH_AD3 = Trim(TxtShip3.Text)
        Rentdata.CRH_ADV = Val(TxtAdvance.Text)
        Rentdata.CRH_BRCOD = Trim(txtBranch.Text)

        Rentdata.CRH_BRID = Val(txtBranch.Tag)
        ' Formatting to minutes before CDate drops the seconds. For example, 10:15:42 is stored as
        ' 10:15.
        Rentdata.CRH_DT = CDate(Format(DtpBdt.Value, "yyyy-MM-dd HH:mm"))
        Rentdata.CRH_ORDDET = sww.ToString()

        Rentdata.CRH_TOT = Val(Lbltot.Text)
        Rentdata.CRH_TAXAMT = 0


        ' Setdata returns True once Rentdata is filled, so SaveData continues past its check.
        Return True
    End Function
#Region "END BILLING"

    Private Sub ClearAll()
        TxtAccod.Text = ""
        LblAccod.Text = ""
        ' Setting SelectedIndex to 0 needs at least one item in the combo.
        CmbRtyp.SelectedIndex = 0
        ChangedRate = 0
        DtpBdt.Value = Date.Now
        Hfil = "" : LblPack1.Text = "" : ICardno = ""
        txtorderno.Tag = "" : TxtName.Text = "" : TxtShip1.Text = "" : TxtShip2.Text = "" : TxtShip3.Text = "" : TxtAdvance.Text = "" : LblNet.Text = "" : Lbltot.Text = "" : TxtDuration.Text = ""
        TxtMob.Text = "" : TxtLoc.Text = "" : LblLoc.Text = "" : TxtName.Text = ""
        CmbRtyp.SelectedIndex = 0
        ' ClearFlex rebuilds the grid and recalculates totals, which leaves the total labels
        ' matching the emptied grid.
        ClearFlex()
    End Sub
#End Region

    Private Sub Billing_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Normal
    End Sub


    Private Sub SpRct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            ' Each Mid pads the text with spaces and then cuts it to exactly 20 characters, so the
            ' pole display gets two 20-character lines.
            PoleDisplay(Mid("       COUNTER" + StrDup(20, " "), 1, 20) + Mid("       CLOSED" + StrDup(20, " "), 1, 20), 0)
            ' Validation is turned off so that a cell failing validation cannot block the
            ' confirmed close.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable

            e.Cancel = False

            My.Forms.Mainform.ToolStripStatusLabel1.Text = ""
        Else
            ' Cancelling the event keeps the form open. DefaultButton2 makes No the default
            ' answer.
            e.Cancel = True
        End If
    End Sub


End Class
End Namespace
