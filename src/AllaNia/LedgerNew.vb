' Shows the ledger of one account in a DevExpress grid. The user sets an account code, branch,
' business unit, date range and a saved column layout, and Load_Details fetches the rows from the
' web service into M_Dt, binds them to GridView1 and applies the chosen layout unless it is
' "Z-Default Format". Crow follows the focused row. Enter on a row opens the voucher form for its
' s_vtyp code through the shared m_Gvouno, and F4 opens ModelCOLTRA for SC and SD rows.
' CustomColumnDisplayText builds GrpString, which Btnsave stores with the layout. Print, export
' and mail all write out the same grid.
Imports System.Drawing.Printing
Imports System.Web.Services.Protocols
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports System.Text.RegularExpressions
Namespace allaNia
Public Class LedgerNew
    ''' <summary>
    ''' Web service client used to read saved layouts. Its Url is set to m_URL just before use, both
    ''' in Load_Details and in BtnMail_Click.
    ''' </summary>
    Dim Srv As New allaNia.DBService.DBService
    ''' <summary>
    ''' Sum of the RF_WIDTH values of the saved layout that is applied. It stays 0 under "Z-Default
    ''' Format". GridView1_PrintInitialize uses it to choose the page orientation.
    ''' </summary>
    Dim Twidth As Integer
    ''' <summary>
    ''' GrpString holds "|name-index" entries maintained by GridView1_CustomColumnDisplayText, and
    ''' Btnsave_Click passes it to UPDATE_REPORTFORMAT.
    ''' </summary>
    Dim GrpString, Ungrpstring As String
    Dim Csrdata As New ClassStockReport
    Dim Csrdatafn As New ClassStockReportfn
    Dim Unitdata As New ClassBranch
    Dim Unitdatafn As New ClassBranchFn
    Dim ListDt As New DataTable
    Dim ListString As String
    ''' <summary>
    ''' ExportTo checks Schflg first, then LedFlg, and exports GridView1 when both are False.
    ''' </summary>
    Dim Schflg, LedFlg As Boolean
    Dim Schcode, LedCode As String
    Dim Opt As String
    ''' <summary>
    ''' BrdataFn.GetBrmas fills Brdata, and callers then read BrExists, Brnm and Bunit from it.
    ''' </summary>
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Row handle of the focused grid row, kept up to date by GridView1_FocusedRowChanged and read
    ''' by the Enter and F4 key handlers.
    ''' </summary>
    Dim Crow As Integer
    ''' <summary>
    ''' First table of the ledger dataset. It is the grid's data source and is also passed to
    ''' UPDATE_REPORTFORMAT when a layout is saved.
    ''' </summary>
    Dim M_Dt As New DataTable
    Dim Tpay, Trct As Double
    Dim ProdDt As New DataTable
    ''' <summary>
    ''' Filled by AcdataFn.GetAcmas in TxtCode_Validating and Load_Details. BtnMail_Click reads
    ''' Admail from whichever account was looked up last.
    ''' </summary>
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    Dim Dtf, Dtt As Date
    Dim Opb As Double
    Dim Pdat As Date
    Dim Acname As String
    Dim LedDt As New DataTable
    Dim Clb, Zflg As Double
    Dim Ccol, Srow, Scol, Lrow, Lcol As Integer
    Dim Ldt As New DataTable
    ''' <summary>
    ''' Row handle to refocus after a reload. It is reset to 0 at load and set from Crow when Enter
    ''' opens a voucher, so the next Generate returns to that row.
    ''' </summary>
    Dim Mrow As Integer


    ''' <summary>
    ''' A row is shown only when at least one visible column holds non-blank text. Setting e.Handled
    ''' stops the grid from applying its own filter to that row, and negative list source rows are
    ''' left untouched.
    ''' </summary>
    Private Sub GridView1_CustomRowFilter(sender As Object, e As RowFilterEventArgs)
        Dim view1 As GridView = sender
        If e.ListSourceRow >= 0 Then
            Dim isVisible As Boolean = True
            Dim value As Object
            For Each col As GridColumn In view1.VisibleColumns
                value = view1.GetListSourceRowCellValue(e.ListSourceRow, col)
                If (value IsNot Nothing) AndAlso Not String.IsNullOrWhiteSpace(value.ToString()) Then
                    isVisible = False
                    Exit For
                End If
            Next col
            ' Example: a row whose visible cells are Nothing and "   " keeps isVisible True, so
            ' e.Visible becomes False and the row is hidden.
            e.Visible = Not isVisible
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' At load this start date is replaced by m_Sysc.AcStartDate whenever no account code is
    ''' already filled in.
    ''' </summary>
    Public Sub Clearall()
        MskDtf.Value = Date.Today
    End Sub
    Private Sub GridView1_CustomFilterDisplayText(sender As Object, e As DevExpress.XtraEditors.Controls.ConvertEditValueEventArgs) Handles GridView1.CustomFilterDisplayText

    End Sub

    ''' <summary>
    ''' BtnPrint.Tag works as a toggle. A call that finds the tag not "Y" sets the margins and
    ''' orientation and then sets the tag to "Y". The next call clears the tag and returns without
    ''' touching the page, unless BtnMail.Tag is "Y", in which case the settings are applied again.
    ''' </summary>
    Private Sub GridView1_PrintInitialize(sender As Object, e As DevExpress.XtraGrid.Views.Base.PrintInitializeEventArgs) Handles GridView1.PrintInitialize
        Dim pr As PrintingSystemBase = CType(e.PrintingSystem, PrintingSystemBase)
        If (Me.BtnPrint.Tag = "Y") And BtnMail.Tag <> "Y" Then
            Me.BtnPrint.Tag = ""
            Exit Sub
        End If

        pr.PageSettings.TopMargin = 8
        pr.PageSettings.BottomMargin = 8 'increase or decrease value according to your need 
        pr.PageSettings.LeftMargin = 8
        pr.PageSettings.RightMargin = 8
        ' Pages print landscape by default, and portrait only when a saved layout gave a nonzero
        ' total width below 700. For example, widths 200 + 80 + 150 = 430 give portrait, while the
        ' default format leaves Twidth at 0 and stays landscape.
        pr.PageSettings.Landscape = True
        If Twidth <> 0 Then
            If Twidth < 700 Then pr.PageSettings.Landscape = False
        End If
        BtnPrint.Tag = "Y"

    End Sub

    Private Sub StockStatement_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Form-level key handling. Enter moves on like Tab, except on a Button or a DataGridView. F3
    ''' opens the grid's find panel unless TxtCode has focus, because TxtCode has its own F3 search.
    ''' </summary>
    Private Sub BatchStock_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Keys.F3 Then
            If TxtCode.Focused <> True Then
                GridView1.ShowFindPanel()
            End If
        ElseIf e.KeyCode = Keys.F4 Then
            ' F4 works only on rows whose UNTYP is SC or SD. It fills ModelCOLTRA's fields from
            ' the focused row Crow and shows it modally, so the ledger waits until it closes.
            If (Trim(RnullS(GridView1.GetRowCellValue(Crow, "UNTYP"))) = "SC" Or Trim(RnullS(GridView1.GetRowCellValue(Crow, "UNTYP"))) = "SD") Then
                ModelCOLTRA.TxtCode.Text = Trim(RnullS(GridView1.GetRowCellValue(Crow, "RefNo")))
                ModelCOLTRA.LblCustomer.Text = Trim(RnullS(GridView1.GetRowCellValue(Crow, "Achead")))
                ' The ledger's own account code travels to the dialog in TxtCode.Tag, separate
                ' from the row's RefNo.
                ModelCOLTRA.TxtCode.Tag = Trim(TxtCode.Text)
                ' Bill amount is Debit plus Credit of the row, formatted by TransformN with width
                ' 12 and m_IDecpos decimals. For example, Debit 0 and Credit 1500 show as 1500
                ' with m_IDecpos decimal places.
                ModelCOLTRA.LblBillamt.Text = Trim(TransformN(rnull(GridView1.GetRowCellValue(Crow, "Debit")) + rnull(GridView1.GetRowCellValue(Crow, "Credit")), 12, m_IDecpos, True, ""))
                ' Characters 7 to 10, 4 to 5 and 1 to 2 of the Date text are rejoined with "/", so
                ' text laid out as dd/MM/yyyy becomes yyyy/MM/dd.
                ModelCOLTRA.LblDt.Text = Mid(Trim(RnullS(GridView1.GetRowCellValue(Crow, "Date"))), 7, 4) & "/" & Mid(Trim(RnullS(GridView1.GetRowCellValue(Crow, "Date"))), 4, 2) & "/" & Mid(Trim(RnullS(GridView1.GetRowCellValue(Crow, "Date"))), 1, 2)
                ModelCOLTRA.LblUntyp.Text = Trim(RnullS(GridView1.GetRowCellValue(Crow, "UNTYP")))
                ModelCOLTRA.LblVouno.Text = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                ModelCOLTRA.Lblvtyp.Text = Trim(RnullS(GridView1.GetRowCellValue(Crow, "s_vtyp")))
                ModelCOLTRA.Lbldramt.Text = rnull(GridView1.GetRowCellValue(Crow, "Debit"))
                ModelCOLTRA.LblCramt.Text = rnull(GridView1.GetRowCellValue(Crow, "Credit"))
                ModelCOLTRA.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the report format list for "LEDGER". Any error is swallowed, so the list can end up
    ''' partial, but "Z-Default Format" is still added and selected.
    ''' </summary>
    Private Sub Get_report()
        Try
            Dim TDs As New DataSet
            Dim Drow As DataRow
            Me.CmbRpt.Items.Clear()
            TDs = GET_REPORTFORMAT("LEDGER", "")
            For Each Drow In TDs.Tables(0).Rows
                Me.CmbRpt.Items.Add(Trim(RnullS(Drow("RF_NAME"))))
            Next
            Me.CmbRpt.Items.Add("Z-Default Format")
            ' Index 0 is the first saved format, or "Z-Default Format" when there are no saved
            ' formats, because the default is always appended last.
            Me.CmbRpt.SelectedIndex = 0
        Catch ex As Exception
            If Not Me.CmbRpt.Items.Contains("Z-Default Format") Then Me.CmbRpt.Items.Add("Z-Default Format")
            Me.CmbRpt.SelectedItem = "Z-Default Format"
        End Try
    End Sub

    Private Sub SalesJournal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With Me
            ' The form takes the screen's working area, and the panel and grid are sized from it
            ' with fixed margins.
            .Size = Screen.PrimaryScreen.WorkingArea.Size
        End With
        Me.Panel1.Width = Me.Width - 20
        Me.Panel1.Height = Me.Height - 150
        Me.GridControl1.Width = Me.Panel1.Width - 15
        Me.GridControl1.Height = Me.Panel1.Height - 50
        Me.CmbView.SelectedIndex = 0
        Mrow = 0
        Clearall()
        Me.txtBc.Text = m_DefaultBranch
        Me.LblBc.Text = ""
        ' DbService1 must point at m_URL before the branch and account lookups below and in the
        ' validators.
        Me.DbService1.Url = m_URL
        ' The date range is defaulted to the accounting start date through today only when no
        ' account code is pre-filled.
        If Len(Trim(Me.TxtCode.Text)) = 0 Then
            Me.txtBc.Text = m_DefaultBranch
            Me.LblBc.Text = ""
            Me.MskDtf.Text = m_Sysc.AcStartDate
            Me.MskDtt.Text = DateTime.Today
        End If
        ' Branch controls appear only under branch accounting. A non-blank m_BranchCode locks the
        ' field to that branch, and a non-blank m_UserBranch disables it entirely.
        If m_Sysc.BranchAccounting = True Then
            Me.LblBc.Visible = True
            Me.txtBc.Visible = True
            Me.lblbr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                Me.txtBc.ReadOnly = True
                Me.txtBc.Text = m_BranchCode
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBc.Enabled = False
            End If
        End If
        Me.TxtUnit.Text = m_unit
        ' Runs once at load to fill LblUnit for m_unit. It is called with fresh event arguments.
        TxtUnit_Validating(Me, New System.ComponentModel.CancelEventArgs())

        ' Fetches the branch name for whatever txtBc holds after the rules above. This runs even
        ' when branch accounting is off and the branch controls stay hidden.
        BrdataFn.GetBrmas(Me.txtBc.Text, Brdata, DbService1)
        Me.LblBc.Text = Brdata.Brnm
        Me.TxtCode.AutoCompleteMode = AutoCompleteMode.Suggest
        Me.TxtCode.AutoCompleteSource = AutoCompleteSource.CustomSource
        ' Account codes are suggested from the shared DataCollection as the user types.
        Me.TxtCode.AutoCompleteCustomSource = DataCollection
        Call Get_report()
    End Sub

    ''' <summary>
    ''' Builds the ledger grid. It clears the old columns, checks the lock and the account, fetches
    ''' the rows, binds them, formats and hides columns, groups them, applies a saved layout if one
    ''' is chosen and restores focus. Any exception ends the load silently, so the grid can be left
    ''' partly formatted.
    ''' </summary>
    Private Sub Load_Details()
        Try
            Me.GridView1.Columns.Clear()
            Me.SchView.Columns.Clear()
            Me.GridControl1.DataSource = Nothing
            Dim opb As Double
            Dim ptyp, pcode As String
            Dim n, m, PVtype As Integer
            Dim Thm, thmv As String
            Dim Tcol As Integer
            Dim Fno As Integer
            Dim slw, Salv, Aded, SlWo As Double
            n = 0
            ' The lock check runs only for users whose m_UserTyp is nonzero. A positive
            ' CheckLocked result ends the load without any message.
            If m_UserTyp <> 0 Then
                If DbService1.CheckLocked(m_Constring, Trim(Me.TxtCode.Text), m_LogedinUser) > 0 Then
                    Exit Sub
                End If
            End If
            ' Looking the account up again keeps Acdata, and so the mail address, in step with the
            ' code actually loaded. An unknown code leaves the grid empty.
            AcdataFn.GetAcmas(Me.TxtCode.Text, Acdata, DbService1)
            If Acdata.AcExists = False Then
                Exit Sub
            End If
            Me.LblAcnm.Text = Acdata.Acnm & " " & Acdata.Acpl
            Dim Pds As New DataSet
            Dim readfromfile As Boolean
            Dim Mcode As String
            Mcode = ""
            Dim Readfile As Boolean
            ' Dates go to the service as yyyy-MM-dd, and the account code is sent in two argument
            ' positions. A blank or non-numeric unit is sent as 0 through Val.
            Pds = DbService1.fvGetLEDGERUNITWISE(m_Constring, Format(Me.MskDtf.Value, "yyyy-MM-dd"), Format(Me.MskDtt.Value, "yyyy-MM-dd"), Me.txtBc.Text, Me.TxtCode.Text, Me.TxtCode.Text, "C", Val(Me.TxtUnit.Text))
            M_Dt = Pds.Tables(0)
            n = 0
            Me.GridView1.Columns.Clear()
            Me.GridControl1.MainView = Me.GridView1
            ' Binding creates one grid column per M_Dt column. Every column named below must exist
            ' in the table, or the lookup fails and the outer catch stops the load at that step.
            Me.GridControl1.DataSource = M_Dt
            Me.GridView1.Columns("Debit").DisplayFormat.FormatType = FormatType.Numeric
            Me.GridView1.Columns("Credit").DisplayFormat.FormatType = FormatType.Numeric
            ' For example, m_IDecpos 2 gives the format "N2", which shows two decimals with group
            ' separators.
            Me.GridView1.Columns("Debit").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            Me.GridView1.Columns("Credit").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))

            Me.GridView1.Columns("Debit").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            Me.GridView1.Columns("Debit").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            Me.GridView1.Columns("Credit").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            Me.GridView1.Columns("Credit").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            Me.GridView1.Columns("Balance").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            Me.GridView1.Columns("Balance").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

            Me.GridView1.Columns("Particulars").Width = 200
            Me.GridView1.Columns("ChequeNo").Caption = "Cheque/Ref.No"
            Me.GridView1.Columns("Date").Width = 80
            ' Internal columns are hidden and kept out of the customization form. Their values are
            ' still read by the Enter and F4 handlers and by the row style.
            Me.GridView1.Columns("s_flg").OptionsColumn.ShowInCustomizationForm = False
            Me.GridView1.Columns("s_flg").Visible = False

            Me.GridView1.Columns("s_slno").OptionsColumn.ShowInCustomizationForm = False
            Me.GridView1.Columns("s_slno").Visible = False

            Me.GridView1.Columns("s_vtyp").OptionsColumn.ShowInCustomizationForm = False
            Me.GridView1.Columns("s_vtyp").Visible = False

            Me.GridView1.Columns("s_vou").OptionsColumn.ShowInCustomizationForm = False
            Me.GridView1.Columns("s_vou").Visible = False


            Me.GridView1.Columns("UNTYP").OptionsColumn.ShowInCustomizationForm = False
            Me.GridView1.Columns("UNTYP").Visible = False
            Me.GridView1.Columns("Description").Visible = False
            Me.GridView1.Columns("Remark").Visible = False
            Me.GridView1.Columns("Narration").Visible = False

            ' Branch columns stay visible only when branch accounting is on and the branch field
            ' is blank.
            If m_Sysc.BranchAccounting = False Or Len(Trim(txtBc.Text)) <> 0 Then
                Me.GridView1.Columns("Branch").Visible = False
                Me.GridView1.Columns("BrCode").Visible = False
            End If
            Me.GridView1.Appearance.GroupFooter.ForeColor = Color.MidnightBlue
            Me.GridView1.OptionsPrint.PrintHeader = True
            ' Grouping by Achead has its own Try, so a table without that column still loads.
            Try
                Me.GridView1.Columns("Achead").GroupIndex = 0
            Catch ex As Exception
            End Try
            GridView1.OptionsView.ColumnAutoWidth = True
            Twidth = 0
            ' Saved layout path. Every table column is hidden first, and then only the fields
            ' listed in the format are shown, in the order the format returns them.
            If Trim(Me.CmbRpt.Text) <> "Z-Default Format" Then
                Me.GridView1.OptionsView.ColumnAutoWidth = False
                GridView1.ClearGrouping()
                For i = 0 To M_Dt.Columns.Count - 1
                    Me.GridView1.Columns(M_Dt.Columns(i).ColumnName).Visible = False
                Next
                Dim Rds As New DataSet
                Srv.Url = m_URL
                Rds = Srv.Get_Reportformat(m_Constring, "LEDGER", Me.CmbRpt.Text)
                ' Fno starts at 1 and is the VisibleIndex given to the next shown column.
                Fno = 1
                For Each DRow1 As DataRow In Rds.Tables(0).Rows
                    Try
                        Me.GridView1.Columns(RnullS(DRow1("RF_FLD"))).Visible = True
                        Me.GridView1.Columns(RnullS(DRow1("RF_FLD"))).VisibleIndex = Fno
                        If rnull(DRow1("RF_WIDTH")) <> 0 Then
                            Me.GridView1.Columns(RnullS(DRow1("RF_FLD"))).Width = rnull(DRow1("RF_WIDTH"))
                            Twidth = Twidth + rnull(DRow1("RF_WIDTH"))
                        End If
                        ' RF_GRINDEX is 1-based and 0 means no grouping. For example, a stored 2
                        ' becomes GroupIndex 1, the second grouping level.
                        If rnull(DRow1("RF_GRINDEX")) <> 0 Then
                            Me.GridView1.Columns(RnullS(DRow1("RF_FLD"))).GroupIndex = rnull(DRow1("RF_GRINDEX")) - 1
                        End If
                        Fno = Fno + 1
                    Catch ex As Exception
                        ' When the bound lookup fails, the field is searched among unbound columns
                        ' by FieldName. A field found nowhere is skipped and Fno does not advance.
                        For Each CIGrd As GridColumn In Me.GridView1.Columns
                            If CIGrd.UnboundType <> DevExpress.Data.UnboundColumnType.Bound Then
                                If CIGrd.FieldName = Trim(RnullS(DRow1("RF_FLD"))) Then
                                    CIGrd.Visible = True
                                    CIGrd.VisibleIndex = Fno
                                    If rnull(DRow1("RF_WIDTH")) <> 0 Then
                                        CIGrd.Width = rnull(DRow1("RF_WIDTH"))
                                        Twidth = Twidth + rnull(DRow1("RF_WIDTH"))
                                    End If
                                    If rnull(DRow1("RF_GRINDEX")) <> 0 Then
                                        CIGrd.GroupIndex = rnull(DRow1("RF_GRINDEX")) - 1
                                    End If
                                    Fno = Fno + 1
                                    Exit For
                                End If
                            End If
                        Next
                    End Try
                Next
            End If
            ' Groups are expanded before focusing so that row handle Mrow falls on a data row that
            ' can be seen.
            GridView1.ExpandAllGroups()
            GridView1.FocusedRowHandle = Mrow
            Me.GridControl1.Focus()
            ' Sends an Up key to the focused grid and waits for it to be processed. GridV then
            ' applies Mrow again after the refresh.
            SendKeys.SendWait("{UP}")
            GridView1.RefreshData()
            GridV()
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Puts focus back on row Mrow and the grid. Errors, such as a handle that no longer exists,
    ''' are ignored.
    ''' </summary>
    Private Sub GridV()
        Try
            Me.GridView1.FocusedRowHandle = Mrow
            Me.GridView1.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnGenerate_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' The button stays disabled while loading so a second click cannot start another load.
        ' Load_Details catches its own errors, so the button is re-enabled afterwards.
        Me.BtnOk.Enabled = False
        Call Load_Details()
        Me.BtnOk.Enabled = True
    End Sub

    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub LedgerNew_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' An account code refused by TxtCode_Validating does not keep the screen open.
        e.Cancel = False
    End Sub

    Private Sub txtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' The F3 branch search is limited to the chosen unit. A blank unit passes "1=1",
                ' and unit 3 passes "BR_BUNIT=3".
                m_SrchBranch(txtBc, IIf(Trim(TxtUnit.Text) = "", "1=1", "BR_BUNIT=" & Val(TxtUnit.Text)))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A blank branch is accepted. An unknown branch, or one belonging to a unit other than a
    ''' nonzero TxtUnit, keeps focus in the field, although LblBc still shows the branch name in the
    ''' unit case.
    ''' </summary>
    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            If ActiveControl Is Me.BtnClose Then Exit Sub
            If Len(Trim(txtBc.Text)) = 0 Then
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True
            Else
                If Val(TxtUnit.Text) <> 0 Then
                    If Brdata.Bunit <> Val(TxtUnit.Text) Then
                        e.Cancel = True
                    End If
                End If
                Me.LblBc.Text = Brdata.Brnm
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridView1_FocusedColumnChanged(sender As Object, e As FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            ' Ccol records the visible index of the focused column.
            Ccol = e.FocusedColumn.VisibleIndex

        Catch ex As Exception

        End Try
    End Sub



    ''' <summary>
    ''' Enter opens the voucher behind the focused row. Rows whose s_vou is 0 do nothing, and so do
    ''' rows with an s_vtyp code not listed here. Code matching is case-sensitive.
    ''' </summary>
    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
        Try
            Dim DELV As String
            Dim Vchno, Vtyp As Double
            Dim Ts1 As String
            If e.KeyCode = Keys.Enter Then
                ' Saved so that the next Generate refocuses the row whose voucher was opened.
                Mrow = Crow
                If rnull(GridView1.GetRowCellValue(Crow, "s_vou")) <> 0 Then
                    Ts1 = RnullS(GridView1.GetRowCellValue(Crow, "s_vtyp"))
                    ' Each branch sets the shared m_Gvouno to the row's s_vou before calling Show.
                    ' Some codes share a form: 01 and RD, 03 and PD, 05 and JD, and 07 and SD.
                    If Ts1 = "OD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        DRNote.Show()
                    ElseIf Ts1 = "OC" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        CRNote.Show()
                    ElseIf Ts1 = "01" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ReceiptVoucher.Show()
                    ElseIf Ts1 = "M1" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRRctvouXgrid.Show()
                    ElseIf Ts1 = "JX" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRJVMCRXgrid.Show()
                    ElseIf Ts1 = "60" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Contravou.Show()
                    ElseIf Ts1 = "JY" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRJVMDRXgrid.Show()
                    ElseIf Ts1 = "RD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ReceiptVoucher.Show()
                    ElseIf Ts1 = "02" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Salesvoucher.Show()
                    ElseIf Ts1 = "Se" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        SEvoucher.Show()
                    ElseIf Ts1 = "M3" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRPayvouXgrid.Show()
                    ElseIf Ts1 = "03" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Paymentvoucher.Show()
                    ElseIf Ts1 = "PD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Paymentvoucher.Show()
                    ElseIf Ts1 = "04" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Purchasevoucher.Show()
                    ElseIf Ts1 = "05" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Journalvoucher.Show()
                    ElseIf Ts1 = "JD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Journalvoucher.Show()
                    ElseIf Ts1 = "06" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        PurchaseReturnvoucher.Show()
                    ElseIf Ts1 = "07" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        SalesReturnvoucher.Show()
                    ElseIf Ts1 = "Re" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ReVoucher.Show()
                    ElseIf Ts1 = "RT" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ChequeRtn.Show()
                    ElseIf Ts1 = "CC" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ChRCTMST.Show()
                    ElseIf Ts1 = "Ca" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        CashRctMST.Show()
                    ElseIf Ts1 = "SD" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        SalesReturnvoucher.Show()
                    ElseIf Ts1 = "MJ" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BrJVXgrid.Show()
                    ElseIf Ts1 = "50" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRRctvouAdvXgrid.Show()

                    ElseIf Ts1 = "55" Then
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRPayvouAdvXgrid.Show()
                    End If
                End If
            ElseIf e.KeyCode = Keys.Escape Then
                ' Escape drops the grid's columns and returns to the account code, while the data
                ' source stays bound until the next load.
                Me.GridView1.Columns.Clear()
                Me.TxtCode.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps GrpString and blanks zero amounts. Drawing a column's ordinary cell text removes its
    ''' "|name-n" entry, and drawing its group row text replaces that entry with the current
    ''' GroupIndex. GrpString therefore lists the columns whose group rows were drawn last.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            Dim strGrp
            If e.IsForGroupRow = False Then
                ' The name is the column Name with "col" removed, so a column named colAchead uses
                ' the key "|Achead-".
                strGrp = "|" & Replace(e.Column.Name, "col", "") & "-"
                ' The escaped prefix followed by \d+ removes the old entry whatever index it had.
                ' If(GrpString, "") covers the first call, when GrpString is still Nothing.
                GrpString = Regex.Replace(If(GrpString, ""), Regex.Escape(strGrp) & "\d+", "")
            End If
            If e.IsForGroupRow = True Then
                If e.Column.UnboundType <> DevExpress.Data.UnboundColumnType.Bound Then
                    ' Unbound columns are keyed by FieldName in group rows, and bound ones by
                    ' Name. A column grouped first, such as Achead, adds "|Achead-0".
                    strGrp = "|" & Replace(e.Column.FieldName, "col", "") & "-" & e.Column.GroupIndex
                    GrpString = Regex.Replace(If(GrpString, ""), Regex.Escape("|" & Replace(e.Column.FieldName, "col", "") & "-") & "\d+", "")
                    GrpString = GrpString & strGrp
                Else
                    strGrp = "|" & Replace(e.Column.Name, "col", "") & "-" & e.Column.GroupIndex
                    GrpString = Regex.Replace(If(GrpString, ""), Regex.Escape("|" & Replace(e.Column.Name, "col", "") & "-") & "\d+", "")
                    GrpString = GrpString & strGrp
                End If
            End If
            ' Zero Debit, Credit, Payment or Receipt values show as blank, both in cells and in
            ' group rows, matched by the column's ToString text.
            If e.Column.ToString = "Debit" Or e.Column.ToString = "Credit" Or e.Column.ToString = "Payment" Or e.Column.ToString = "Receipt" Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtBc_TextChanged(sender As Object, e As EventArgs) Handles txtBc.TextChanged

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        ' Print header: firm name, then the account name and the date range in dd/MM/yyyy.
        ' GridView1_PrintInitialize then sets margins and orientation on the printing system it is
        ' given.
        Me.GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Ledger Extract of " & Me.LblAcnm.Text & " from " & Format(Me.MskDtf.Value, "dd/MM/yyyy") & " To " & Format(Me.MskDtt.Value, "dd/MM/yyyy")
        Me.PrintingSystem1.PageSettings.TopMargin = 0
        Me.PrintingSystem1.PageSettings.BottomMargin = 5
        Me.PrintingSystem1.PageSettings.LeftMargin = 5
        Me.PrintingSystem1.PageSettings.RightMargin = 5
        Me.PrintingSystem1.PageSettings.PaperKind = PaperKind.A4
        Me.GridView1.ShowRibbonPrintPreview()

    End Sub

    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click

    End Sub

    Private Sub GridControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl1.KeyDown

    End Sub

    Private Sub GridView1_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' The only place Crow is updated. Handles can be negative for group rows.
        Crow = e.FocusedRowHandle
    End Sub

    ''' <summary>
    ''' Rows whose s_flg is "*" are drawn bold in black on light blue, and all other rows keep the
    ''' default look.
    ''' </summary>
    Private Sub Gridview1_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try
            Dim trTyp As String
            trTyp = RnullS(GridView1.GetRowCellValue(e.RowHandle, "s_flg"))
            If trTyp = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)

            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Exports as soon as an entry is picked. Picking the entry that is already selected does not
    ''' raise the event, so it does not export again.
    ''' </summary>
    Private Sub CmbExport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbExport.SelectedIndexChanged
        ExportTo()
    End Sub
    ''' <summary>
    ''' Index 0 to 8 of CmbExport selects xlsx, xls, PDF, docx, HTML, CSV, RTF, MHT and text, in
    ''' that order. Any other index does nothing. A cancelled save dialog returns without writing,
    ''' and the suggested file name is DAYBOOK.
    ''' </summary>
    Private Sub ExportTo()
        Dim Stp As String = ""
        Me.SaveFileDialog1.FileName = "DAYBOOK"
        If CmbExport.SelectedIndex = 0 Then
            Me.SaveFileDialog1.DefaultExt = "xlsx"
            If Me.SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Stp = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToXlsx(Stp)
            Else
                If LedFlg = True Then
                    Me.LedView.ExportToXlsx(Stp)
                Else
                    Me.GridView1.ExportToXlsx(Stp)
                End If
            End If
        ElseIf CmbExport.SelectedIndex = 1 Then
            Me.SaveFileDialog1.DefaultExt = "xls"
            If Me.SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Stp = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToXls(Stp)
            Else
                If LedFlg = True Then
                    Me.LedView.ExportToXls(Stp)
                Else
                    Me.GridView1.ExportToXls(Stp)
                End If
            End If
        ElseIf CmbExport.SelectedIndex = 2 Then
            Me.SaveFileDialog1.DefaultExt = "PDF"
            If Me.SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Stp = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToPdf(Stp)
            Else
                If LedFlg = True Then
                    Me.LedView.ExportToPdf(Stp)
                Else
                    Me.GridView1.ExportToPdf(Stp)
                End If
            End If
        ElseIf CmbExport.SelectedIndex = 3 Then
            Me.SaveFileDialog1.DefaultExt = "Docx"
            If Me.SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Stp = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToDocx(Stp)
            Else
                If LedFlg = True Then
                    Me.LedView.ExportToDocx(Stp)
                Else
                    Me.GridView1.ExportToDocx(Stp)
                End If
            End If
        ElseIf CmbExport.SelectedIndex = 4 Then
            Me.SaveFileDialog1.DefaultExt = "HTML"
            If Me.SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Stp = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToHtml(Stp)
            Else
                If LedFlg = True Then
                    Me.LedView.ExportToHtml(Stp)
                Else
                    Me.GridView1.ExportToHtml(Stp)
                End If
            End If
        ElseIf CmbExport.SelectedIndex = 5 Then
            Me.SaveFileDialog1.DefaultExt = "CSV"
            If Me.SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Stp = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToCsv(Stp)
            Else
                If LedFlg = True Then
                    Me.LedView.ExportToCsv(Stp)
                Else
                    Me.GridView1.ExportToCsv(Stp)
                End If
            End If
        ElseIf CmbExport.SelectedIndex = 6 Then
            Me.SaveFileDialog1.DefaultExt = "RTF"
            If Me.SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Stp = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToRtf(Stp)
            Else
                If LedFlg = True Then
                    Me.LedView.ExportToRtf(Stp)
                Else
                    Me.GridView1.ExportToRtf(Stp)
                End If
            End If
        ElseIf CmbExport.SelectedIndex = 7 Then
            Me.SaveFileDialog1.DefaultExt = "MHT"
            If Me.SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Stp = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToMht(Stp)
            Else
                If LedFlg = True Then
                    Me.LedView.ExportToMht(Stp)
                Else
                    Me.GridView1.ExportToMht(Stp)
                End If
            End If
        ElseIf CmbExport.SelectedIndex = 8 Then
            Me.SaveFileDialog1.DefaultExt = "TXT"
            If Me.SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Stp = Me.SaveFileDialog1.FileName
            If Schflg = True Then
                Me.SchView.ExportToText(Stp)
            Else
                If LedFlg = True Then
                    Me.LedView.ExportToText(Stp)
                Else
                    Me.GridView1.ExportToText(Stp)
                End If
            End If
        Else
        End If
    End Sub

    Private Sub TxtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            If Len(Trim(TxtCode.Text)) <> 0 Then
                ' The F3 account search runs only when some text is already typed.
                m_SrchAcmas(TxtCode, "")
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ' The exit question defaults to No, so Enter on the question keeps the form open.
            If MsgBox("Do You Want to Exit", vbQuestion + vbDefaultButton2 + vbYesNo) = vbYes Then
                Me.Close()
            Else
            End If
        Else
        End If
    End Sub

    Private Sub TxtCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            ' Moving to the dates, the branch or Close skips validation, so those can be set before
            ' an account is chosen and the screen can be closed.
            If ActiveControl Is Me.MskDtf Or ActiveControl Is Me.MskDtt Or ActiveControl Is Me.txtBc Or ActiveControl Is Me.BtnClose Then
                Exit Sub
            End If
            Dim ts
            ' Everything after the first "|" up to the next one becomes the code, so "A|1001|B"
            ' gives "1001". Blank text passes, and text with no "|" is kept as typed and the
            ' account is checked as it stands.
            If Len(Trim(TxtCode.Text)) = 0 Then Exit Sub
            ts = Split(TxtCode.Text, "|")
            If UBound(ts) >= 1 Then Me.TxtCode.Text = ts(1)
            ' The lookup uses the code as rewritten above. An unknown account keeps focus in
            ' TxtCode through e.Cancel.
            AcdataFn.GetAcmas(Me.TxtCode.Text, Acdata, DbService1)
            If Acdata.AcExists = False Then
                e.Cancel = True
            Else
                Me.LblAcnm.Text = Acdata.Acnm & " " & Acdata.Acpl
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtCode_TextChanged(sender As Object, e As EventArgs) Handles TxtCode.TextChanged

    End Sub

    Private Sub Btnsave_Click(sender As Object, e As EventArgs) Handles Btnsave.Click

        ' Saves the current columns, widths and GrpString under the LEDGER layouts from M_Dt and
        ' GridView1, so a ledger should be loaded first. Reloading the list makes a new name
        ' appear.
        UPDATE_REPORTFORMAT(GrpString, "LEDGER", M_Dt, Me.GridView1)
        Call Get_report()

    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Dim TDs As New DataSet
        ' "Z-Default Format" cannot be deleted. After a delete the list reloads and selects its
        ' first entry.
        If Trim(Me.CmbRpt.Text) <> "Z-Default Format" Then
            Call del_reportformat("LEDGER", Me.CmbRpt.Text)
            Call Get_report()
        End If
    End Sub

    Private Sub BtnMail_Click(sender As Object, e As EventArgs) Handles BtnMail.Click
        If MsgBox("Do You Want to Send Mail", vbQuestion + vbDefaultButton2 + vbYesNo) = vbNo Then
            Exit Sub
        End If
        ' The address comes from Acdata, the account most recently looked up by validation or by
        ' Load_Details.
        If Trim(Acdata.Admail) = "" Then
            MsgBox("No mail Id is given for this account")
            Exit Sub
        End If
        Dim pdf, rtf, mth, xls, xlsx As String
        Dim F1 As Boolean
        pdf = ""
        rtf = ""
        xlsx = ""
        mth = ""
        xls = ""
        F1 = True
        Dim LShow As Boolean
        Dim Pds As New DataSet
        Dim Ldt As New DataTable
        Dim NewMail As String = ""
        Dim Mail As String
        Mail = Acdata.Admail
        Dim xlsxoptions As New XlsxExportOptionsEx()
        xlsxoptions.ExportType = DevExpress.Export.ExportType.WYSIWYG
        xlsxoptions.ApplyFormattingToEntireColumn = DevExpress.Utils.DefaultBoolean.True
        xlsxoptions.AllowGrouping = DevExpress.Utils.DefaultBoolean.False
        Dim FT As String
        ' The mail header, unlike the print header, has no account name.
        Me.GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Ledger Extract from " & Format(Me.MskDtf.Value, "dd/MM/yyyy") & " To " & Format(Me.MskDtt.Value, "dd/MM/yyyy")
        FT = "Ledger Extract from " & Format(Me.MskDtf.Value, "dd/MM/yyyy") & " To " & Format(Me.MskDtt.Value, "dd/MM/yyyy")
        mth = ""
        xls = ""
        ' The attachment is named by account code, so code 1001 gives Ledger-1001.pdf in the mail
        ' folder under the application folder.
        pdf = Application.StartupPath & "\mail\Ledger-" & Trim(TxtCode.Text) & ".pdf"
        Me.GridView1.ExportToPdf(pdf)
        Pds.Clear()
        Dim MailMsg As String = ""
        MailMsg = "Greetings from " & m_sFirm & vbCrLf
        MailMsg = MailMsg & "Please find the attached " & FT & vbCrLf
        MailMsg = MailMsg & vbCrLf
        MailMsg = MailMsg & "Thanks & Regards " & vbCrLf
        MailMsg = MailMsg & m_sFirm
        Srv.Url = m_URL
        Dim Mailid As String
        Mailid = ""
        ' A non-blank m_SmtpUser selects the first send routine, and MailSend is used otherwise.
        ' Both get the same message and attachments.
        If Len(Trim(m_SmtpUser)) <> 0 Then
            MailSendAmazon(m_sFirm, Mail, Mailid, "Ledger Account ", MailMsg, pdf, xls)
        Else
            MailSend(m_sFirm, Mail, Mailid, "Ledger Account ", MailMsg, pdf, xls)
        End If
        ' The temporary PDF is deleted after sending, and delete errors are ignored.
        Try
            Kill(pdf)
        Catch ex As Exception
        End Try
        Try
            Kill(xls)
        Catch ex As Exception
        End Try
        ' This message appears once the send attempt and cleanup have finished.
        MsgBox("over")
    End Sub

    Private Sub TxtUnit_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtUnit.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' The F3 unit search is unfiltered, unlike the branch search.
            m_SrchBUNIT(TxtUnit, "")
        End If
    End Sub

    Private Sub TxtUnit_TextChanged(sender As Object, e As EventArgs) Handles TxtUnit.TextChanged

    End Sub

    ''' <summary>
    ''' A blank unit is accepted. An unknown unit keeps focus in the field, and a known one shows
    ''' its name in LblUnit. Load calls this handler directly to fill the label for m_unit.
    ''' </summary>
    Private Sub TxtUnit_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtUnit.Validating
        If ActiveControl Is Me.BtnClose Then Exit Sub
        If Len(Trim(TxtUnit.Text)) = 0 Then
            Exit Sub
        End If

        Unitdatafn.GetBunit(Val(TxtUnit.Text), Unitdata)
        If Unitdata.BuExits = False Then
            e.Cancel = True
        Else
            Me.LblUnit.Text = Unitdata.Bunm
        End If
    End Sub
End Class
End Namespace
