' Records a job for a customer and posts the items issued against it. Loading validates the
' branch, customer and rep, and then proposes the next job number for the branch. Typing an
' existing job number and leaving the field loads that job through Scatter and switches to update
' mode. Items go into the KtFlex1 grid: validating a code loads the product, Showstock lists its
' batches and sets the usable stock and cost, Packdisplay offers pack sizes, and Calc_Total adds
' up the net amount. The save button runs SaveData, which writes the job through Setdata and
' AddjobmaS, reloads it, and then posts the grid rows through BtnCashOk_Click and Setdata2.
' Prodata, Stid, TUstock, Avgcost and Editing are form fields shared by these handlers, so each
' one reads whatever the last product lookup or stock load left there.
Imports DevExpress.Utils
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports System.IO
Imports DevExpress.XtraGrid.Views.Base
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports allaNia.Module1

Namespace allaNia
Public Class Assemb
    Private Lastcol As Integer
    ''' <summary>
    ''' Batch id for the current grid row. It is filled through GetBarcode or by picking a row in
    ''' DgStock, and it is written to grid column 11.
    ''' </summary>
    Private Stid As Double
    Private sSrchFlg As String
    ''' <summary>
    ''' True once TxtJobNo has matched a stored job. It decides whether Scatter fills the fields and
    ''' whether AddjobmaS gets 1 (update) or 0 (insert).
    ''' </summary>
    Private Editing As Boolean
    ''' <summary>
    ''' Smallest batch cost found by the last Showstock run. KtValidate copies it into the cost
    ''' column 16 when it is not zero.
    ''' </summary>
    Private Avgcost As Double
    ''' <summary>
    ''' Sum of quantity plus free quantity over every coded grid row, rebuilt by each Calc_Total
    ''' pass.
    ''' </summary>
    Private Totqty As Double
    Private Qty As Double
    ''' <summary>
    ''' Set by Showstock when two batches taken one after the other have different costs, which
    ''' turns on the batch warning label.
    ''' </summary>
    Private Multirate As Boolean
    Private M_SpRDt As New DataTable
    Private SpDt As New DataTable
    Private AcDt As New DataTable
    Private Repdata As New ClassSalesMan
    Private Proediting As Boolean
    Private RepdataFn As New ClassSalesManFn
    ''' <summary>
    ''' Job record shared by the whole form: Setdata fills it from the controls, GetJobmas fills it
    ''' from the database, and Scatter and SetGrid read it.
    ''' </summary>
    Dim JOBData As New Classjobmas
    Dim JOBDataFn As New ClassJobmasFn
    Private BRdata As New ClassBrmas
    Private BRdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Customer account loaded by TxtCucod_Validating. Setdata2 later reads its Adftyp into the
    ''' issue record.
    ''' </summary>
    Private Cusdata As New ClassAcmas
    Private Cusdatafn As New ClassAcmasFn
    ''' <summary>
    ''' Issue record that Setdata2 builds and UpdateJOBISSUE posts.
    ''' </summary>
    Dim Billdata As New ClassBilling
    Dim Billdatafn As New ClassBillingFn
    ''' <summary>
    ''' Job number that came back from the last save, with its "JOBNO" prefix removed. Setdata2
    ''' reads it.
    ''' </summary>
    Private JOBNO As String
    ''' <summary>
    ''' Table of the coded grid rows that SetGrid2 rebuilds for posting.
    ''' </summary>
    Private Gdt As New DataTable
    ''' <summary>
    ''' Calc_Total sets this to zero before subtracting it from the net amount.
    ''' </summary>
    Dim Ofamt As Double
    Private Prodata As New ClassProduct
    Private Prodatafn As New ClassProductFn
    Dim Dt As New DataTable
    Private Qtyvalidate As Boolean
    Private Codevalidate As Boolean
    ''' <summary>
    ''' TUstock is the usable stock total from the last Showstock run. Packdisplay and
    ''' DgvPack_KeyDown compare entered quantities against it.
    ''' </summary>
    Dim Tstock, TUstock As Double
    ''' <summary>
    ''' Web service client that BtnAdd_Click points at m_URL before it queries the branch table.
    ''' </summary>
    Dim Srv As New DBService.DBService
    Dim Pc As String

    ''' <summary>
    ''' BtnSave has no Handles clause on cmdSave_Click, so the handler is attached here. Adding
    ''' Handles as well would run the save twice per click.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler BtnSave.Click, AddressOf cmdSave_Click
    End Sub

    ''' <summary>
    ''' Fills the entry fields from JOBData, but only after TxtJobNo validation has found the job.
    ''' It also turns the save button off for jobs that carry a flag.
    ''' </summary>
    Private Sub Scatter()
        If Editing = True Then
            With JOBData
                TxtCucod.Text = JOBData.CJM_ACCOD
                DtpFr.Value = JOBData.CJM_DT
                TxtDes.Text = JOBData.CJM_DES
                TxtDet.Text = JOBData.CJM_DES2
                TxtRc.Text = JOBData.CJM_RMCOD
                TxtLpo.Text = JOBData.CJM_LPO
                TxtJobCod.Text = JOBData.CJM_PMCOD
                DtpLpoDt.Value = JOBData.CJM_LPODT
                Txtqty.Text = JOBData.CJM_QTY
                ' The validating handlers are called with no CancelEventArgs so that they only
                ' refresh the labels and the Tag ids. TxtJobCod_Validating fills TxtDes only when
                ' it is blank, so the stored description set above is kept.
                TxtRc_Validating(Me, Nothing)
                TxtCucod_Validating(Me, Nothing)
                TxtJobCod_Validating(Me, Nothing)
                ' TransformN pads to width 12 with m_IDecpos decimals, and Trim removes the
                ' padding before the value goes into the box.
                TxtRate.Text = Trim(TransformN(JOBData.CJM_RATE, 12, m_IDecpos, True))
                ' A job whose CJM_FLG holds any text cannot be saved again from this form. An
                ' empty flag turns the save button back on.
                If JOBData.CJM_FLG <> "" Then
                    Me.BtnSave.Enabled = False
                Else
                    Me.BtnSave.Enabled = True
                End If
            End With
        End If
        Dim I As Integer = 0
        For Each rw As DataRow In Dt.Rows
            I = I + 1

        Next
    End Sub
    Private Sub ClearItems()
        TxtJobNo.Text = ""
        LblParty.Text = ""
        TxtCucod.Text = ""
    End Sub

    ''' <summary>
    ''' Writes the job and, if that works, posts the issue. AddjobmaS answers with a string: a text
    ''' that starts with "JOBNO" means success and carries the number after it, and any other text
    ''' is the error shown to the user.
    ''' </summary>
    Private Sub SaveData()
        Dim RC As Boolean
        ' Setdata returns True on every path, so AddjobmaS is called whenever SaveData runs.
        RC = Setdata()
        If RC = True Then
            JOBNO = JOBDataFn.AddjobmaS(JOBData.CJM_XDET, IIf(Editing = True, 1, 0), Trim(txtBranch.Text), Trim(TxtJobNo.Text))
        End If
        ' For example, "JOBNOJ-A101" passes this test, and Mid from position 6 then gives
        ' "J-A101". A reply such as a database error message fails the test and is shown in the
        ' message box.
        RC = Mid(JOBNO, 1, 5) <> "JOBNO"
        If RC = True Then
            ' After a failed save the job id is cleared so that no issue is posted against a stale
            ' job.
            JOBData.CJM_ID = 0
            MsgBox(JOBNO)
            Exit Sub
        Else
            JOBNO = Mid(JOBNO, 6, 25)
            ' The job is read back from the database so that JOBData.CJM_ID holds the stored id
            ' that Setdata2 sends with the issue.
            JOBDataFn.GetJobmas(JOBNO, txtBranch.Text, JOBData)
            BtnCashOk_Click()
        End If
    End Sub
    ''' <summary>
    ''' Builds a one-row table of the job header for the XML that AddjobmaS receives. Every column
    ''' is a string, and the values in Rows.Add must stay in the same order as the columns added
    ''' above.
    ''' </summary>
    Private Sub SetGrid()
        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New DataColumn("CJM_NO", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_DT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_ACCOD", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_ACID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_RMCOD", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_RMID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_DES2", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_LPO", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_LPODT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_DES", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_QTY", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_BRCOD", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_BRID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_USR", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_PMCOD", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_RATE", GetType(String)))
        SpDt.Columns.Add(New DataColumn("CJM_DFLG", GetType(String)))
        With SpDt
            ' Both dates are formatted again from the pickers as yyyy-MM-dd, and CJM_DFLG is
            ' always sent as 1.
            .Rows.Add(JOBData.CJM_NO, Format(DtpFr.Value, "yyyy-MM-dd"), JOBData.CJM_ACCOD, JOBData.CJM_ACID, JOBData.CJM_RMCOD, JOBData.CJM_RMID, JOBData.CJM_DES2, JOBData.CJM_LPO, Format(DtpLpoDt.Value, "yyyy-MM-dd"), JOBData.CJM_DES, JOBData.CJM_QTY, JOBData.CJM_BRCOD, JOBData.CJM_BRID, JOBData.CJM_USR, JOBData.CJM_PMCOD, JOBData.CJM_RATE, 1)
        End With
    End Sub
    ''' <summary>
    ''' Fills Billdata for posting the issued items. The coded grid rows go in as XML in Orddet,
    ''' LblNet gives the net amount and total, and LblNet.Tag gives the rounding difference.
    ''' Discount, tax, cess, cash and redemption fields are sent as zero or empty.
    ''' </summary>
    Private Function Setdata2() As Boolean
        Dim Xmldet As New StringWriter
        Dim Xmlacc As New StringWriter
        Dim StDTs As New DataTable
        Dim Gdts As New DataTable
        Dim Gdetsw As New StringWriter
        Dim Xmlacdet As New StringWriter
        SetGrid2()
        ' DataTable.WriteXml will not write a table that has no name, and this name becomes the
        ' element name of each row in the XML.
        Gdt.TableName = "Table"
        Gdt.WriteXml(Xmldet)
        Billdata.Odis = 0
        Billdata.Rc = Trim(TxtRc.Text)
        Billdata.Cuname = LblParty.Text
        Billdata.JobNo = Trim(JOBNO)
        Billdata.JobId = JOBData.CJM_ID
        Billdata.Brcod = txtBranch.Text
        Billdata.Tdisamt = 0
        Billdata.Taxamt = 0
        Billdata.Netamt = Val(LblNet.Text)
        ' Calc_Total leaves the whole-number rounding difference in LblNet.Tag when rounding is
        ' on, and 0 otherwise.
        Billdata.Coiamt = Val(LblNet.Tag)
        Billdata.Cess = 0
        ' The Tag values hold the ids set by the validating handlers. Val turns a missing Tag into
        ' 0.
        Billdata.Cuid = Val(TxtCucod.Tag)
        Billdata.Cess2 = 0
        Billdata.Ftyp = Cusdata.Adftyp
        Billdata.Tot = Val(LblNet.Text)
        Billdata.Balancetopay = 0
        Billdata.CashPaid = 0
        Billdata.Sramt = 0
        Billdata.Redeemed = 0
        Billdata.RedeemNo = ""
        Billdata.Srno = ""
        Billdata.Cramt = 0
        Billdata.Crcode = Trim(TxtCucod.Text)
        Billdata.CashPartPay = 0
        Billdata.Mob = ""
        Billdata.Orddet = Xmldet.ToString
        Billdata.Remark = ""
        Billdata.Addless = 0
        Billdata.Orderdate = Format(DtpFr.Value, "yyyy-MM-dd")
        Return True
    End Function
    ''' <summary>
    ''' Copies the header fields into JOBData, then builds the one-row XML of the same data that
    ''' SaveData passes to AddjobmaS.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim XmlDet As New StringWriter
        With JOBData
            .CJM_ACCOD = TxtCucod.Text
            ' The Tag ids come from TxtCucod_Validating and TxtRc_Validating. A code that was
            ' never validated gives id 0.
            .CJM_ACID = Val(TxtCucod.Tag)
            .CJM_BRCOD = Trim(txtBranch.Text)
            .CJM_BRID = Val(txtBranch.Tag)
            .CJM_DES = Trim(TxtDes.Text)
            .CJM_DES2 = Trim(TxtDet.Text)
            ' Dates are kept as yyyy-MM-dd text, both here and in the XML.
            .CJM_DT = Format(DtpFr.Value, "yyyy-MM-dd")
            .CJM_LPO = Trim(TxtLpo.Text)
            .CJM_LPODT = Format(DtpLpoDt.Value, "yyyy-MM-dd")
            .CJM_NO = Trim(TxtJobNo.Text)
            .CJM_QTY = Val(Txtqty.Text)
            .CJM_RMCOD = Trim(TxtRc.Text)
            .CJM_RMID = Val(TxtRc.Tag)
            .CJM_USR = m_LogedinUser
            .CJM_PMCOD = Trim(TxtJobCod.Text)
            .CJM_RATE = Val(TxtRate.Text)
        End With
        Call SetGrid()
        SpDt.TableName = "Table"
        SpDt.WriteXml(XmlDet)
        JOBData.CJM_XDET() = XmlDet.ToString
        Return True
    End Function
    ''' <summary>
    ''' Turns every grid row that has a code into a row of Gdt. TRD_SNO keeps the grid row number,
    ''' so a blank row in the middle leaves a gap, for example rows 1 and 3.
    ''' </summary>
    Private Sub SetGrid2()
        Gdt = New DataTable
        Gdt.Clear()
        Gdt.Columns.Add(New DataColumn("TRD_SNO", GetType(String)))
        Gdt.Columns.Add(New DataColumn("TRD_PC", GetType(String)))
        Gdt.Columns.Add(New DataColumn("PM_NM", GetType(String)))
        ' The numbered notes give the KtFlex1 column that feeds each field.
        Gdt.Columns.Add(New DataColumn("TRD_QTY", GetType(String))) '3
        Gdt.Columns.Add(New DataColumn("TRD_BUN", GetType(String))) '4
        Gdt.Columns.Add(New DataColumn("TRD_FRQ", GetType(String))) '5
        Gdt.Columns.Add(New DataColumn("TRD_SRT", GetType(String))) '6
        Gdt.Columns.Add(New DataColumn("TRD_MRP", GetType(String))) '7
        Gdt.Columns.Add(New DataColumn("TRD_DIS", GetType(String))) '8
        Gdt.Columns.Add(New DataColumn("TRD_TAX", GetType(String))) '9
        Gdt.Columns.Add(New DataColumn("TRD_TOT", GetType(String))) '10
        Gdt.Columns.Add(New DataColumn("TRD_STID", GetType(String)))

        Gdt.Columns.Add(New DataColumn("TRD_INV", GetType(String))) '12
        Gdt.Columns.Add(New DataColumn("TRD_DISAMT", GetType(String))) '13
        Gdt.Columns.Add(New DataColumn("TRD_TAXAMT", GetType(String))) '14
        Gdt.Columns.Add(New DataColumn("TRD_DEPT", GetType(String))) '15

        Gdt.Columns.Add(New DataColumn("TRD_NRT", GetType(String))) '16
        Gdt.Columns.Add(New DataColumn("TRD_DES", GetType(String))) '17
        Gdt.Columns.Add(New DataColumn("TRD_OCOD", GetType(String)))
        Gdt.Columns.Add(New DataColumn("TRD_CESS", GetType(String)))
        Gdt.Columns.Add(New DataColumn("TRD_CESS2", GetType(String)))
        Gdt.Columns.Add(New DataColumn("TRD_ART", GetType(String)))
        Gdt.Columns.Add(New DataColumn("TRD_CESSAMT", GetType(String)))
        ' Grid columns 24 (PMUN) and 25 (STOCK) are not sent. TRD_UOM through TRD_DCSTID take
        ' columns 26 to 29.
        Gdt.Columns.Add(New DataColumn("TRD_PMID", GetType(String)))
        Gdt.Columns.Add(New DataColumn("TRD_UOM", GetType(String)))
        Gdt.Columns.Add(New DataColumn("TRD_DCQTY", GetType(String)))
        Gdt.Columns.Add(New DataColumn("TRD_DCSTCOD", GetType(String)))
        Gdt.Columns.Add(New DataColumn("TRD_DCSTID", GetType(String)))
        ' The loop starts at 1 because row 0 of the grid is the fixed header.
        For I As Integer = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                With Gdt
                    .Rows.Add(I, RnullS(KtFlex1.TextMatrix(I, 1)), RnullS(KtFlex1.TextMatrix(I, 2)), rnull(KtFlex1.TextMatrix(I, 3)), rnull(KtFlex1.TextMatrix(I, 4)), rnull(KtFlex1.TextMatrix(I, 5)), rnull(KtFlex1.TextMatrix(I, 6)), rnull(KtFlex1.TextMatrix(I, 7)), rnull(KtFlex1.TextMatrix(I, 8)), rnull(KtFlex1.TextMatrix(I, 9)), rnull(KtFlex1.TextMatrix(I, 10)), rnull(KtFlex1.TextMatrix(I, 11)), rnull(KtFlex1.TextMatrix(I, 12)), rnull(KtFlex1.TextMatrix(I, 13)), rnull(KtFlex1.TextMatrix(I, 14)), RnullS(KtFlex1.TextMatrix(I, 15)), rnull(KtFlex1.TextMatrix(I, 16)), RnullS(KtFlex1.TextMatrix(I, 17)), RnullS(KtFlex1.TextMatrix(I, 18)), rnull(KtFlex1.TextMatrix(I, 19)), rnull(KtFlex1.TextMatrix(I, 20)), rnull(KtFlex1.TextMatrix(I, 21)), rnull(KtFlex1.TextMatrix(I, 22)), rnull(KtFlex1.TextMatrix(I, 23)), RnullS(KtFlex1.TextMatrix(I, 26)), rnull(KtFlex1.TextMatrix(I, 27)), RnullS(KtFlex1.TextMatrix(I, 28)), rnull(KtFlex1.TextMatrix(I, 29)))
                End With
            End If
        Next
    End Sub
    ''' <summary>
    ''' Resets the job detail fields and the item grid for a new entry, and restores the default job
    ''' code from m_Sysc. The job number and party are left as they are.
    ''' </summary>
    Private Sub ClearAll()
        TxtDes.Text = ""
        TxtDet.Text = ""

        TxtLpo.Text = ""

        Txtqty.Text = ""
        Txtqty.Text = ""
        TxtRate.Text = ""
        DtpLpoDt.Value = m_logedinDate
        TxtJobCod.Text = m_Sysc.JobCod
        SpDt.Clear()
        Me.BtnSave.Enabled = True
        Call ClearFlex()
        ' Kill raises an error when the hold file does not exist, and the empty Catch lets
        ' clearing go on.
        Try
            Kill(Application.StartupPath + "\hold\JOBCALL.XML")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handles three key codes in the item grid: 113 edits the current cell, 114 searches products
    ''' from the code column, and 119 opens the batch picker for the row.
    ''' </summary>
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim R As Double
        Dim Lcstr As String


        R = KtFlex1.Row
        If e.keyCode = 113 Then
            ' The editor is loaded with the current cell text before Edit is switched on, so the
            ' user starts from the existing value.
            KtFlex1.CtlText = KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col)
            Lcstr = LCase(KtFlex1.CtlText)
            KtFlex1.Edit = True
            ' When the cell is empty, clipboard text is pasted with carriage returns and line
            ' feeds removed and is validated at once, so a scanned or copied code fills the row.
            If Trim(Lcstr) = "" Then
                KtFlex1.CtlText = Trim(Replace(My.Computer.Clipboard.GetText(), Chr(13), ""))
                KtFlex1.CtlText = Trim(Replace(KtFlex1.CtlText, Chr(10), ""))
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = KtFlex1.CtlText
                KtFlex1_KtValidate(Me, Nothing)
                GoTo EventExitSub
            End If
            ' SendKeys treats "%" as the Alt modifier, so each percent sign is typed as " PERCENT"
            ' instead. For example, "5%" is sent as "5 PERCENT". The text is sent in lower case,
            ' one character at a time.
            Lcstr = Replace(Lcstr, "%", " PERCENT")
            Dim M = 1
            For M = 1 To Len(Lcstr)
                Try
                    SendKeys.Send(SendKeysChar(Mid(Lcstr, M, 1)))
                Catch ex As Exception
                    ' A character that SendKeys refuses throws, and a "-"
                    ' is typed in its place.
                    SendKeys.Send("-")
                End Try
            Next
EventExitSub:
            KtFlex1.Focus()
        ElseIf e.keyCode = 114 Then
            ' LblError carries the search text to m_srchpromasBILL and brings the picked code
            ' back. The code is validated only when something was picked, and the label is cleared
            ' when nothing was.
            If KtFlex1.Col = 1 Then
                LblError.Text = KtFlex1.CtlText
                m_srchpromasBILL(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    KtFlex1_KtValidate(Me, Nothing)

                Else
                    LblError.Text = ""
                End If
            End If
        ElseIf e.keyCode = 119 Then
            ' Works only on rows that have a code. In the pack column, the value being edited is
            ' written to the cell first so that the stock load sees it.
            If Len(Trim(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> 0 Then
                If KtFlex1.Col = 4 Then
                    KtFlex1.TextMatrix(KtFlex1.Row, 4) = Val(KtFlex1.CtlText)
                End If
                TxtPc.Text = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
                ' This loads the product with the customer's contract price as of m_Date, so
                ' Showstock can break stock down by the product's pack sizes.
                Prodatafn.GetProMasCONPRICE(Trim(TxtCucod.Text), TxtPc.Text, Format(m_Date, "yyyy-MM-dd"), Prodata)
                Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4))
                Showstock(IIf(Qty >= 0, 1, 0), 0)
                FraStock.Visible = True
                DgStock.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates one grid cell by column. A code in column 1 fills the product fields and loads its
    ''' stock, column 17 is changed to proper case, column 6 is checked against cost, and every
    ''' column after 2 recalculates the totals.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim Dtsrch As New DataTable

        If KtFlex1.Col = 1 Then
            Stid = 0
            ' GetBarcode turns a barcode or code into the product code for this branch, and it can
            ' also set Stid.
            TxtPc.Text = Prodatafn.GetBarcode(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Stid, Trim(txtBranch.Text))
            Prodatafn.GetProMasCONPRICE(Trim(TxtCucod.Text), TxtPc.Text, Format(m_Date, "yyyy-MM-dd"), Prodata)
            KtFlex1.CtlText = TxtPc.Text
            ' For an unknown code, the search dialog opens with the typed text. If a code is
            ' picked, Enter is sent so that the picked code is validated again, and the current
            ' attempt is rejected.
            If Prodata.CPM_EXIST = False Then
                LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                m_srchpromasBILL(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{enter}")
                LblError.Text = ""
                KtFlex1.Valid = False
                GoTo EXITSUB
            End If
            ' Products of inventory type 3 are turned down without a message. This is the same
            ' type the job code search is limited to.
            If Prodata.CPm_Inv = 3 Then
                KtFlex1.Valid = False
                GoTo EXITSUB
            End If
            If Prodata.Inactive = 1 Then
                MsgBox("Inactive product")
                KtFlex1.Valid = False
                KtFlex1.Focus()
                GoTo EXITSUB
            End If
            KtFlex1.TextMatrix(KtFlex1.Row, 1) = TxtPc.Text
            KtFlex1.Refresh()
            KtFlex1.TextMatrix(KtFlex1.Row, 2) = Prodata.CPM_NM + " " + Prodata.CPM_BARCODE
            KtFlex1.TextMatrix(KtFlex1.Row, 23) = Prodata.CPM_ID

            ' Column 18 holds the code last filled on this row. Rate, pack, tax and cess are
            ' reloaded only when the code changes, so validating the same code again keeps a rate
            ' the user has edited.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 18))) Then
                ' A contract price that is not zero takes priority over the product's selling
                ' rate. Column 21 keeps an untrimmed copy of the rate.
                If Prodata.Conprice <> 0 Then
                    KtFlex1.TextMatrix(KtFlex1.Row, 6) = Trim(TransformN(Prodata.Conprice, 10, m_IDecpos, True))
                    KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(Prodata.Conprice, 10, m_IDecpos, True)
                Else
                    KtFlex1.TextMatrix(KtFlex1.Row, 6) = Trim(TransformN(rnull(Prodata.CPM_SRT), 10, m_IDecpos, True))
                    KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(rnull(Prodata.CPM_SRT), 10, m_IDecpos, True)
                End If
                ' The base pack goes into both column 4 (the pack in use) and column 24 (the
                ' product's base pack). The rate check later scales between the two.
                KtFlex1.TextMatrix(KtFlex1.Row, 4) = rnull(Prodata.CPM_UN)
                KtFlex1.TextMatrix(KtFlex1.Row, 16) = rnull(Prodata.CPM_NRT)
                KtFlex1.TextMatrix(KtFlex1.Row, 7) = TransformN(rnull(Prodata.CPM_MRP), 12, m_IDecpos, True)
                KtFlex1.TextMatrix(KtFlex1.Row, 9) = TransformN(rnull(Prodata.Cpm_Tps), 6, 2, True)
                KtFlex1.TextMatrix(KtFlex1.Row, 19) = TransformN(rnull(Prodata.Cess), 6, 2, True)
                KtFlex1.TextMatrix(KtFlex1.Row, 20) = TransformN(rnull(Prodata.Cess2), 10, 2, True)
                KtFlex1.TextMatrix(KtFlex1.Row, 11) = 0
                KtFlex1.TextMatrix(KtFlex1.Row, 24) = rnull(Prodata.CPM_UN)
                KtFlex1.TextMatrix(KtFlex1.Row, 26) = RnullS(Prodata.CPM_UNP)
                KtFlex1.Refresh()
            End If
            KtFlex1.TextMatrix(KtFlex1.Row, 18) = Trim(RnullS(TxtPc.Text))
            ' Stid is a form field that keeps the batch last picked in DgStock. It is cleared
            ' before GetBarcode, so column 11 gets only the value GetBarcode gives for this code.
            KtFlex1.TextMatrix(KtFlex1.Row, 11) = Stid
            KtFlex1.TextMatrix(KtFlex1.Row, 12) = Prodata.CPm_Inv
            ' Quantity plus free quantity decides the stock option passed to Showstock: 1 for a
            ' total of zero or more, 0 for a negative total.
            Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3)) + rnull(KtFlex1.TextMatrix(KtFlex1.Row, 5)) 'total stock showm

            Showstock(IIf(Qty >= 0, 1, 0), 0)
            ' After Showstock, the smallest batch cost replaces the product's standard cost in
            ' column 16 whenever any batch had a cost.
            If Avgcost <> 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 16) = Avgcost
            End If
            ' When the branch has auto skip turned on and no quantity has been entered, the
            ' quantity is set to 1 and the cursor jumps to the remark column, so a scan fills a
            ' whole line.
            If BRdata.Autoskip <> 0 Then
                If Qty = 0 Then
                    Qty = 1
                    KtFlex1.TextMatrix(KtFlex1.Row, 3) = 1
                    Call Calc_Total()
                    KtFlex1.Col = 17
                    SendKeys.Send("{enter}")
                    GoTo EXITSUB
                End If
            End If
        ElseIf KtFlex1.Col = 17 Then
            KtFlex1.CtlText = Proper(KtFlex1.CtlText)
            KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = Proper(KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col))
        Else
            If KtFlex1.Col = 6 Then
                ' The rate is converted back to the base pack before it is compared with cost. For
                ' example, a rate of 50 on a pack of 6 with a base pack of 12 gives 50 / 6 * 12 =
                ' 100, and a cost of 105 then rejects the rate. The check runs only when the
                ' quantity is above zero and a cost is known.
                If rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3)) > 0 And Math.Round(rnull(KtFlex1.TextMatrix(KtFlex1.Row, 6)) / rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4)) * rnull(KtFlex1.TextMatrix(KtFlex1.Row, 24)), 2) < Math.Round(rnull(KtFlex1.TextMatrix(KtFlex1.Row, 16)), 2) And rnull(KtFlex1.TextMatrix(KtFlex1.Row, 16)) <> 0 Then
                    MsgBox("Selling Rate less than Cost")
                    KtFlex1.CtlText = ""
                    KtFlex1.TextMatrix(KtFlex1.Row, 6) = ""
                    KtFlex1.Valid = False
                    Calc_Total()
                    KtFlex1.Focus()
                    GoTo EXITSUB
                End If
            End If
            If KtFlex1.Col > 2 Then Calc_Total()
            ' A change in quantity brings up the pack choice, or the stock check when the product
            ' has only one pack size.
            If KtFlex1.Col = 3 Then
                TxtPc.Text = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
                Call Packdisplay()
            End If
        End If
EXITSUB:
    End Sub

    ''' <summary>
    ''' Reloads the product by code, which replaces Prodata without contract pricing. It then either
    ''' checks stock directly or shows DgvPack with the base pack and up to two alternate pack
    ''' sizes. It depends on TUstock from the Showstock run made when the code was validated.
    ''' </summary>
    Private Sub Packdisplay()
        Dim Dtsrch As New DataTable

        Dtsrch = New DataTable
        Prodatafn.GetProMas(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Prodata)
        If Prodata.CPM_EXIST = True Then
            ' With no alternate pack, the quantity is compared with TUstock as it is, for products
            ' of inventory type 0. When m_Sysc.Adhoc is 0, a short quantity is cleared and the
            ' cursor goes back to the quantity column.
            If Prodata.CPM_Q1 = 0 And Prodata.CPM_Q2 = 0 Then
                KtFlex1.TextMatrix(KtFlex1.Row, 4) = Prodata.CPM_UN
                Dim Im As Double
                Im = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3))
                If Im > TUstock And Prodata.CPm_Inv = 0 Then
                    MsgBox("Insufficient Stock")
                    If m_Sysc.Adhoc = 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 3) = 0
                        KtFlex1.CtlText = ""
                        KtFlex1.Col = 3
                    End If
                End If
                Calc_Total()
                KtFlex1.Focus()
                GoTo eventexitsub
            End If
            DgvPack.Visible = True
            Dtsrch.Clear()
            Dtsrch.Columns.Add(New DataColumn("p_qty", GetType(String)))
            Dtsrch.Columns.Add(New DataColumn("p_pac", GetType(String)))
            Dtsrch.Columns.Add(New DataColumn("P_prt", GetType(String)))
            Dtsrch.Columns.Add(New DataColumn("p_mrp", GetType(String)))
            Dtsrch.Columns.Add(New DataColumn("p_nrt", GetType(String)))

            With Dtsrch
                ' The first row is the base pack, at the product's selling rate and cost.
                .Rows.Add(TransformN(rnull(Prodata.CPM_UN), 5, 0, True), RnullS(Prodata.CPM_UNP), TransformN(rnull(Prodata.CPM_SRT), 9, m_IDecpos, True), TransformN(rnull(Prodata.CPM_SRT), 9, m_IDecpos, True), TransformN(rnull(Prodata.CPM_NRT), 9, m_IDecpos, True))

                If rnull(Prodata.CPM_Q1) <> 0 Then
                    ' Rates for an alternate pack are scaled from the base pack. For example, a
                    ' selling rate of 120 on a base pack of 12 gives 120 * 6 / 12 = 60 for a pack
                    ' of 6. A base pack of 0 is treated as 1, which avoids dividing by zero.
                    .Rows.Add(TransformN(rnull(Prodata.CPM_Q1), 5, 0, True), RnullS(Prodata.CPM_P1), TransformN((rnull(Prodata.CPM_SRT) * rnull(Prodata.CPM_Q1)) / IIf(rnull(Prodata.CPM_UN) = 0, 1, rnull(Prodata.CPM_UN)), 9, m_IDecpos, True), TransformN((rnull(Prodata.CPM_SRT) * rnull(Prodata.CPM_Q1)) / IIf(rnull(Prodata.CPM_UN) = 0, 1, rnull(Prodata.CPM_UN)), 9, m_IDecpos, True), TransformN((rnull(Prodata.CPM_NRT) * rnull(Prodata.CPM_Q1)) / IIf(rnull(Prodata.CPM_UN) = 0, 1, rnull(Prodata.CPM_UN)), 9, m_IDecpos, True))
                End If
                If rnull(Prodata.CPM_Q2) <> 0 Then
                    .Rows.Add(TransformN(rnull(Prodata.CPM_Q2), 5, 0, True), RnullS(Prodata.CPM_P2), TransformN((rnull(Prodata.CPM_SRT) * rnull(Prodata.CPM_Q2)) / IIf(rnull(Prodata.CPM_UN) = 0, 1, rnull(Prodata.CPM_UN)), 9, m_IDecpos, True), TransformN((rnull(Prodata.CPM_SRT) * rnull(Prodata.CPM_Q2)) / IIf(rnull(Prodata.CPM_UN) = 0, 1, rnull(Prodata.CPM_UN)), 9, m_IDecpos, True), TransformN((rnull(Prodata.CPM_NRT) * rnull(Prodata.CPM_Q2)) / IIf(rnull(Prodata.CPM_UN) = 0, 1, rnull(Prodata.CPM_UN)), 9, m_IDecpos, True))
                End If
            End With
            ' Column index 3 (p_mrp) holds the scaled selling rate. DgvPack_KeyDown reads the rate
            ' from that index, not from p_prt.
            DgvPack.DataSource = Dtsrch
            DgvPack.EnableHeadersVisualStyles = False
            DgvPack.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
            DgvPack.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            With DgvPack.Columns
                .Item("p_qty").Width = 50
                .Item("p_qty").HeaderText = "Qty"
                .Item("p_qty").DisplayIndex = 0
                .Item("p_qty").ReadOnly = True
                .Item("p_qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_qty").DefaultCellStyle.Format = "N0"

                .Item("p_pac").Width = 50
                .Item("p_pac").HeaderText = "Packing"
                .Item("p_pac").DisplayIndex = 1
                .Item("p_pac").ReadOnly = True

                .Item("p_prt").Width = 85
                .Item("p_prt").HeaderText = "Se.Rate"
                .Item("p_prt").ReadOnly = True
                .Item("p_prt").DisplayIndex = 2
                .Item("p_prt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_prt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_prt").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))

                .Item("p_mrp").Width = 85
                .Item("p_mrp").HeaderText = "M.R.P"
                .Item("p_mrp").ReadOnly = True
                .Item("p_mrp").DisplayIndex = 3
                .Item("p_mrp").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_mrp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Item("p_mrp").DefaultCellStyle.Format = "N" + LTrim(Str(m_IDecpos))

                .Item("p_nrt").Visible = False
            End With
            DgvPack.Visible = True
            DgvPack.Focus()
        End If
