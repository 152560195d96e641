' Records a cheque return against a bank account and a party, and lets the user browse, load and
' re-save earlier returns by voucher number. On load the form sizes itself and sets up the branch,
' and ClearAll proposes the next voucher number. Validating the bank and party codes fills the
' grid with that party's ledger rows for the bank. Enter on a grid row copies that cheque into the
' entry fields, and Save turns the fields into a one-row XML table that goes to AddChRtn.
' Validating the voucher number loads an existing return through GetCHRTN, and Scatter shows it.
' The Editing flag, the Spdt grid source and Rctdata tie these steps together.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.OleDb
Imports System.Runtime.InteropServices

Namespace allaNia
Public Class ChequeRtn
    Dim Hdg As String = ""
    ''' <summary>
    ''' Set to "I" when F3 is pressed inside a grid cell editor. CellKeyDown reads it and then
    ''' clears it after every F3, whether or not a search ran.
    ''' </summary>
    Dim sSrchFlg As String
    Dim Stid As Double
    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner, so the move handler can keep the
    ''' form at the same place under the cursor.
    ''' </summary>
    Private Sub PnlHeadr_MouseDown(sender As Object, e As MouseEventArgs)
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' While dragging, the form follows the cursor minus the stored offset. For example, with the
    ''' cursor at X 500 and an offset of 40, Left becomes 460.
    ''' </summary>
    Private Sub PnlHeader_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PnlHeader_MouseUp(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub
    ''' <summary>
    ''' Sender is late-bound, so any control with a BackColor property can share this highlight
    ''' handler.
    ''' </summary>
    Private Sub Ctrl_Enter(sender As Object, e As EventArgs)
        sender.BackColor = System.Drawing.Color.PowderBlue
    End Sub

    ''' <summary>
    ''' F3 in the representative code box runs the representative search on TxtRc.
    ''' </summary>
    Private Sub TxtCmpCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchRepMas(TxtRc)
        End If
    End Sub

    ''' <summary>
    ''' The search filter allows only 'BA' accounts, which is the same account type that
    ''' TxtCaBank_Validating demands.
    ''' </summary>
    Private Sub TxtSuppCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCaBank.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtCaBank, "AC_UNTYP='BA'")
        End If
    End Sub
    Private Sub Ctrl_Leave(sender As Object, e As EventArgs)
        sender.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub Purchase_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs on every activation, so the form returns to maximized each time it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub PnlOutsBills_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If LblWarning.Text <> "" Then
        End If
        ' Escape asks before closing, with No as the default button, so a second keypress does not
        ' close the form by accident.
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                Me.Close()
                Me.Dispose()
            Else : Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' These controls keep their own Enter handling, and the grid needs Enter to pick a row
            ' in GridView1_KeyDown. Everywhere else Enter moves on as Tab does.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is AxProject1.AxKtFlex Or TypeOf Me.ActiveControl Is DevExpress.XtraEditors.TextBoxMaskBox Or Me.ActiveControl?.Name = "GridControl1" Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        End If
    End Sub
    ''' <summary>
    ''' C is a colour name that goes to Color.FromName. The default "Red" turns the header red while
    ''' the text is shown.
    ''' </summary>
    Private Sub Displaywarning(War As String, Optional C As String = "Red")
        LblWarning.Text = War
        PnlHeader.BackColor = System.Drawing.Color.FromName(C)
    End Sub
    Private Sub Clearwarning()
        ' SteelBlue is the header's normal colour, which Displaywarning replaces.
        PnlHeader.BackColor = System.Drawing.Color.SteelBlue
        LblWarning.Text = ""
    End Sub

    ''' <summary>
    ''' Packs the entry fields into XML in Rctdata.HDET for AddChRtn. It returns True only when the
    ''' table was built and serialized. On an exception it shows the message and returns False, so
    ''' SaveData skips the save.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim XsDet As StringWriter = New StringWriter
        Dim XsTax As StringWriter = New StringWriter
        Dim errmsg As String = Nothing
        Dim RtnMsg As String = Nothing
        Dim ObjDt As DataTable = New DataTable
        Dim ReturnClass As Boolean = False

        Try
            ObjDt = New DataTable
            ObjDt.Clear()
            'H_DT,H_OBC,H_BRCOD ,H_CUCOD,H_RC,H_CHENO,H_CHDT,H_AMT,H_REP,H_BC,H_CHVN,H_CHTYP,H_RVOUDT,H_RVSNO

            Call ObjDt.Columns.Add(New DataColumn("H_DT", GetType(String)))
            ' All fourteen columns are strings, so numeric values such as the amount are stored in
            ' the XML as text.
            Call ObjDt.Columns.Add(New DataColumn("H_OBC", GetType(String)))
            Call ObjDt.Columns.Add(New DataColumn("H_BRCOD", GetType(String)))
            Call ObjDt.Columns.Add(New DataColumn("H_CUCOD", GetType(String)))
            Call ObjDt.Columns.Add(New DataColumn("H_RC", GetType(String)))
            Call ObjDt.Columns.Add(New DataColumn("H_CHENO", GetType(String)))
            Call ObjDt.Columns.Add(New DataColumn("H_CHDT", GetType(String)))
            Call ObjDt.Columns.Add(New DataColumn("H_AMT", GetType(String)))
            Call ObjDt.Columns.Add(New DataColumn("H_REP", GetType(String)))
            Call ObjDt.Columns.Add(New DataColumn("H_BC", GetType(String)))
            Call ObjDt.Columns.Add(New DataColumn("H_CHVN", GetType(String)))
            Call ObjDt.Columns.Add(New DataColumn("H_CHTYP", GetType(String)))
            Call ObjDt.Columns.Add(New DataColumn("H_RVOUDT", GetType(String)))
            Call ObjDt.Columns.Add(New DataColumn("H_RVSNO", GetType(String)))

            ' Values go in column order. H_OBC is the bank code and H_BRCOD is the branch text.
            ' H_CHVN is the picked row's voucher number, and H_RVOUDT and H_RVSNO come from the
            ' voucher date and serial that GridView1_KeyDown left in the Tag properties.
            Call ObjDt.Rows.Add(Format(DtpDate.Value, "yyyy-MM-dd"), Trim(TxtCaBank.Text), Trim(TxtBc.Text), Trim(TxtCustCode.Text),
                               Trim(TxtRc.Text), Trim(TxtCheno.Text), Format(DtpChdt.Value, "yyyy-MM-dd"), Val(TxtAmt.Text), Trim(LblRc.Text),
                                Val(TxtBc.Text), Val(TxtChqvn.Text), Trim(Txtchquetyp.Text), Trim(TxtChqvn.Tag), Val(Txtchquetyp.Tag))
            ' DataTable.WriteXml needs a table name, and this name becomes the element name of
            ' each row in the XML.
            ObjDt.TableName = "Table"
            ObjDt.WriteXml(XsDet)

            With Rctdata
                .HDET = XsDet.ToString
            End With

            ReturnClass = True

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
        Return ReturnClass
    End Function

    ''' <summary>
    ''' Builds a new, empty grid source. Gridview and Get_Bills use these eight column names, so
    ''' renaming one here breaks both. Errors are swallowed, which leaves the previous table in
    ''' place.
    ''' </summary>
    Private Sub ClearFlex()
        Try
            Spdt = New DataTable
            Spdt.Clear()
            Spdt.Columns.Add(New DataColumn("Slno", GetType(String)))
            Spdt.Columns.Add(New DataColumn("ChequeNo", GetType(String)))
            Spdt.Columns.Add(New DataColumn("ChequeDate", GetType(Date)))
            Spdt.Columns.Add(New DataColumn("Amount", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("VouNo", GetType(Double)))
            Spdt.Columns.Add(New DataColumn("Type", GetType(String)))
            Spdt.Columns.Add(New DataColumn("VouDt", GetType(Date)))
            Spdt.Columns.Add(New DataColumn("VouSn", GetType(String)))
            Call Gridview()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Binds Spdt to the grid and formats the Amount column. With m_IDecpos = 2, Str gives " 2",
    ''' Trim makes the format "N2", and the summaries use "{0:n2}".
    ''' </summary>
    Private Sub Gridview()
        Try
            GridControl1.MainView = GridView1
            GridControl1.DataSource = Spdt
            GridView1.OptionsView.ColumnAutoWidth = True
            GridView1.Columns("Slno").Caption = "SlNo"
            GridView1.Columns("ChequeNo").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
            GridView1.Columns("VouNo").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near

            GridView1.Columns("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Amount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Amount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            ' VouDt and VouSn are hidden from the grid and from the column chooser. They are kept
            ' only so Enter can copy them into the Tag properties for saving.
            GridView1.Columns("VouDt").OptionsColumn.ShowInCustomizationForm = False
            GridView1.Columns("VouDt").Visible = False
            GridView1.Columns("VouSn").OptionsColumn.ShowInCustomizationForm = False
            GridView1.Columns("VouSn").Visible = False


            ' Clearing first keeps repeated calls from piling up group summaries. The column
            ' footer also shows the total of Amount.
            GridView1.GroupSummary.Clear()
            Dim Gsum As New DevExpress.XtraGrid.GridGroupSummaryItem()
            Gsum.FieldName = "Amount"
            Gsum.SummaryType = DevExpress.Data.SummaryItemType.Sum
            Gsum.ShowInGroupColumnFooter = GridView1.Columns("Amount")
            Gsum.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            GridView1.GroupSummary.Add(Gsum)
            GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"


        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' When the F3 came from a cell editor, the search writes its result into Lblerror. That text
    ''' is then put into the focused row's "Code" cell and into the sending control.
    ''' </summary>
    Private Sub CellKeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.F3 Then
            If sSrchFlg = "I" Then
                Lblerror.Text = ""
                m_srchpromas(Lblerror, "")
                GridView1.SetRowCellValue(GridView1.FocusedRowHandle, GridView1.Columns("Code"), Lblerror.Text)
                sender.text = Lblerror.Text
            End If
            sSrchFlg = ""
        End If

    End Sub
    Private Sub CellKeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)

    End Sub
    Dim mousex As Integer
    Dim mousey As Integer
    Dim Acxml As String
    Dim GstDt As DataTable = New DataTable
    Dim GstTdt As DataTable = New DataTable
    Dim Schdis As Double
    Dim Marginper As Double
    Dim Disrate As Double
    Dim drag As Boolean

    Dim Dt As DataTable = New DataTable
    Dim KtUnit As Integer
    Dim DtStock As DataTable = New DataTable
    Dim Pc As String
    Dim Spdt As DataTable = New DataTable
    Dim Editing As Boolean
    Dim Currow As Integer

    Dim RtcColDt As DataTable = New DataTable
    Private Srv As allaNia.DBService.DBService = New allaNia.DBService.DBService
    Dim ACdata As ClassAcmas = New ClassAcmas
    Dim ACdatafn As ClassAcmasFn = New ClassAcmasFn
    Dim Rctdata As ClassAcRct = New ClassAcRct
    Dim Rctdatafn As ClassAcRctFn = New ClassAcRctFn
    Dim Repdata As ClassSalesMan = New ClassSalesMan
    Dim Repdatafn As ClassSalesManFn = New ClassSalesManFn
    Dim Brdata As ClassBrmas = New ClassBrmas
    Dim Brdatafn As ClassBrmasFn = New ClassBrmasFn
    Dim UserData As ClassUser = New ClassUser
    Dim Userdatafn As ClassUserFn = New ClassUserFn
    Dim Cusdata As ClassAcmas = New ClassAcmas
    Dim Cusdatafn As ClassAcmasFn = New ClassAcmasFn

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' The handler is attached here, and GridView1_ShownEditor also declares a Handles clause
        ' for the same event.
        AddHandler GridView1.ShownEditor, AddressOf Me.GridView1_ShownEditor
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Each time a cell editor opens, it hooks the editor's KeyDown so that F3 and F4 typed inside
    ''' the editor reach the form's handlers.
    ''' </summary>
    Private Sub GridView1_ShownEditor(ByVal sender As Object, ByVal e As EventArgs) Handles GridView1.ShownEditor
        Dim gv As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If gv IsNot Nothing Then
            Dim tb As DevExpress.XtraEditors.BaseEdit = gv.ActiveEditor
            If tb IsNot Nothing Then
                ' Removing the handler before adding it keeps Editor_KeyDown subscribed at most
                ' once, even if the same editor object is shown again.
                RemoveHandler tb.KeyDown, AddressOf Me.Editor_KeyDown
                AddHandler tb.KeyDown, AddressOf Me.Editor_KeyDown
            End If
        End If
    End Sub
    ''' <summary>
    ''' F3 sets sSrchFlg to "I" before forwarding. Both F3 and F4 go on to GridView1_KeyDown with
    ''' the form as the sender.
    ''' </summary>
    Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            sSrchFlg = "I"
            Call GridView1_KeyDown(Me, e)
        End If
        If e.KeyCode = Keys.F4 Then
            Call GridView1_KeyDown(Me, e)
        End If
    End Sub
    Private Sub GridView1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        If e.KeyCode = Keys.Left Then
            ' Tag "Y" marks that Left was pressed on this row. GridView1_FocusedRowChanged resets
            ' it to "" when the row changes.
            GridView1.Tag = "Y"
            Exit Sub
        ElseIf e.KeyCode = Keys.Enter Then
            TxtCheno.Text = RnullS(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "ChequeNo"))
            DtpChdt.Value = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "ChequeDate")
            TxtChqvn.Text = rnull(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "VouNo"))
            TxtChqvn.Tag = Format(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "VouDt"), "yyyy-MM-dd")
            Txtchquetyp.Text = RnullS(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "Type"))
            Txtchquetyp.Tag = rnull(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "VouSn"))
            ' The amount is reformatted with width 12 and m_IDecpos decimals, to match how Scatter
            ' shows a loaded amount.
            TxtAmt.Text = TransformN(RnullS(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "Amount")), 12, m_IDecpos, True, "")
            TxtCheno.Focus()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' For columns with these names, a zero value is shown as empty text instead of 0.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            If e.Column.Name = "colBillDis" Or e.Column.Name = "colDiscPer" Or e.Column.Name = "colDiscount" Or e.Column.Name = "colAdjAmt" Or e.Column.Name = "colIGST" Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub GridView1_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            ' The serial number column cannot keep focus, so focus jumps to the column at index 1.
            If e.FocusedColumn.Name = "colSlno" Then
                GridView1.FocusedColumn = GridView1.Columns.Item(1)

            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub GridView1_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Currow follows the focused row handle, and each row change clears the Left marker in
        ' Tag.
        Currow = e.FocusedRowHandle
        GridView1.Tag = ""
    End Sub
    Private Sub DtpDate_LostFocus(sender As Object, e As EventArgs) Handles DtpDate.LostFocus
        ' Clears any range warning once the date control loses focus.
        Call Clearwarning()
    End Sub
    Private Sub DtpDate_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles DtpDate.Validating
        ' Moving to Exit or to the voucher number box skips the check, so the user can leave or
        ' change vouchers with a bad date.
        If ActiveControl Is BtnExit Or ActiveControl Is Txtvouno Then Exit Sub
        ' A date outside the accounting entry period keeps focus in the date control and shows a
        ' red warning.
        If DtpDate.Value < m_Sysc.AcEntryStartDate Or DtpDate.Value > m_Sysc.AcEntryEndDate Then
            Call Displaywarning("Date out of Range")
            e.Cancel = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Resets the form for a new return. The voucher number is the highest LE_VN among ledger rows
    ''' of type 'RT', plus one. For example, a maximum of 57 gives 58.
    ''' </summary>
    Private Sub ClearAll()

        Dim Vno As DataSet = New DataSet
        BtnSave.Enabled = m_RvRight
        Srv.Url = m_URL
        Vno = Srv.fvGetAQUERY(m_Constring, "SELECT MAX(LE_VN) Vn from LEDGER with (nolock) WHERE LE_VTYP='RT'", "<SERVICE_USER>", "<SERVICE_PASSWORD>")
        Txtvouno.Text = (rnull(Vno.Tables(0).Rows(0).Item("vn"))) + 1
        ' Tag keeps the next free number. Txtvouno_Validating and BtnUp compare against it to tell
        ' a new voucher from an existing one.
        Txtvouno.Tag = rnull(Vno.Tables(0).Rows(0).Item("vn")) + 1
        ClearFlex()
        ''''''''''reset''''''''''
        BtnSave.Enabled = m_RvRight
        TxtCustCode.Text = ""
        LblCustName.Text = ""
        TxtRc.Text = ""
        LblRc.Text = ""
        TxtAmt.Text = ""
        TxtCheno.Text = ""
        TxtBc.Text = ""
        Txtchquetyp.Text = ""
        TxtChqvn.Text = ""
        TxtChqvn.Tag = ""
        Txtchquetyp.Tag = ""
        DtpChdt.Value = Date.Today

    End Sub
    Private Sub Purchase_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon is replaced, so it never reaches the focused control.
        If e.KeyChar = ";"c Then
            e.KeyChar = ""
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Sizes the form to the screen's working area and lays out the panels from its height. With a
    ''' height of 1000 and a PnlBottom height of 100, PnlBottom.Top is 735 and the grid height is
    ''' 550.
    ''' </summary>
    Private Sub Purchase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ''''''''''''''''''''POPULATING FORM'''''''''''''''''''''''''''''''
        Me.Size = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Left = 15
        Panel1.Width = Me.Width - 25
        Panel1.Height = Me.Height - 150
        PnlBottom.Width = Panel1.Width - 20
        PnlBottom.Top = Me.Height - (PnlBottom.Height + 165)
        GridControl1.Height = Me.Height - (PnlBottom.Height + 350)
        PnlHeader.Width = Me.Width
        Call Clearwarning()

        Srv.Url = m_URL
        TxtBc.Text = m_DefaultBranch
        ' With branch accounting, the branch fields are shown. A fixed branch code makes TxtBc
        ' read-only and fills in its name, and a user branch disables the box.
        If (m_Sysc.BranchAccounting) Then
            LblBc.Visible = True
            TxtBc.Visible = True
            LblBr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                Me.TxtBc.ReadOnly = True
                TxtBc.Text = m_BranchCode
                Call Brdatafn.GetBrmas(TxtBc.Text, Brdata, Srv)
                LblBc.Text = Brdata.Brnm
                TxtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then
                TxtBc.Enabled = False
            End If
        Else
            TxtBc.Text = m_DefaultBranch

        End If
        ' Runs the branch check directly so that LblBc and TxtBc.Tag are filled before the user
        ' reaches the box.
        TxtBc_Validating(Me, Nothing)

        Call m_SyscFn.GET_SETTINGS(m_Sysc, Srv)
        ' Settings are read before ClearAll, so the voucher number and field reset happen after
        ' them.
        Call ClearAll()

    End Sub
    Private Sub TxtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(TxtBc, "")
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Focus cannot leave an empty or unknown branch code. A valid code puts the branch name in
    ''' LblBc and its id in TxtBc.Tag.
    ''' </summary>
    Private Sub TxtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is BtnExit Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then e.Cancel = True : Exit Sub
            Call Brdatafn.GetBrmas(Trim(TxtBc.Text), Brdata, Srv)
            If Brdata.BrExists = False Then e.Cancel = True : Exit Sub
            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The form is reset every time the voucher box gets focus. A voucher number handed over
    ''' through m_Gvouno is loaded once, and the global is then cleared so later visits start fresh.
    ''' </summary>
    Private Sub Txtvouno_GotFocus(sender As Object, e As EventArgs) Handles Txtvouno.GotFocus
        Dim Ds As DataSet = New DataSet
        Call ClearAll()
        If m_Gvouno <> Nothing Then
            Txtvouno.Text = m_Gvouno
            m_Gvouno = Nothing
            Call Txtvouno_Validating(Me, Nothing)
        End If
        Exit Sub

    End Sub
    ''' <summary>
    ''' On Error Resume Next moves past any failing statement. When this runs with e as Nothing,
    ''' setting Cancel fails and the next line exits.
    ''' </summary>
    Private Sub Txtvouno_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txtvouno.Validating
        On Error Resume Next

        If ActiveControl Is BtnExit Then
            Exit Sub
        End If
        If Len(Trim(Txtvouno.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' Zero or non-numeric input is turned into voucher 1.
        If Val(Txtvouno.Text) = 0 Then
            Txtvouno.Text = "1"
        End If

        Call Rctdatafn.GetCHRTN(Val(Txtvouno.Text), Trim(TxtBc.Text), Rctdata)
        ' When no return exists for this number, only the next free number (the Tag) is accepted
        ' as a new voucher. With Tag 58, typing 58 starts a new return and typing 70 is refused.
        If Rctdata.CR_EXIST = False Then
            Editing = False
            If Val(Txtvouno.Text) <> Val(Txtvouno.Tag) Then e.Cancel = True
            Exit Sub
        Else
            Editing = True
            ' An existing voucher can be saved again only when m_Editvoucher is nonzero, and then
            ' only if the user has m_RvRight.
            If m_Editvoucher = 0 Then
                BtnSave.Enabled = False
            Else : BtnSave.Enabled = m_RvRight
            End If
        End If
        Call Scatter()
    End Sub
    ''' <summary>
    ''' In edit mode, copies the loaded return into the fields. TxtBc is assigned twice, and the
    ''' branch code wins as the last value. Save is then enabled from UserData.Edit.
    ''' </summary>
    Private Sub Scatter()
        Try
            If Editing = True Then
                With Rctdata
                    DtpChdt.Text = .CR_CHEQUEDT
                    TxtCaBank.Text = .CR_OBC
                    TxtRc.Text = .CR_RC
                    DtpDate.Text = .CR_DT
                    TxtCustCode.Text = .CR_CUCOD
                    LblEnteredy.Text = .CR_USER
                    LblCaBank.Text = .CR_OBCNAME
                    LblCustName.Text = .CR_PARTY
                    TxtAmt.Text = TransformN(.CR_CHEQUEAMT, 12, m_IDecpos, True, "")
                    TxtBc.Text = TransformN(.CR_LBC, 12, m_IDecpos, True, "")
                    TxtCheno.Text = .CR_CHEQUENO
                    DtpChdt.Value = .CR_CHEQUEDT
                    TxtBc.Text = .CR_BRCOD
                    TxtBc.Tag = .CR_BRID
                End With
                If UserData.Edit = False Then
                    BtnSave.Enabled = False
                Else
                    BtnSave.Enabled = True
                End If

            End If
            ' Runs for new and loaded vouchers alike. It refreshes the representative name and the
            ' bill list, and disables Save when the entry date is outside the accounting period.
            Call TxtRc_Validating(Me, Nothing)
            Call Get_Bills(TxtCustCode.Text, Trim(TxtBc.Text))
            If DtpDate.Value < m_Sysc.AcEntryStartDate Or DtpDate.Value > m_Sysc.AcEntryEndDate Then
                BtnSave.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TxtRc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' Moving to Exit, the cheque date or the representative search button skips the check.
        If ActiveControl Is BtnExit Or ActiveControl Is DtpChdt Or ActiveControl Is BtnCmpSearch Then Exit Sub
        Call Repdatafn.GetRepMas(Trim(TxtRc.Text), Repdata)
        If Repdata.CRM_EXIST = True Then
            LblRc.Text = Repdata.CRM_NM
            TxtRc.Tag = Repdata.CRM_ID
        ElseIf e IsNot Nothing Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Runs the search on TxtRc and returns focus to it, so the box is validated when the user
    ''' moves on.
    ''' </summary>
    Private Sub BtnCmpSearch_Click(sender As Object, e As EventArgs) Handles BtnCmpSearch.Click
        Call m_SrchCommas(TxtRc)
        TxtRc.Focus()
    End Sub
    Private Sub TxtSuppCode_Validated(sender As Object, e As EventArgs) Handles TxtCaBank.Validated
    End Sub

    ''' <summary>
    ''' Refills the grid with ledger rows of transaction code '2' for the party code and the bank
    ''' code in the boxes. Rows flagged '*' and rows with a zero amount are left out, and the newest
    ''' dates come first. Single quotes in the codes are doubled for the SQL text.
    ''' </summary>
    Private Sub Get_Bills(Code As String, Bc As String)
        Dim Objds As DataSet = New DataSet
        Dim sno As Integer = 0
        Try

            Dim objdt2 As DataTable = New DataTable
            Try
                Call ClearFlex()
                Dim Sqlstr As String = "SELECT  le_rn,le_chdt,le_amt,le_vn,le_vtyp,le_dt,le_sn FROM ledger  with (nolock) WHERE le_tc='2' and le_cod='" & Replace(Trim(TxtCustCode.Text), "'", "''") & "' AND  isnull(le_flg,'')<>'*' "
                Sqlstr = Sqlstr & " and le_opc='" & Replace(Trim(TxtCaBank.Text), "'", "''") & "' and isnull(le_amt,0)<>0 ORDER BY le_dt desc"
                Srv.Url = m_URL
                Objds = Srv.fvGetAQUERY(m_Constring, Sqlstr, "<SERVICE_USER>", "<SERVICE_PASSWORD>")

                ' Serial numbers run 1, 2, 3 in the query's order. Each row fills the eight Spdt
                ' columns in the order ClearFlex defined them.
                For Each dr As DataRow In Objds.Tables(0).Rows
                    sno = sno + 1
                    Spdt.Rows.Add(sno, RnullS(dr("le_rn")), dr("le_chdt"), rnull(dr("le_amt")), rnull(dr("le_vn")), RnullS(dr("le_vtyp")), dr("le_dt"), rnull(dr("le_sn")))
                Next
                Srv.Url = m_URL

                Call Gridview()
            Catch ex As Exception
            End Try

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only an existing account of type "BA" can be accepted as the bank. Its name and place go
    ''' into LblCaBank and its id into TxtCaBank.Tag. Moving to Exit, the voucher box or the search
    ''' button skips the check.
    ''' </summary>
    Private Sub TxtCaBank_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCaBank.Validating
        ''''''''''CANCEL''''''''''''
        If ActiveControl Is BtnExit Or ActiveControl Is Txtvouno Or ActiveControl Is BtnSuppSearch Then Exit Sub
        Call ACdatafn.GetAcmas(Trim(TxtCaBank.Text), ACdata, Srv)
        If ACdata.AcExists = True Then
            If ACdata.AcUntyp <> "BA" Then e.Cancel = True : Exit Sub
            LblCaBank.Text = ACdata.Acnm & " " & ACdata.Acpl
            TxtCaBank.Tag = ACdata.Acid
        Else
            e.Cancel = True
        End If
    End Sub
    Private Sub BtnSuppSearch_Click(sender As Object, e As EventArgs) Handles BtnSuppSearch.Click
        ' Runs the same bank-account search as F3 in TxtCaBank.
        Call m_SrchAcmas(TxtCaBank, "acuntyp='BA'")
    End Sub
    Private Sub PnlPendingBills_Paint(sender As Object, e As PaintEventArgs)
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Bank and party codes are required before saving. The button stays disabled while saving to
    ''' block a second click, and it is enabled again whether the save fails or succeeds.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If Len(Trim(TxtCaBank.Text)) = 0 Then
            MessageBox.Show("Bank code not entered")
            TxtCaBank.Focus()
            Exit Sub
        ElseIf Trim(TxtCustCode.Text) = "" Then
            MessageBox.Show("Party code not entered")
            TxtCustCode.Focus()
            Exit Sub
        End If
        BtnSave.Enabled = False
        ' The form is cleared only when the save went through.
        If Not SaveData() Then BtnSave.Enabled = True : Exit Sub
        Call ClearAll()
        BtnSave.Enabled = True
        ' Focusing the voucher box fires Txtvouno_GotFocus, which resets the form again for the
        ' next entry.
        Txtvouno.Focus()
    End Sub
    ''' <summary>
    ''' Builds the XML through Setdata, then passes the voucher number, 1 when editing or 0 for a
    ''' new return, and the branch to AddChRtn. It returns False if Setdata fails or AddChRtn
    ''' throws.
    ''' </summary>
    Private Function SaveData() As Boolean

        Try
            If Setdata() = True Then
                Call Rctdatafn.AddChRtn(Rctdata, Val(Txtvouno.Text), IIf(Editing = True, 1, 0), Trim(TxtBc.Text))
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return False
    End Function
    Private Sub TxtCustCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCustCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtCustCode, "")
        End If
    End Sub
    Private Sub TxtCustCode_TextChanged(sender As Object, e As EventArgs) Handles TxtCustCode.TextChanged

    End Sub

    ''' <summary>
    ''' A blank party code is allowed through. An unknown code holds focus.
    ''' </summary>
    Private Sub TxtCustCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCustCode.Validating
        If ActiveControl Is BtnExit Then Exit Sub
        If Trim(TxtCustCode.Text) = "" Then Exit Sub
        ''''POPULATING DEFAULTS FROM CUSTOMER'S MASTER'''
        Call Cusdatafn.GetAcmas(Trim(TxtCustCode.Text), Cusdata, Srv)
        If Cusdata.AcExists Then
            LblCustName.Text = Cusdata.Acnm & " " & Cusdata.Acpl
            TxtCustCode.Tag = ""
            ' For a new return, the representative defaults from the party's account. An edited
            ' return keeps its stored representative.
            If Editing = False Then
                TxtRc.Text = Cusdata.Adrc
                Call TxtRc_Validating(Me, Nothing)
            End If
            ' Reloads the grid with this party's cheques for the current bank code.
            Call Get_Bills(TxtCustCode.Text, Trim(TxtBc.Text))
        Else
            e.Cancel = True
        End If
    End Sub
    Private Sub BtnCustSearch_Click(sender As Object, e As EventArgs) Handles BtnCustSearch.Click
        Call m_SrchAcmas(TxtCustCode, "")
        TxtCustCode.Focus()
    End Sub
    ''' <summary>
    ''' Rows whose "War" cell equals 1 are drawn in red and others in black. HighPriority False lets
    ''' other appearance settings take precedence.
    ''' </summary>
    Private Sub GridView1_RowStyle(sender As System.Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle
        Dim response As Integer
        Try
            response = rnull(GridView1.GetRowCellValue(e.RowHandle, "War"))

            If response = 1 Then
                e.Appearance.ForeColor = Color.Red
            Else
                e.Appearance.ForeColor = Color.Black
            End If
            e.HighPriority = False

        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles BtnClear.Click
        ' Also clears the bank fields, which ClearAll leaves as they are.
        TxtCaBank.Text = ""
        LblCaBank.Text = ""
        Call ClearAll()
    End Sub
    Private Sub BtnUp_Click(sender As System.Object, e As System.EventArgs) Handles BtnUp.Click
        Call ClearFlex()
        ' Stops at the next free number. With Text 57 and Tag 58, Up moves to 58, which loads as a
        ' new voucher.
        If Val(Txtvouno.Text) = Val(Txtvouno.Tag) Then Exit Sub
        Txtvouno.Text = Val(Txtvouno.Text) + 1
        Call Txtvouno_Validating(Me, Nothing)
    End Sub

    Private Sub BtnDown_Click(sender As System.Object, e As System.EventArgs) Handles BtnDown.Click
        Call ClearFlex()
        Txtvouno.Text = Val(Txtvouno.Text) - 1
        ' Down stops at voucher 1 and never goes to 0 or below.
        If Val(Txtvouno.Text) = 0 Then Txtvouno.Text = "1"
        Call Txtvouno_Validating(Me, Nothing)
    End Sub

End Class
End Namespace
