Imports allaNia

''' <summary>Faults of Transfer Billing, DC Return and the login. Codes start with H7 so no
''' other test meets them.</summary>
Public Class TransferBillingAndUserFaultTests
    ''' <summary>Transfer Billing, opened as the older main window's Transfer Bill item opens it.</summary>
    Private Shared Function Transfer(m As Mainform) As TFRBilling
        ' The form is created directly and given the main window as its MDI parent. DoEvents lets
        ' Load finish before the test starts typing.
        Dim f As New TFRBilling
        f.MdiParent = m
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' The Close helper sets modal closing and Yes answers for CloseAll, so any question asked
    ''' while the windows close is accepted. Both flags are reset in Finally.
    ''' </summary>
    Private Shared Sub Close()
        Ui.CloseModalForms = True
        Ui.AnswerYes = True
        Try
            CloseAll()
        Finally
            Ui.CloseModalForms = False
            Ui.AnswerYes = False
        End Try
    End Sub

    ''' <summary>
    ''' This counts every exit question seen so far, taking the same lock on Messages that Ui takes
    ''' when it adds to the list.
    ''' </summary>
    Private Shared Function ExitQuestions() As Integer
        SyncLock Ui.Messages
            Return Ui.Messages.Where(Function(x) x = "Do You Want to Exit").Count()
        End SyncLock
    End Function

    ''' <summary>
    ''' A product code is committed in the item grid of Transfer Billing. The row must then show the
    ''' product's name, and the stock label must show its 40 in branch HO.
    ''' </summary>
    <Fact>
    Public Sub Transfer_billing_shows_the_stock_of_a_product_code_entered()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   ' Both inserts are guarded by "not exists", so reruns keep the rows made the
                   ' first time.
                   Exec("insert into promas (pm_cod, pm_nm, pm_un, pm_srt, pm_mrp) select 'H7TS', 'ITEM H7TS', 1, 10, 10 where not exists (select 1 from promas where pm_cod = 'H7TS')",
                        "insert into stomas (st_cod, st_pmid, st_brcod, st_qty, st_nrt, st_srt, st_mrp) select 'H7TS', pm_id, 'HO', 40, 5, 10, 10 from promas where pm_cod = 'H7TS' and not exists (select 1 from stomas where st_cod = 'H7TS')")
                   Dim f = Transfer(m)
                   Try
                       ' The code typed into the first line's code cell and committed as Enter does (here
                       ' Mono makes the first cell current first, whatever cell is asked for).
                       Dim g = f.DgvItem
                       g.CurrentCell = g(0, 0)
                       ' Column 1 is the code cell; after the commit, column 2 holds the name.
                       g.CurrentCell = g(1, 0)
                       ' BeginEdit returns False when editing cannot start, which fails the test
                       ' here instead of later.
                       Assert.True(g.BeginEdit(True))
                       g.EditingControl.Text = "H7TS"
                       ' EndEdit commits the text as Enter would. DoEvents then lets the grid's
                       ' handlers fill the name and the stock label before they are read.
                       g.EndEdit()
                       Application.DoEvents()
                       Assert.Equal("ITEM H7TS", RnullS(g(2, 0).Value))
                       ' Val reads the leading number of the label text, so "40" and "40.00" both
                       ' give 40.
                       Assert.Equal(40.0, Val(f.LblStock.Text))
                   Finally
                       ' This is the class's own Close helper, not Form.Close.
                       Close()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Escape in the code box must ask the exit question once, not twice.
    ''' </summary>
    <Fact>
    Public Sub Escape_on_DC_Return_asks_once_whether_to_exit()
        Ui.Run(Sub()
                   Dim m = Steps.Admin()
                   Dim f = OpenFrom(Of DCReturn)(m.DCReturnToolStripMenuItem)
                   ' The baseline count is taken first, because earlier tests may have asked the
                   ' same question.
                   Dim asked = ExitQuestions()
                   ' The question is answered Yes, so the form is expected to close.
                   Ui.AnswerYes = True
                   Try
                       f.TxtCrCode.Select()
                       Key(f.TxtCrCode, Keys.Escape)
                       ' The test waits up to 10 seconds for the form to be disposed or hidden.
                       ' Until throws a TimeoutException otherwise.
                       Ui.Until(Function() f.IsDisposed OrElse Not f.Visible, 10)
                   Finally
                       Ui.AnswerYes = False
                   End Try
                   ' The difference must be exactly 1, so a second question asked while the form
                   ' closes fails the test.
                   Assert.Equal(1, ExitQuestions() - asked)
               End Sub)
    End Sub

    ''' <summary>
    ''' A user row whose back days are null must still log in, and m_Backdays must then read as 0.
    ''' </summary>
    <Fact>
    Public Sub A_user_stored_without_back_days_logs_in()
        Ui.Run(Sub()
                   Steps.Admin()
                   ' The new row copies ADMIN's stored password, which is why the login below uses
                   ' "admin". The "not exists" guard keeps reruns from adding it twice.
                   Exec("insert into tbluser (usr_scode, usr_susername, usr_spassword, usr_typ, usr_sbrcode, usr_backdays, usr_editrate, usr_editvoucher, usr_showcost) " &
                        "select 'H7', 'H7NOBACK', usr_spassword, 0, 'HO', null, 1, 1, 1 from tbluser where usr_susername = 'ADMIN' and not exists (select 1 from tbluser where usr_susername = 'H7NOBACK')")
                   Try
                       ' The open windows are closed first, so Login walks the whole chain from
                       ' company selection.
                       CloseAll()
                       Ui.Login("H7NOBACK", "admin")
                       Assert.Equal("H7NOBACK", m_LogedinUser)
                       Assert.Equal(0, m_Backdays)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub
End Class
