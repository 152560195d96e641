Imports System.IO
Namespace allaNia
''' <summary>
''' Tools > Document No Initilization: the last document numbers of every branch (the counters the
''' Branch Master keeps, read through ClassBranchFn.GetBrmas) in a grid; Save writes them all
''' back (FsUpdateInitDocno), so each branch's next documents number on from them.
''' </summary>
Public Class VoucherInit
    Private Srv As New DBService.DBService
    Private BrdataFn As New ClassBranchFn
    ''' <summary>
    ''' The name "Table" becomes the element name of each row when the table is written as XML on
    ''' Save.
    ''' </summary>
    Private DocDt As New DataTable("Table")
    ' The counters' columns (as the Branch Master sends them) and their captions.
    Private ReadOnly Cols() As String = {"CBR_DCNO", "CBR_CASH", "CBR_SRETNO", "CBR_EXPORT", "CBR_QUOT", "CBR_TFRNO", "CBR_GRN", "CBR_DBNT", "CBR_CRNT", "CBR_ADJNO", "CBR_PRV"}
    ''' <summary>
    ''' Captions are matched to Cols by index in the Load loop, so both arrays must keep the same
    ''' order and length.
    ''' </summary>
    Private ReadOnly Heads() As String = {"Dc.No", "Sales Bill No.", "Sales Return No.", "Export Bill No.", "Quote. No.", "Transfer Sales Bill No.", "G.R No.",
        "Debit Note No.", "Credit Note No.", "Adj. No", "Purchase Return No."}

    Private Sub VoucherInit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        WindowState = FormWindowState.Normal
    End Sub

    Private Sub VoucherInit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Turns off validation and clears any cancel, so a cell that fails validation cannot keep
        ' the form open.
        AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub VoucherInit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim BrDt As New DataTable
        Dim Brdata As ClassBranch

        DocDt.Columns.Add("CBR_COD", GetType(String))
        DocDt.Columns.Add("CBR_NM", GetType(String))
        ' Counter columns are added in the order of Cols, after code and name.
        For Each C As String In Cols
            DocDt.Columns.Add(C, GetType(Double))
        Next
        ' Fills BrDt with the branch list; each row's BR_COD then drives a separate Branch Master
        ' lookup.
        Call New ClassBrmasFn().GetBranchall(BrDt)
        For Each dtr As DataRow In BrDt.Rows
            Brdata = New ClassBranch
            BrdataFn.GetBrmas(RnullS(dtr.Item("BR_COD")), Brdata)
            ' Values are added by position, so their order must match the columns: code, name,
            ' then the Cols order.
            DocDt.Rows.Add(Brdata.CbrCODE, Brdata.Cbrname, Brdata.CbrDcno, Brdata.Cbrcash, Brdata.CbrSretNo, Brdata.CBrExport, Brdata.Cbrper, Brdata.CBrTfrno,
                           Brdata.Cbrgrn, Brdata.Cbrdbnt, Brdata.Cbrcrnt, Brdata.Cbradjno, Brdata.Cbrprv)
        Next
        DgvDoc.DataSource = DocDt
        DgvDoc.Columns("CBR_COD").HeaderText = "Code"
        ' Code and name stay read-only, so only the counters can be edited.
        DgvDoc.Columns("CBR_COD").ReadOnly = True
        DgvDoc.Columns("CBR_NM").HeaderText = "Branch"
        DgvDoc.Columns("CBR_NM").ReadOnly = True
        For i = 0 To Cols.Length - 1
            DgvDoc.Columns(Cols(i)).HeaderText = Heads(i)
        Next
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Close()
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim sr As New StringWriter
        Dim Rslt As String
        ' Commits a cell still being edited, so the value just typed goes into the save.
        DgvDoc.EndEdit()
        ' DefaultButton2 makes No the default answer, so pressing Enter does not save.
        If MsgBox("Confirm", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then Exit Sub
        ' Every branch row, edited or not, is written as one XML string.
        DocDt.WriteXml(sr)
        Srv.Url = m_URL
        Rslt = Srv.FsUpdateInitDocno(sr.ToString, m_Constring)
        ' Any reply other than "1" is shown as the error, and the form stays open with the edits
        ' still in place.
        If Rslt <> "1" Then
            MessageBox.Show(Rslt)
            Exit Sub
        End If
        MsgBox("Over")
        Close()
    End Sub
End Class
End Namespace