eventexitsub:
    End Sub

    ''' <summary>
    ''' Recalculates every coded row and the net total. The line amount is the quantity times the
    ''' cost in column 16, tax and cess come from the percentages in columns 9 and 19, and discount
    ''' D is zero. Any error leaves the totals partly updated and is swallowed.
    ''' </summary>
    Private Sub Calc_Total()
        Dim R, C, SI As Double
        Dim D, G, F, Disamt, taxamt, Coiamt, Coiamt2, DTtxamt, DTAMT As Double
        Try
            G = 0
            F = 0
            Totqty = 0
            DTAMT = 0
            DTtxamt = 0
            C = 0
            Coiamt = 0
            Coiamt2 = 0
            taxamt = 0
            Disamt = 0
            R = 0
            D = 0
            LblNet.Tag = 0 'ins  coin
            For I As Integer = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                    Totqty = Totqty + rnull(KtFlex1.TextMatrix(I, 3)) + rnull(KtFlex1.TextMatrix(I, 5))
                    G = rnull(KtFlex1.TextMatrix(I, 16))
                    ' In tax-inclusive mode, tax and cess are taken out of the cost first. For
                    ' example, 118 with 18% tax and no cess gives 118 / 118 * 100 = 100.
                    If m_Incl = 1 Then G = Math.Round(G / (100 + rnull(KtFlex1.TextMatrix(I, 9)) + rnull(KtFlex1.TextMatrix(I, 19))) * 100, m_IDecpos)
                    R = rnull(KtFlex1.TextMatrix(I, 3)) * G
                    D = 0
                    F = 0
                    SI = R - D
                    taxamt = Math.Round(SI * rnull(KtFlex1.TextMatrix(I, 9)) / 100, m_IDecpos)
                    Coiamt = Math.Round(SI * rnull(KtFlex1.TextMatrix(I, 19)) / 100, m_IDecpos)
                    Coiamt2 = Coiamt2 + Coiamt
                    DTtxamt = DTtxamt + taxamt
                    DTAMT = DTAMT + D
                    Disamt = Disamt + R
                    ' The serial number in column 0 is rewritten from the row index each time.
                    KtFlex1.TextMatrix(I, 0) = I
                    KtFlex1.TextMatrix(I, 10) = Trim(TransformN(R, 12, m_IDecpos, True))
                    KtFlex1.TextMatrix(I, 13) = Trim(TransformN(D, 12, m_IDecpos, True))
                    KtFlex1.TextMatrix(I, 14) = Trim(TransformN(taxamt, 12, m_IDecpos, True))
                    KtFlex1.TextMatrix(I, 22) = Trim(TransformN(Coiamt, 12, m_IDecpos, True))
                End If
            Next
            Ofamt = 0
            ' When tax is split in two, the total tax is rounded so that it divides evenly. For
            ' example, with 0 decimals a tax of 7 gives Math.Round(3.5) = 4, doubled to 8, because
            ' Math.Round rounds halves to the even number.
            If m_Sysc.Tax = 2 Then DTtxamt = Math.Round(DTtxamt / 2, m_IDecpos) * 2
            LblNet.Text = TransformN(Math.Round(Disamt - DTAMT + DTtxamt + Coiamt2 - Ofamt, m_IDecpos), 12, m_IDecpos, True)
            ' With whole-number rounding turned on, LblNet.Tag first holds the exact net and then
            ' the difference from the rounded net. For example, 1234.56 becomes 1235 with a Tag of
            ' 0.44, and Setdata2 sends that difference.
            If m_Sysc.Syrouoff = 100 Then
                LblNet.Tag = LblNet.Text
                LblNet.Text = TransformN(Math.Round(Disamt - DTAMT + DTtxamt + Coiamt2 - Ofamt, 0), 12, m_IDecpos, True)
                LblNet.Tag = Val(LblNet.Text) - Val(LblNet.Tag)
            End If
            KtFlex1.Tag = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the item grid as a header row plus one empty entry row, with 31 columns. Most
    ''' columns have width 0 but still hold the data that SetGrid2 and Calc_Total read, and the
    ''' column numbers used across the form follow the headers set here.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 9
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = &HAC7A3E
        ' Setting the rows to 0 before Clear and then back to 2 removes every old item row, not
        ' just the text in it.
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 31
        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 6000
        KtFlex1.ColWidth(3) = 1200
        KtFlex1.ColWidth(4) = 1200
        KtFlex1.ColWidth(5) = 0
        If Not m_Sysc.FreeinBilling Then KtFlex1.ColWidth(5) = 0
        KtFlex1.ColWidth(6) = 0
        KtFlex1.ColWidth(7) = 0
        KtFlex1.ColWidth(8) = 0
        KtFlex1.ColWidth(9) = 0
        KtFlex1.ColWidth(10) = 0
        KtFlex1.ColWidth(11) = 0
        KtFlex1.ColWidth(12) = 0
        KtFlex1.ColWidth(13) = 0
        If Not m_Sysc.Discountinbilling Then KtFlex1.ColWidth(13) = 0
        KtFlex1.ColWidth(14) = 0
        KtFlex1.ColWidth(15) = 0
        KtFlex1.ColWidth(16) = 0
        KtFlex1.ColWidth(17) = 0
        KtFlex1.ColWidth(18) = 0
        KtFlex1.ColWidth(19) = 0
        KtFlex1.ColWidth(20) = 0
        KtFlex1.ColWidth(21) = 0
        KtFlex1.ColWidth(22) = 0
        KtFlex1.ColWidth(23) = 0
        KtFlex1.ColWidth(24) = 0
        KtFlex1.ColWidth(25) = 0
        KtFlex1.ColWidth(26) = 0
        KtFlex1.ColWidth(27) = 0
        KtFlex1.ColWidth(28) = 0
        KtFlex1.ColWidth(29) = 0
        KtFlex1.ColWidth(30) = 10
        KtFlex1.TextMatrix(0, 0) = "Sn"
        KtFlex1.TextMatrix(0, 1) = "Code"
        KtFlex1.TextMatrix(0, 2) = "Product                 "
        KtFlex1.TextMatrix(0, 3) = "Qty"
        KtFlex1.TextMatrix(0, 4) = "PACK"
        KtFlex1.TextMatrix(0, 5) = "Free"
        KtFlex1.TextMatrix(0, 6) = "Rate"
        KtFlex1.TextMatrix(0, 7) = "M.R.P"
        KtFlex1.TextMatrix(0, 8) = "Disc%"
        KtFlex1.TextMatrix(0, 9) = "Tax%"
        KtFlex1.TextMatrix(0, 10) = "Amount"
        KtFlex1.TextMatrix(0, 11) = "STID"
        KtFlex1.TextMatrix(0, 12) = "INV"
        KtFlex1.TextMatrix(0, 13) = "Dis.Amount"
        KtFlex1.TextMatrix(0, 14) = "Tax Amount"
        KtFlex1.TextMatrix(0, 15) = "Dept"
        KtFlex1.TextMatrix(0, 16) = "NRT"
        KtFlex1.TextMatrix(0, 17) = "Remark"
        KtFlex1.TextMatrix(0, 18) = "Ocod"
        KtFlex1.TextMatrix(0, 19) = "Cess"
        KtFlex1.TextMatrix(0, 20) = "Cess2"
        KtFlex1.TextMatrix(0, 21) = "Art"
        KtFlex1.TextMatrix(0, 22) = "Cessamt"
        KtFlex1.TextMatrix(0, 23) = "PMID"
        KtFlex1.TextMatrix(0, 24) = "PMUN"
        KtFlex1.TextMatrix(0, 25) = "STOCK"
        KtFlex1.TextMatrix(0, 26) = "SPACK"
        KtFlex1.TextMatrix(0, 27) = "DCQTY"
        KtFlex1.TextMatrix(0, 28) = "DCSTCOD"
        KtFlex1.TextMatrix(0, 29) = "DCSTID"
        KtFlex1.TextMatrix(0, 30) = "DUMMY"
        If m_Sysc.Tax = 0 Then
            KtFlex1.ColWidth(7) = 0
            KtFlex1.ColWidth(9) = 0
            KtFlex1.ColWidth(14) = 0
        End If
        KtFlex1.ColAlignment(1) = 1
        KtFlex1.ColAlignment(2) = 1
        KtFlex1.ValidChar = Valid_string
        KtFlex1.SkipCol = "00,02,04,07,09,10,13"
        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 25, 0)
        ' Quantity columns use m_Iqtypos decimals, and the rate column uses m_IDecpos decimals.
        KtFlex1.ColFormat(3, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(8, Flexsg.sgFormat.Numeric, 6, 2)
        KtFlex1.ColFormat(17, Flexsg.sgFormat.General, 100, 0)
        ' Running the totals on the empty grid resets LblNet to zero.
        Call Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub

    Private Sub JobMas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Normal

    End Sub
    ''' <summary>
    ''' Turning validation off lets the form close even while a field such as an empty branch would
    ''' cancel its Validating event. e.Cancel is cleared because a failed validation may already
    ''' have set it.
    ''' </summary>
    Private Sub SpRct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub
    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape asks before closing, with No as the default button.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                Me.Close()
            Else
            End If
        ElseIf e.KeyCode = Keys.Return Then
            ' Enter moves to the next control, except on buttons and grid views, where Enter keeps
            ' its normal action.
            If TypeOf Me.ActiveControl Is System.Windows.Forms.Button Or TypeOf Me.ActiveControl Is System.Windows.Forms.DataGridView Then
            Else
                SendKeys.Send("{tab}")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stops semicolons from being typed. TxtDet_KeyDown uses ";" to swap commas out and back in
    ''' around the Arabic conversion.
    ''' </summary>
    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ";" Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub
    ''' <summary>
    ''' The branch is validated first because the job number proposed by BtnAdd_Click is read from
    ''' the branch table.
    ''' </summary>
    Private Sub SpRct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call txtBranch_Validating(Me, Nothing)
        Call TxtCucod_Validating(Me, Nothing)
        Call TxtRc_Validating(Me, Nothing)
        Call BtnAdd_Click(Me, Nothing)

    End Sub
    Private Sub txtBranch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                txtBranch.Text = ""
                m_SrchBranch(txtBranch, "")
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' An empty or unknown branch keeps the focus in the box. A known branch sets the label, the
    ''' Tag id and the global stock check setting, and switching to a different branch id starts a
    ''' new job, because the job number depends on the branch.
    ''' </summary>
    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        Try
            If Len(Trim(txtBranch.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
            If BRdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            Else
                LblBranch.Text = BRdata.Brnm
                ' The id is compared before Tag is overwritten. On first load the Tag is empty, so
                ' Val gives 0 and any real branch counts as a change.
                Dim BrChanged As Boolean = Val(txtBranch.Tag) <> Val(BRdata.Brid)
                txtBranch.Tag = BRdata.Brid

                m_Stockcheck = BRdata.StockCheck
                If BrChanged Then Call BtnAdd_Click(Me, e)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter applies the chosen pack to the current grid row. On Error Resume Next means a failing
    ''' step, such as having no current row, is skipped and the following steps still run.
    ''' </summary>
    Private Sub DgvPack_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DgvPack.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            If rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4)) <> rnull(DgvPack.Item(0, DgvPack.CurrentRow.Index).Value) Then
                KtFlex1.TextMatrix(KtFlex1.Row, 4) = rnull(DgvPack.Item(0, DgvPack.CurrentRow.Index).Value)
                ' The pack rate from the row replaces the grid rate only when the customer has no
                ' contract price.
                If Prodata.Conprice = 0 Then KtFlex1.TextMatrix(KtFlex1.Row, 6) = rnull(DgvPack.Item(3, DgvPack.CurrentRow.Index).Value)

            End If
            KtFlex1.TextMatrix(KtFlex1.Row, 26) = RnullS(DgvPack.Item(1, DgvPack.CurrentRow.Index).Value)
            Dim Im As Double
            ' Here the stock check counts base units, which is quantity times pack size. For
            ' example, 2 packs of 12 need 24 units, and with a TUstock of 20 the warning appears.
            Im = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3)) * rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4))
            If Im > TUstock And Prodata.CPm_Inv = 0 Then
                MsgBox("Insufficient Stock")
                If m_Sysc.Adhoc = 0 Then
                    KtFlex1.TextMatrix(KtFlex1.Row, 3) = 0
                    KtFlex1.CtlText = ""
                    KtFlex1.Col = 3
                End If
            End If

            DgvPack.Visible = False
            Calc_Total()
            KtFlex1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on a batch row stores its batch id and cost on the current grid row and closes the
    ''' batch panel.
    ''' </summary>
    Private Sub DgStock_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DgStock.KeyDown
        If e.KeyCode = Keys.Enter Then
            Stid = rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("st_id").Value)
            KtFlex1.TextMatrix(KtFlex1.Row, 11) = Stid

            KtFlex1.TextMatrix(KtFlex1.Row, 16) = rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("st_nrt").Value)
            FraStock.Visible = False
            KtFlex1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Checks that quantity, party, description and branch are filled, in that order, and puts the
    ''' focus on the first one that is missing. The form closes after SaveData returns, including
    ''' when the save message was shown.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Val(Txtqty.Text) = 0 Then
            MsgBox("Qty not entered")
            Txtqty.Focus()
            Exit Sub
        End If
        If Len(Trim(TxtCucod.Text)) = 0 Then
            MsgBox("Party Not Entered")
            TxtCucod.Focus()
            Exit Sub
        End If
        If Len(Trim(TxtDes.Text)) = 0 Then
            MsgBox("Description Not Entered")
            TxtDes.Focus()
            Exit Sub
        End If
        If Len(Trim(txtBranch.Text)) = 0 Then
            MsgBox("Branch Code Not Entered")
            txtBranch.Focus()
            Exit Sub
        End If
        SaveData()
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Any entry into the job number box clears the details and the item grid, so the job that is
    ''' then typed or picked is loaded into clean fields.
    ''' </summary>
    Private Sub TxtJobNo_GotFocus(sender As Object, e As System.EventArgs) Handles TxtJobNo.GotFocus
        Call ClearAll()
    End Sub

    Private Sub TxtFrom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtJobNo.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 picks a job, and the Tab that follows moves the focus on, which makes the job
            ' number validate.
            m_srchJOBMAS(TxtJobNo)
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub TxtFrom_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtJobNo.Validating
        ' Moving to Add, Edit, Exit or the branch box skips the lookup, so those controls can be
        ' used without loading a job.
        If ActiveControl Is BtnAdd Or ActiveControl Is BtnEdit Or ActiveControl Is BtnExit Or ActiveControl Is txtBranch Then
            Exit Sub
        End If
        JOBDataFn.GetJobmas(Trim(TxtJobNo.Text), Trim(txtBranch.Text), JOBData)
        ' A number with no stored job becomes a new job under the typed number.
        If JOBData.JmExists = False Then
            Editing = False
            Exit Sub
        Else
            Editing = True
            Scatter()
        End If
    End Sub
    Private Sub TxtFrom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Clears the form and proposes the next job number for the branch: "J-", then the branch
    ''' prefix, then BR_JOBNO + 1. For example, prefix "A" and BR_JOBNO 100 give "J-A101". Str puts
    ''' a leading space before a positive number, and Trim removes it.
    ''' </summary>
    Private Sub BtnAdd_Click(sender As Object, e As System.EventArgs) Handles BtnAdd.Click
        Call ClearAll()
        ' Add and Edit take turns on top of each other, so after Add the Edit button is the one
        ' shown.
        BtnEdit.BringToFront()
        Dim Dst As New DataSet
        Srv.Url = m_URL
        ' Single quotes in the branch code are doubled before the code goes into the query text.
        Dim Query As String = "SELECT BR_JOBNO,br_prefix FROM BRMAS WITH (NOLOCK) WHERE BR_COD='" + Replace(Trim(txtBranch.Text), "'", "''") + "'"
        Dst = Srv.fvGetAQUERY(m_Constring, Query, "YOUR_SERVICE_USER", "YOUR_SERVICE_KEY")
        TxtJobNo.Text = "J-" + Trim(RnullS(Dst.Tables(0).Rows(0)("br_prefix"))) + Trim(Str(rnull(Dst.Tables(0).Rows(0)("br_JOBNO")) + 1))
        Editing = False

    End Sub

    Private Sub TxtRc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then m_srchRepMas(TxtRc)
    End Sub
    ''' <summary>
    ''' Leaving for Exit skips the check. An unknown rep opens the search, keeps the focus only when
    ''' a CancelEventArgs is given, and tabs on when a code was picked. A known rep fills the name
    ''' label and the Tag id.
    ''' </summary>
    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        With RepdataFn
            If ActiveControl Is BtnExit Then
                Exit Sub
            End If
            .GetRepMas(TxtRc.Text, Repdata)
            If Repdata.CRM_EXIST = False Then
                If e IsNot Nothing Then e.Cancel = True
                m_srchRepMas(TxtRc)
                If Len(Trim(TxtRc.Text)) <> 0 Then SendKeys.Send("{tab}")
            Else
                LblRc.Text = Repdata.CRM_NM
                TxtRc.Tag = Repdata.CRM_ID
            End If
        End With
    End Sub
    Private Sub TxtCucod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCucod.KeyDown
        ' The search lists only accounts of unit type CA, BA or SD, the same types that validation
        ' accepts.
        If e.KeyCode = Keys.F3 Then m_SrchAcmas(TxtCucod, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
    End Sub

    ''' <summary>
    ''' The party must exist, have type "1" and have unit type CA, BA or SD, or the focus stays in
    ''' the box. A valid party fills the name and id, and gives its default rep when the rep box is
    ''' empty.
    ''' </summary>
    Private Sub TxtCucod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCucod.Validating
        Try
            If ActiveControl Is BtnExit Then
                Exit Sub
            End If
            With Cusdatafn
                .GetAcmas(TxtCucod.Text, Cusdata, DbService1)
                If Cusdata.AcExists = True Then
                    If Cusdata.Actyp <> "1" Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" And Cusdata.AcUntyp <> "SD" Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    LblParty.Text = Cusdata.Acnm
                    TxtCucod.Tag = Cusdata.Acid
                    If Trim(TxtRc.Text) = "" Then
                        TxtRc.Text = Cusdata.Adrc
                    End If
                Else
                    e.Cancel = True
                    Exit Sub
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Switches to editing an existing job: Add comes back on top, the fields are cleared and the
    ''' focus goes to the job number.
    ''' </summary>
    Private Sub BtnEdit_Click(sender As Object, e As System.EventArgs) Handles BtnEdit.Click
        BtnAdd.BringToFront()
        TxtJobNo.Text = ""
        ClearAll()
        TxtJobNo.Enabled = True
        TxtJobNo.Focus()
    End Sub

    Private Sub TxtJobCod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtJobCod.KeyDown
        ' The job code search is limited to products of inventory type 3.
        If e.KeyCode = Keys.F3 Then m_srchpromas(TxtJobCod, "isnull(pm_inv,0)=3")
    End Sub
    Private Sub TxtJobCod_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtJobCod.TextChanged
    End Sub
    ''' <summary>
    ''' Turns the typed job code into a product code, using the global branch code instead of
    ''' txtBranch, and loads it. An unknown code keeps the focus in the box. The product name
    ''' becomes the description only when TxtDes is blank. Prodata is shared with the item grid, so
    ''' this replaces the product loaded last.
    ''' </summary>
    Private Sub TxtJobCod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtJobCod.Validating
        Try
            If ActiveControl Is BtnExit Then
                Exit Sub
            End If
            TxtJobCod.Text = Prodatafn.GetBarcode(Trim(TxtJobCod.Text), 0, m_BranchCode)
            Prodatafn.GetProMas(TxtJobCod.Text, Prodata)

            If Prodata.CPM_EXIST = True Then
                If Trim(TxtDes.Text) = "" Then
                    TxtDes.Text = Prodata.CPM_NM
                End If
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDet.KeyDown
        ' Ctrl+T fills the second description with TxtDes converted through ToArabic for
        ' m_Sysc.SyLL. Commas are turned into ";" before the conversion and back afterwards.
        If e.Control = True AndAlso e.KeyCode = Keys.T Then

            TxtDet.Text = Replace(ToArabic(Replace(TxtDes.Text, ",", ";"), m_Sysc.SyLL), ";", ",")
        End If
    End Sub

    Private Sub Txtqty_TextChanged(sender As Object, e As System.EventArgs) Handles Txtqty.TextChanged
        ' Both boxes refresh the amount preview as quantity times rate. Val reads text that is
        ' empty or not a number as 0.
        LblAmount.Text = TransformN(Val(Txtqty.Text) * Val(TxtRate.Text), 12, m_IDecpos, True)
    End Sub

    Private Sub TxtRate_TextChanged(sender As Object, e As System.EventArgs) Handles TxtRate.TextChanged
        LblAmount.Text = TransformN(Val(Txtqty.Text) * Val(TxtRate.Text), 12, m_IDecpos, True)
    End Sub

    ''' <summary>
    ''' Opens the product search dialog and returns the pick through Pctrl. It shows name and
    ''' company columns when m_Sysc.Partno is 0; otherwise it shows part number, branch stock for
    ''' the current branch id, cost and rack. Both lists leave out inventory type 3 and inactive
    ''' products and show at most 200 rows.
    ''' </summary>
    Sub m_srchpromasBILL(ByVal Pctrl As Control)
        Dim B As New Search_FrmNew, Zret(6) As String
        Dim sQuery As String
        Dim sHead As String
        If m_Sysc.Partno = 0 Then
            sQuery = "SELECT TOP 200 " &
                   "max(pm_nm) pm_nm ," &
                   "max(cm_nm) cm_nm," &
                   "max(str(pm_srt,9,2)) pm_srt," &
                   "max(str(pm_mrp,9,2)) pm_mrp," &
                   "max(pm_barcode) pm_mbcod, " &
                   "max(pm_cod) pm_cod " &
                   "FROM promas with (nolock) " &
                   "LEFT JOIN commas ON (PM_CC=CM_COD) " &
                   "where isnull(pm_inv,0)<>3 and isnull(pm_inactive,0)<>1 "
            sHead = "Name                                 |" &
                  "Company                             |" &
                  "Se.Rate   |" &
                  "M.R.P     |" &
                  "M.Barcode       |" &
                  "Code        "
            Zret(0) = "pm_nm"
            Zret(1) = "cm_nm"
            Zret(2) = "pm_srt"
            Zret(3) = "pm_mrp"
            Zret(4) = "pm_mbcod"
            Zret(5) = "pm_cod"


            B.RtnControl = Pctrl
            B.SearchData(sQuery, "pm_nm", "pm_nm", Pctrl.Text, 5, sHead, Zret, "D", "pm_cod")
        Else
            sQuery = "SELECT TOP 200 " &
                     "max(pm_barcode) pm_barcode," &
                     "max(pm_nm) pm_nm ," &
                     "MAX(ISNULL(VST_QTY,0)) Stock," &
                     "max(str(pm_srt,9,2)) pm_srt," &
                     "max(str(pm_crt,9,2)) pm_crt," &
                     "max(VBK_RACKNO) RACK, max(pm_cod) pm_cod " &
                     "FROM promas with (nolock) " &
                     "LEFT JOIN VIEWBRSTOCK ON (PM_ID=VST_PMID AND VST_BRID=" & Val(txtBranch.Tag) & ") " &
                     "where isnull(pm_inv,0)<>3  and isnull(pm_inactive,0)<>1 "

            sHead = "Part No                        |" &
                       "Name                                 |" &
                       "Stock            |" &
                       "Se.Rate   |" &
                       "C.Price     |" &
                       "Rack         |" &
                       "Code        "
            Zret(0) = "pm_barcode"
            Zret(1) = "pm_nm"
            Zret(2) = "Stock"
            Zret(3) = "pm_srt"
            Zret(4) = "pm_crt"
            Zret(5) = "RACK"
            Zret(6) = "pm_cod"


            B.RtnControl = Pctrl
            B.Width = Me.Width
            B.SearchData(sQuery, "pm_barcode", "pm_barcode", Pctrl.Text, 6, sHead, Zret, "D", "pm_cod", 2)
        End If
        ' The dialog is modal, so callers can read Pctrl.Text for the picked code once it closes.
        B.ShowDialog()
    End Sub
    ''' <summary>
    ''' Loads the batches of the product in TxtPc for the branch, leaves out expired ones, and fills
    ''' DgStock. It sets TUstock to the usable quantity and Avgcost to the lowest cost, writes a
    ''' pack breakdown of the stock to grid column 25, and sets Multirate.
    ''' </summary>
    Private Sub Showstock(ByVal Opt, ByVal Id)
        Dim Dtsrch As New DataTable
        Dim DtShow As DataTable
        Dim St, Drv, NRT, Ustock, Pustock As Double
        DtShow = New DataTable
        Dim FUStr As String
        St = 0
        DgStock.Refresh()
        DtShow = New DataTable
        Tstock = 0
        St = 0
        TUstock = 0
        Multirate = False
        Avgcost = 0
        Billdatafn.GetStockshow(TxtPc.Text, Opt, Dtsrch, Id, Trim(txtBranch.Text))
        DtShow.Columns.Add(New DataColumn("ST_BN", GetType(String)))
        DtShow.Columns.Add(New DataColumn("ST_EXP", GetType(String)))
        DtShow.Columns.Add(New DataColumn("ST_QTY", GetType(String)))
        DtShow.Columns.Add(New DataColumn("ST_SRT", GetType(String)))
        DtShow.Columns.Add(New DataColumn("ST_MRP", GetType(String)))
        DtShow.Columns.Add(New DataColumn("ST_ID", GetType(String)))
        DtShow.Columns.Add(New DataColumn("ST_BARCODE", GetType(String)))
        DtShow.Columns.Add(New DataColumn("ST_DT", GetType(String)))
        DtShow.Columns.Add(New DataColumn("ST_NRT", GetType(String)))
        DgStock.DataSource = DtShow
        Drv = 0

        For Each rw As DataRow In Dtsrch.Rows
            ' The yyyy-MM-dd strings sort like dates, so a batch whose expiry is on or before
            ' m_Date is skipped. Expiry values of 1900-01-01 or 1899-12-31 skip the expiry test,
            ' so those batches are kept.
            If Format(Rnulld(rw!ST_EXP), "yyyy-MM-dd") <> "1900-01-01" And Format(Rnulld(rw!ST_EXP), "yyyy-MM-dd") <> "1899-12-31" Then
                If Format(rw!ST_EXP, "yyyy-MM-dd") <= Format(m_Date, "yyyy-MM-dd") Then GoTo Vadddet
            End If
            ' Only batches next to each other are compared. For example, costs 10, 10, 12 set
            ' Multirate at the third batch.
            If Drv = 0 Then Drv = rnull(rw!ST_NRT)
            If Drv <> rnull(rw!st_Nrt) Then
                Multirate = True
            End If
            Drv = rnull(rw!ST_NRT)
            TUstock = TUstock + rnull(rw!ST_QTY)
            ' St keeps the smallest cost, but a batch with cost 0 resets it, and the next batch
            ' then starts it again.
            If St = 0 Or St > rnull(rw!ST_NRT) Then St = rnull(rw!ST_NRT)

            With DtShow
                .Rows.Add(RnullS(rw!ST_BN), RnullS(rw!ST_EXP), TransformN(rnull(rw!ST_QTY), 10, 3, True), TransformN(rnull(rw!ST_SRT), 10, m_IDecpos, True), TransformN(rnull(rw!ST_mrp), 10, m_IDecpos, True), rnull(rw!ST_ID), RnullS(rw!ST_BARCODE), Format(Rnulld(rw!ST_DT), "dd/MM/yyyy"), rnull(rw!ST_NRT))
            End With
Vadddet:
        Next
        ' The label shows the batch total before the adjustment below, while LblStock.Tag and
        ' TUstock include it.
        LblStock.Text = TransformN(TUstock, 8, 0, True)
        ' When the row's code matches the code kept in column 28, the quantity in column 27 is
        ' added back to the usable stock.
        If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 28))) Then
            TUstock = TUstock + rnull(KtFlex1.TextMatrix(KtFlex1.Row, 27))
        End If
        LblStock.Tag = TUstock
        Avgcost = St
        DgStock.EnableHeadersVisualStyles = False
        DgStock.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgStock.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgStock.Columns

            .Item("ST_BN").Width = 70
            .Item("ST_BN").HeaderText = "Batch"
            .Item("ST_BN").DisplayIndex = 0
            .Item("ST_BN").ReadOnly = True

            .Item("ST_EXP").Width = 60
            .Item("ST_EXP").HeaderText = "Ex.Dt"
            .Item("ST_EXP").DisplayIndex = 1
            .Item("ST_EXP").ReadOnly = True
            .Item("ST_EXP").Visible = False

            .Item("ST_QTY").Width = 100
            .Item("ST_QTY").HeaderText = ".Qty"
            .Item("ST_QTY").DisplayIndex = 2
            .Item("ST_QTY").ReadOnly = True

            .Item("ST_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_QTY").DefaultCellStyle.Format = "N3"

            .Item("ST_SRT").Width = 100
            .Item("ST_SRT").HeaderText = "Se.Rate"
            .Item("ST_SRT").DisplayIndex = 3
            .Item("ST_SRT").ReadOnly = True
            .Item("ST_SRT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_SRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_SRT").DefaultCellStyle.Format = "N" + Trim(Str(m_IDecpos))

            .Item("ST_MRP").Width = 100
            .Item("ST_MRP").HeaderText = "M.R.P"
            .Item("ST_MRP").DisplayIndex = 4
            .Item("ST_MRP").ReadOnly = True
            .Item("ST_MRP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_MRP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_MRP").DefaultCellStyle.Format = "N" + Trim(Str(m_IDecpos))

            .Item("ST_ID").Width = 100
            .Item("ST_ID").HeaderText = "Pack"
            .Item("ST_ID").DisplayIndex = 5
            .Item("ST_ID").ReadOnly = True
            .Item("ST_ID").Visible = False

            .Item("ST_BARCODE").Width = 70
            .Item("ST_BARCODE").HeaderText = "Batch"
            .Item("ST_BARCODE").DisplayIndex = 0
            .Item("ST_BARCODE").Visible = False

            .Item("ST_DT").HeaderText = "Date"
            .Item("ST_SRT").Visible = False
            .Item("ST_NRT").Width = 100
            .Item("ST_NRT").HeaderText = "Cost"
            .Item("ST_NRT").DisplayIndex = 3
            .Item("ST_NRT").ReadOnly = True
            .Item("ST_NRT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_NRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_NRT").DefaultCellStyle.Format = "N" + Trim(Str(m_IDecpos))
        End With

        ' Breaks TUstock into counts of the base pack and the two alternate packs. The largest
        ' size takes ConInt of the stock divided by that size, and what is left is shared among
        ' the smaller sizes in order of size. Each size is used only when it is larger than both
        ' of the others, so a pack size of 0 never becomes a divisor here.
        Dim Ct, Cq1, Cq2, CT1, Ct2 As Double
        Ct = 0
        CT1 = 0
        Ct2 = 0
        If Prodata.CPM_UN > Prodata.CPM_Q1 And Prodata.CPM_UN > Prodata.CPM_Q2 Then
            Ct = ConInt(TUstock / Prodata.CPM_UN)
            If Prodata.CPM_Q1 > Prodata.CPM_Q2 Then
                CT1 = Ct * Prodata.CPM_UN
                CT1 = TUstock - CT1
                CT1 = ConInt(CT1 / Prodata.CPM_Q1)
                If Prodata.CPM_Q2 <> 0 Then
                    Ct2 = Ct * Prodata.CPM_UN
                    Ct2 = Ct2 + CT1 * Prodata.CPM_Q1
                    Ct2 = TUstock - Ct2
                    Ct2 = ConInt(Ct2 / Prodata.CPM_Q2)
                End If
            Else
                If Prodata.CPM_Q2 <> 0 Then
                    Ct2 = Ct * Prodata.CPM_UN
                    Ct2 = TUstock - Ct2
                    Ct2 = ConInt(Ct2 / Prodata.CPM_Q2)
                End If
                If Prodata.CPM_Q1 <> 0 Then
                    CT1 = Ct * Prodata.CPM_UN
                    CT1 = CT1 + Ct2 * Prodata.CPM_Q2
                    CT1 = TUstock - CT1
                    CT1 = ConInt(CT1 / Prodata.CPM_Q1)
                End If
            End If
        End If
        If Prodata.CPM_Q1 > Prodata.CPM_UN And Prodata.CPM_Q1 > Prodata.CPM_Q2 Then
            CT1 = ConInt(TUstock / Prodata.CPM_Q1)
            If Prodata.CPM_UN > Prodata.CPM_Q2 Then
                Ct = CT1 * Prodata.CPM_Q1
                Ct = TUstock - Ct
                Ct = ConInt(Ct / Prodata.CPM_UN)
                If Prodata.CPM_Q2 <> 0 Then
                    Ct2 = Ct * Prodata.CPM_UN
                    Ct2 = Ct2 + CT1 * Prodata.CPM_Q1
                    Ct2 = TUstock - Ct2
                    Ct2 = ConInt(Ct2 / Prodata.CPM_Q2)
                End If
            Else
                If Prodata.CPM_Q2 <> 0 Then
                    Ct2 = CT1 * Prodata.CPM_Q1
                    Ct2 = TUstock - Ct2
                    Ct2 = ConInt(Ct2 / Prodata.CPM_Q2)
                End If
                If Prodata.CPM_UN <> 0 Then
                    Ct = Ct2 * Prodata.CPM_Q2
                    Ct = Ct + CT1 * Prodata.CPM_Q1
                    Ct = TUstock - Ct
                    Ct = ConInt(Ct / Prodata.CPM_UN)
                End If
            End If
        End If
        If Prodata.CPM_Q2 > Prodata.CPM_UN And Prodata.CPM_Q2 > Prodata.CPM_Q1 Then
            Ct2 = ConInt(TUstock / Prodata.CPM_Q2)
            If Prodata.CPM_UN > Prodata.CPM_Q1 Then
                Ct = Ct2 * Prodata.CPM_Q2
                Ct = TUstock - Ct
                Ct = ConInt(Ct / Prodata.CPM_UN)
                If Prodata.CPM_Q1 <> 0 Then
                    CT1 = Ct * Prodata.CPM_UN
                    CT1 = CT1 + Ct2 * Prodata.CPM_Q2
                    CT1 = TUstock - CT1
                    CT1 = ConInt(CT1 / Prodata.CPM_Q1)
                End If
            Else
                If Prodata.CPM_Q1 <> 0 Then
                    CT1 = Ct2 * Prodata.CPM_Q2
                    CT1 = TUstock - CT1
                    CT1 = ConInt(CT1 / Prodata.CPM_Q1)
                End If
                If Prodata.CPM_UN <> 0 Then
                    Ct = Ct2 * Prodata.CPM_Q2
                    Ct = Ct + CT1 * Prodata.CPM_Q1
                    Ct = TUstock - Ct
                    Ct = ConInt(Ct / Prodata.CPM_UN)
                End If
            End If
        End If
        ' For example, a count of 2 for a base pack named BOX of size 12 adds "2 BOX(12) - ". No
        ' stock, or no counts that are not zero, gives "NIL".
        FUStr = ""
        If TUstock <> 0 Then
            If Ct <> 0 Then
                FUStr = Trim(Str(Ct)) + " " + Prodata.CPM_UNP + "(" + Trim(Str(Prodata.CPM_UN)) + ") - "
            End If
            If CT1 <> 0 Then
                FUStr = FUStr + " " + Trim(Str(CT1)) + " " + Prodata.CPM_P1 + "(" + Trim(Str(Prodata.CPM_Q1)) + ") - "
            End If
            If Ct2 <> 0 Then
                FUStr = FUStr + " " + Trim(Str(Ct2)) + " " + Prodata.CPM_P2 + "(" + Trim(Str(Prodata.CPM_Q2)) + ")  "
            End If
        Else
            FUStr = "NIL"
        End If
        If Len(Trim(FUStr)) = 0 Then FUStr = "NIL"
        KtFlex1.TextMatrix(KtFlex1.Row, 25) = FUStr
        ' The warning is only turned on here, so it stays visible for later products until
        ' something else hides it.
        If Multirate = True Then
            LblWar.Text = "Multiple Cost Exists ! Press F8 to select Batch if Required"
            LblWar.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Called from SaveData after the job is stored, not from a button. It posts the grid items as
    ''' an issue against the saved job.
    ''' </summary>
    Private Sub BtnCashOk_Click()
        Dim BillNo As String
        BillNo = ""
        TxtPc.Enabled = True
        If Setdata2() = True Then Billdatafn.UpdateJOBISSUE(Billdata, BillNo)
    End Sub
End Class
End Namespace
