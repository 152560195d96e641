' Carries closing account balances from an earlier period's database into the current one as
' opening ledger entries. On load the form fills the branch box and binds a grid of periods
' returned by the web service. Pop-up lists let the user build a comma-joined branch list in txtBc
' and a group list in ListGrpString. On confirmation, SetValues takes the chosen period's database
' name, runs Patch to drop and recreate the BALANCETFR procedure, then calls the service's BalTfr
' with the cut-off date, both lists and that database name. The procedure totals balances in the
' source database, replaces this database's 'Op' entries, and stores the highest opening voucher
' number in SYSC.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Namespace allaNia
Public Class BalanceTransfer
    ''' <summary>
    ''' Period table loaded by LoadYear and bound to DgvYear, so it sets which rows SetValues can
    ''' pick from.
    ''' </summary>
    Dim Dt As New DataTable
    ''' <summary>
    ''' Branch record filled by BrdataFn.GetBrmas on load, which supplies the branch name shown in
    ''' LblBc.
    ''' </summary>
    Dim Brdata As ClassBrmas = New ClassBrmas
    Dim BrdataFn As ClassBrmasFn = New ClassBrmasFn
    Dim Grdata As ClassGrmas = New ClassGrmas
    Dim GrDataFn As ClassGrmasFn = New ClassGrmasFn
    ''' <summary>
    ''' Comma-joined group codes built by CmdGok_Click and sent to BalTfr. It is reset to empty on
    ''' load, so no groups are excluded until the user confirms a selection.
    ''' </summary>
    Dim ListGrpString As String
    ''' <summary>
    ''' Database name read from the current grid row in SetValues. It is compared with m_sDatabase
    ''' and then passed to BalTfr as the source of the balances.
    ''' </summary>
    Dim FromDatabase As String
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Replaces a typed semicolon with a null character, so ';' never reaches the text of a control
    ''' whose keys pass through this handler.
    ''' </summary>
    Private Sub frmLogin_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub
    ''' <summary>
    ''' Sets up the branch controls and the period grid. Any exception shows its message and leaves
    ''' the form open in whatever state it had reached.
    ''' </summary>
    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DS As New DataSet
        ListGrpString = ""
        DbService1.Url = m_URL
        Try
            DbService1.Url = m_URL
            ' Starts with the default branch; the branch-accounting checks below may replace or
            ' lock it.
            txtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            ' The cut-off date defaults to the day before the current period's start. A period
            ' starting on the first of a month gets the last day of the previous month, so the
            ' transfer covers the whole earlier period.
            MskDtt.Text = DateAdd(DateInterval.Day, -1, m_Sysc.AcStartDate)

            ' Branch controls are made visible only under branch accounting; otherwise txtBc
            ' silently keeps the default branch.
            If m_Sysc.BranchAccounting = True Then
                LblBc.Visible = True
                txtBc.Visible = True
                Lblbr.Visible = True

                ' A session tied to a branch code fixes txtBc to that branch and takes it out of
                ' the tab order.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    txtBc.ReadOnly = True
                    txtBc.Text = m_BranchCode
                    txtBc.TabStop = False
                End If

                ' A user bound to a branch cannot change the branch box at all, and BtnSok_Click
                ' then leaves it untouched.
                If Len(Trim(m_UserBranch)) <> 0 Then
                    txtBc.Enabled = False
                End If
            End If
            ' Looks up a single code here; a comma list typed later by BtnSok_Click is not looked
            ' up again, so LblBc keeps this first name.
            BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
            LblBc.Text = Brdata.Brnm
            Call LoadYear(m_Firmcode)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine + "Cannot proceed further")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Loads the periods for the firm passed as Uid and shows only the Period column. Row 0 must
    ''' exist, because the last line selects its Period cell.
    ''' </summary>
    Private Sub LoadYear(ByVal Uid As Integer)
        Dim DS As New DataSet
        FraYear.Visible = True
        DbService1.Url = m_URL
        ' The first table of the returned DataSet becomes both Dt and the grid source.
        DS = DbService1.fvGetYear(m_UConstring, Uid)
        Dt = DS.Tables(0)
        DgvYear.DataSource = Dt
        DgvYear.EnableHeadersVisualStyles = False
        DgvYear.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvYear.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvYear.Columns
            .Item("yr_code").Width = 300
            .Item("yr_code").HeaderText = "id no"
            .Item("yr_code").DisplayIndex = 0
            .Item("yr_code").Visible = False

            .Item("yr_slno").Width = 300
            .Item("yr_slno").HeaderText = "id no"
            .Item("yr_slno").DisplayIndex = 1
            .Item("yr_slno").Visible = False

            .Item("yr_year").Width = 100
            .Item("yr_year").HeaderText = "Period"
            .Item("yr_year").DisplayIndex = 2
            .Item("yr_year").ReadOnly = True
            .Item("yr_year").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Item("yr_server").Width = 70
            .Item("yr_server").HeaderText = "server"
            .Item("yr_server").DisplayIndex = 3
            .Item("yr_server").Visible = False

            ' SetValues reads the database name by column index 4, the column's position in the
            ' returned table, not this DisplayIndex. The two agree only while fvGetYear returns
            ' yr_database as its fifth column.
            .Item("yr_database").Width = 200
            .Item("yr_database").HeaderText = "daabase"
            .Item("yr_database").Visible = False
            .Item("yr_database").DisplayIndex = 4

            .Item("yr_pwd").Width = 70
            .Item("yr_pwd").HeaderText = "password"
            .Item("yr_pwd").DisplayIndex = 5
            .Item("yr_pwd").Visible = False

            .Item("yr_reportfolder").Width = 70
            .Item("yr_reportfolder").HeaderText = "user"
            .Item("yr_reportfolder").DisplayIndex = 6
            .Item("yr_reportfolder").Visible = False

            .Item("i_data").Visible = False

            ' These columns may be absent from the returned table. Columns.Item then throws, and
            ' the empty Catch lets the rest of the setup finish.
            Try
                .Item("yr_localserver").Visible = False
            Catch ex As Exception

            End Try
            Try
                .Item("yr_localidbase").Visible = False
            Catch ex As Exception

            End Try
            Try
                .Item("yr_localacbase").Visible = False
            Catch ex As Exception

            End Try
            Try
                .Item("yr_localpwd").Visible = False
            Catch ex As Exception

            End Try

        End With
        ' With an empty result Rows(0) throws, and the exception reaches the Catch in
        ' frmLogin_Load.
        DgvYear.CurrentCell = DgvYear.Rows(0).Cells(2)
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs the whole transfer after checks: a branch must be given, two Yes/No prompts must both
    ''' be answered Yes (No is the default button), and the chosen period must differ from the
    ''' current database.
    ''' </summary>
    Private Sub SetValues()
        Dim RtnValue As String

        If Len(Trim(txtBc.Text)) = 0 Then
            MsgBox("No branch selected")
            txtBc.Focus()
            Exit Sub
        End If
        If MsgBox("Are You Sure", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        If MsgBox("Confirm", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            ' RnullS and Trim give a plain string even when the cell holds DBNull.
            FromDatabase = Trim(RnullS(DgvYear(4, DgvYear.CurrentRow.Index).Value))
            ' Choosing the current period would read and write the same ledger, so it is refused
            ' before anything runs.
            If FromDatabase = m_sDatabase Then
                MsgBox("You Cannot Select the Same Period")
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            ' Patch runs before BalTfr on every transfer, so the procedure text sent below is
            ' recreated each time; Patch itself swallows its errors.
            Patch()
            DbService1.Url = m_URL
            ' The date goes as yyyy/MM/dd, the same shape the procedure compares against
            ' CONVERT(CHAR,LE_DT,111). That makes the string comparison order like the dates, e.g.
            ' "2023/12/31" sorts before "2024/01/05".
            RtnValue = DbService1.BalTfr(m_Constring, Format(MskDtt.Value, "yyyy/MM/dd"), ListGrpString, txtBc.Text, FromDatabase, "SERVICE_USER", "SERVICE_PASSWORD")
            Me.Cursor = Cursors.Default
            ' Only the string "1" counts as success; any other return value is shown to the user
            ' as the message and the form stays open.
            If RtnValue <> "1" Then
                MsgBox(RtnValue)
                Exit Sub
            End If
            MsgBox("Over")
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Builds the BALANCETFR procedure text and sends it through DbService1.Exec. On Error Resume
    ''' Next lets the drop fail when the procedure does not yet exist, and it also hides any failure
    ''' of the create.
    ''' </summary>
    Private Sub Patch()
        On Error Resume Next
        DbService1.Url = m_URL
        DbService1.Exec("SERVICE_USER", "SERVICE_KEY", m_Constring, "drop procedure balancetfr")

        Dim strsql As String
        ' Parameters are the cut-off date, the source database name, and comma lists of branch
        ' codes and group codes. The whole body runs in one transaction that ends with COMMIT
        ' TRAN.
        strsql = "create PROCEDURE BALANCETFR @DT VARCHAR(10),@FROMDB VARCHAR(100),@BRCOD VARCHAR(8000),@GRPCOD VARCHAR(8000) AS" + vbCrLf
        strsql = strsql + "BEGIN TRAN" + vbCrLf
        strsql = strsql + "declare @ExceStr varchar(8000),@VN NUMERIC(18),@tc varchar(1),@trn int,@ACID NUMERIC(18),@BRID NUMERIC(18),@OPCID NUMERIC(18)" + vbCrLf
        strsql = strsql + "declare @grcod varchar(8000),@pout varchar(10),@bout varchar(1),@LE_RN VARCHAR(25),@LE_DT DATETIME" + vbCrLf
        strsql = strsql + "declare @AC_COD VARCHAR(15),@AC_NM VARCHAR(50),@AC_PL VARCHAR(50),@AC_GC VARCHAR(3),@AC_TYP VARCHAR(1),@AC_UNTYP VARCHAR(3),@LE_BC VARCHAR(3),@LE_AMT FLOAT" + vbCrLf
        strsql = strsql + "set @grcod =@grpcod" + vbCrLf
        strsql = strsql + "declare @FROMDBQ varchar(300),@DTQ varchar(20)" + vbCrLf
        ' The database name cannot be a parameter in a FROM clause, so it is bracketed by
        ' QUOTENAME and spliced into the dynamic SQL as a three-part name.
        strsql = strsql + "set @FROMDBQ=QUOTENAME(@FROMDB)" + vbCrLf
        ' Doubles any single quote in the date so it can sit inside the quoted literals of the
        ' dynamic SQL.
        strsql = strsql + "set @DTQ=replace(@DT,char(39),char(39)+char(39))" + vbCrLf
        strsql = strsql + "if exists (select * from dbo.sysobjects where id = object_id(N'dbo.#TemPgrp') and OBJECTPROPERTY(id, N'IsUserTable') = 1)" + vbCrLf
        strsql = strsql + "dROP TABLE #Tempgrp" + vbCrLf
        ' WHERE 1=2 copies GROUPMAS's columns into the temp table without copying any rows.
        strsql = strsql + "SELECT * INTO #TEMPGRP FROM GROUPMAS WHERE 1=2" + vbCrLf
        ' Wrapping both sides in commas matches whole codes only. With @grcod "A1,B2" the list
        ' becomes ",A1,B2,", so code "A1" (",A1,") matches and "A" (",A,") does not. List items
        ' must carry no spaces, because only gr_cod is trimmed.
        strsql = strsql + "INSERT INTO #tempgrp(GR_COD,GR_NM,GR_SN) SELECT GR_COD,GR_NM,GR_SN  from GROUPMAS where charindex(','+rtrim(gr_cod)+',',','+@grcod+',')>0" + vbCrLf

        strsql = strsql + "if exists (select * from dbo.sysobjects where id = object_id(N'dbo.TempBc') and OBJECTPROPERTY(id, N'IsUserTable') = 1)" + vbCrLf
        strsql = strsql + "  dROP TABLE TempBc" + vbCrLf
        ' TempBc has no # prefix, so it is a real table in the current database and is rebuilt
        ' with the chosen branches on every run.
        strsql = strsql + "SELECT * INTO TempBc  from  BRMAS WITH (NOLOCK) where charindex(','+rtrim(BR_cod)+',',','+@Brcod+',')>0" + vbCrLf

        strsql = strsql + "if exists (select * from dbo.sysobjects where id = object_id(N'dbo.#TemPACBAL') and OBJECTPROPERTY(id, N'IsUserTable') = 1)" + vbCrLf
        strsql = strsql + "   dROP TABLE #TempACBAL" + vbCrLf
        strsql = strsql + "CREATE TABLE #TEMPACBAL(LE_TC VARCHAR(1),LE_RN VARCHAR(25),LE_DT DATETIME,AC_COD VARCHAR(15),AC_NM VARCHAR(100),AC_PL VARCHAR(50),AC_GC VARCHAR(3),AC_TYP VARCHAR(1),AC_UNTYP VARCHAR(3),LE_BC VARCHAR(3),LE_AMT FLOAT,AC_GRID NUMERIC(18))" + vbCrLf

        ' Dynamic SQL that fills #TEMPACBAL with one signed balance per account code and branch
        ' code, for account type '1', up to the cut-off, outside the excluded groups and inside
        ' the chosen branches.
        strsql = strsql + "set @ExceStr='INSERT INTO #TEMPACBAL(AC_COD,AC_NM,AC_GC,AC_PL,AC_TYP,AC_UNTYP,LE_BC,LE_AMT,AC_GRID)'" + vbCrLf
        strsql = strsql + "SET @EXCESTR=@EXCESTR+'SELECT MAX(AC_COD) AC_COD,MAX(AC_NM) AC_NM,MAX(AC_GC) AC_GC,MAX(AC_PL) AC_PL,MAX(AC_TYP) AC_TYP,MAX(AC_UNTYP) AC_UNTYP,'" + vbCrLf
        ' LE_AMT*LE_TRN signs each line. Debits of 500 and 100 with LE_TRN 1 and a credit of 200
        ' with LE_TRN -1 give 400.
        strsql = strsql + "SET @EXCESTR=@EXCESTR+'MAX(LE_BC) LE_BC,SUM(LE_AMT*LE_TRN) LE_AMT,MAX(AC_GRID)  FROM '+@FROMDBQ+'.DBO.ACMAS WITH (NOLOCK),'+@FROMDBQ+'.DBO.LEDGER WITH (NOLOCK)'" + vbCrLf
        strsql = strsql + "SET @EXCESTR=@EXCESTR+' WHERE AC_GC NOT IN (SELECT GR_COD FROM #TEMPGRP) AND LE_BRID IN (SELECT BR_ID FROM TempBc) AND AC_TYP=''1'' AND AC_ID=LE_ACID AND CONVERT(CHAR,LE_DT,111)<='''+@DTQ+''' GROUP BY AC_COD,LE_BC ORDER BY AC_NM'" + vbCrLf
        strsql = strsql + "EXEC (@EXCESTR)" + vbCrLf
        ' @VN numbers the new entries locally from 1; they are shifted past existing 'Op' numbers
        ' before insertion into LEDGER.
        strsql = strsql + "SET @VN=0" + vbCrLf

        ' When SY_BOUT is 'Y', unit type 'SD' accounts are carried item by item instead of as one
        ' balance; SY_POUT does the same for 'SC'.
        strsql = strsql + "SELECT @BOUT=ISNULL(SY_BOUT,''),@POUT=ISNULL(SY_POUT,'') FROM SYSC" + vbCrLf

        strsql = strsql + "if exists (select * from dbo.sysobjects where id = object_id(N'dbo.#TemPOPBAL') and OBJECTPROPERTY(id, N'IsUserTable') = 1)" + vbCrLf
        strsql = strsql + "dROP TABLE #TempOPBAL" + vbCrLf
        ' Staging table with LEDGER's columns and no rows. Every opening entry is collected here
        ' before the single insert at the end.
        strsql = strsql + "SELECT * INTO #TEMPOPBAL FROM LEDGER WHERE 1=2" + vbCrLf
        strsql = strsql + "declare OPCursor cursor for  select AC_COD,AC_NM,AC_GC,AC_PL,AC_TYP,AC_UNTYP,LE_BC,LE_AMT" + vbCrLf
        strsql = strsql + "from #tempacbal where isnull(le_amt,0)<>0    " + vbCrLf
        strsql = strsql + "open Opcursor" + vbCrLf
        strsql = strsql + "fetch next from Opcursor into @AC_COD,@AC_NM,@AC_GC,@AC_PL,@AC_TYP,@AC_UNTYP,@LE_BC,@LE_AMT" + vbCrLf
        strsql = strsql + "while (@@fetch_status=0)    " + vbCrLf
        strsql = strsql + "begin" + vbCrLf
        ' Item-wise accounts are skipped here; their items and the remainder are added by the
        ' later blocks.
        strsql = strsql + "    if @BOUT='Y' AND @AC_UNTYP='SD' GOTO READNEXT" + vbCrLf
        strsql = strsql + "    if @POUT='Y' AND @AC_UNTYP='SC' GOTO READNEXT" + vbCrLf
        ' The sign of the balance picks the side, and the stored amount is always positive. A
        ' balance of -300 becomes tc '2', trn -1, amount 300.
        strsql = strsql + "    IF @LE_AMT<0" + vbCrLf
        strsql = strsql + "    BEGIN" + vbCrLf
        strsql = strsql + "        SET @TC='2'" + vbCrLf
        strsql = strsql + "        SET @TRN=-1" + vbCrLf
        strsql = strsql + "    End" + vbCrLf
        strsql = strsql + "    Else" + vbCrLf
        strsql = strsql + "    BEGIN" + vbCrLf
        strsql = strsql + "        SET @TC='1'" + vbCrLf
        strsql = strsql + "        SET @TRN=1" + vbCrLf
        strsql = strsql + "    End" + vbCrLf
        ' Ignores floating-point residue, so an account that nets to almost zero gets no entry.
        strsql = strsql + "    if abs(@le_amt)>.0001" + vbCrLf
        strsql = strsql + "    begin" + vbCrLf
        strsql = strsql + "      SET @VN=@VN+1" + vbCrLf
        strsql = strsql + "      INSERT INTO #TEMPOPBAL (le_tc,le_rn,le_dt,le_cod,le_opc,le_amt,le_cdt,le_flg,le_sn,le_vtyp,le_bc,le_vn,le_trn,le_pc,le_rem,le_rc)  " + vbCrLf
        ' The reference is 'OP-' plus the first four characters of the date, which is the year for
        ' a yyyy/MM/dd date. The entry is dated on the cut-off date, with voucher type 'Op',
        ' serial 1 and opposite code '.T.'.
        strsql = strsql + "      VALUES(@TC,'OP-'+SUBSTRING(@DT,1,4),@dt ,@ac_cod,'.T.',abs(@le_amt),convert(datetime,@DT),'',1,'Op',@LE_BC,@vn,@TRN,'','','')" + vbCrLf
        strsql = strsql + "    end" + vbCrLf
        strsql = strsql + "    READNEXT:" + vbCrLf
        strsql = strsql + "    fetch next from OPcursor into @AC_COD,@AC_NM,@AC_GC,@AC_PL,@AC_TYP,@AC_UNTYP,@LE_BC,@LE_AMT" + vbCrLf
        strsql = strsql + "End" + vbCrLf
        strsql = strsql + "Close opcursor" + vbCrLf
        strsql = strsql + "deallocate opcursor" + vbCrLf

        strsql = strsql + "IF @BOUT='Y'" + vbCrLf
        strsql = strsql + "BEGIN" + vbCrLf
        strsql = strsql + "    if exists (select * from dbo.sysobjects where id = object_id(N'dbo.#TemPSDBAL') and OBJECTPROPERTY(id, N'IsUserTable') = 1)" + vbCrLf
        strsql = strsql + "        dROP TABLE #TempSDBAL" + vbCrLf
        strsql = strsql + "    CREATE TABLE #TEMPSDBAL(LE_TC VARCHAR(1),LE_RN VARCHAR(25),LE_DT DATETIME,AC_COD VARCHAR(15),AC_NM VARCHAR(100),AC_PL VARCHAR(50),AC_GC VARCHAR(3),AC_TYP VARCHAR(1),AC_UNTYP VARCHAR(3),LE_BC VARCHAR(3),LE_AMT FLOAT,LE_VTYP VARCHAR(2),LE_VN FLOAT,LE_SN INT,AC_GRID NUMERIC(18))" + vbCrLf

        ' Outstanding debit bills of 'SD' accounts: each bill (code, number, date) less
        ' collections matched on bill number, bill date, account and branch, dated up to the
        ' cut-off and not of voucher type 'Ch'.
        strsql = strsql + "    set @ExceStr='INSERT INTO #TEMPSDBAL(LE_TC,AC_COD,AC_NM,AC_PL,AC_GC,AC_TYP,AC_UNTYP,LE_RN,LE_DT,LE_BC,LE_AMT,LE_VTYP,LE_VN,LE_SN,AC_GRID)'" + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+'SELECT ''1'' TC,MAX(AC_COD) AC_COD,MAX(AC_NM) AC_NM,MAX(AC_PL) AC_PL,MAX(AC_GC) AC_GC,MAX(AC_TYP),MAX(AC_UNTYP),MAX(LE_RN) AS BillNo, MAX(LE_DT) AS BDate,'" + vbCrLf
        ' MAX(LE_AMT) is used because the join repeats the bill row once per collection; a SUM
        ' would count the bill again for each one. A bill of 1000 with collections of 400 and 250
        ' leaves 350.
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' MAX(LE_BC),MAX(LE_AMT)-sum(isnull(co_amt,0)) AS Amount,MAX(LE_VTYP),MAX(LE_VN),MAX(LE_SN),MAX(AC_GRID) '" + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' FROM '+@FROMDBQ+'.DBO.ACMAS WITH (NOLOCK),'+@FROMDBQ+'.DBO.LEDGER WITH (NOLOCK) LEFT JOIN '+@FROMDBQ+'.DBO.COL with (nolock) ON (LE_RN=CO_BNo AND CO_TC=''1'' AND CO_DT<='''+@DTQ+''') '" + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' AND (LE_DT=CO_BDT) AND (LE_ACID=CO_ACID AND LE_BRID=CO_BRID AND CO_VTYP<>''Ch'')  WHERE AC_TYP=''1'' AND LE_ACID=AC_ID AND AC_UNTYP=''SD'' AND' " + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' LE_TC=''1''  AND LE_DT<='''+@DTQ+''' AND  AC_GC NOT IN (SELECT GR_COD FROM #TEMPGRP) AND LE_BRID IN (SELECT BR_ID FROM TempBc) AND ISNULL(LE_AMT,0) <>0 GROUP BY LE_COD, LE_RN,LE_DT' " + vbCrLf
        ' Keeps only bills with more than 0.001 still open.
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' Having (Max(LE_AMT) - Sum(isnull(co_amt,0))) > 0.001 '" + vbCrLf
        strsql = strsql + "    EXEC(@EXCESTR)" + vbCrLf
        ' Unallocated credits of 'SD' accounts, one row per voucher (type, number, serial).
        ' Matching allocations are subtracted as co_amt less co_ldis, and the result is negated. A
        ' credit of 800 with 500 allocated is stored as -300.
        strsql = strsql + "    set @ExceStr='INSERT INTO #TEMPSDBAL(LE_TC,AC_COD,AC_NM,AC_PL,AC_GC,AC_TYP,AC_UNTYP,LE_RN,LE_DT,LE_BC,LE_AMT,LE_VTYP,LE_VN,LE_SN,AC_GRID)'" + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' SELECT ''2'' TC,MAX(AC_COD) AC_COD,MAX(AC_NM) AC_NM,MAX(AC_PL) AC_PL,MAX(AC_GC) AC_GC,MAX(AC_TYP),MAX(AC_UNTYP),MAX(LE_RN) AS BillNo, MAX(LE_DT) AS BDate,'" + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' MAX(LE_BC),(MAX(LE_AMT)-sum(isnull(co_amt,0)-ISNULL(CO_LDIS,0)))*-1 AS Amount,MAX(LE_VTYP),MAX(LE_VN),MAX(LE_SN),MAX(AC_GRID)'" + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' FROM '+@FROMDBQ+'.DBO.ACMAS WITH (NOLOCK),'+@FROMDBQ+'.DBO.LEDGER WITH (NOLOCK) LEFT JOIN '+@FROMDBQ+'.DBO.COL with (nolock) ON (LE_VTYP=CO_VTYP AND LE_VN=CO_VN AND LE_SN=CO_SN AND CO_TC=''1'') '" + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' AND (LE_DT=CO_DT) AND (LE_ACID=CO_ACID AND LE_BRID=CO_BRID AND CO_TC=''1''  AND CO_BNO<>''OAC'')  WHERE  AC_TYP=''1'' AND LE_VTYP NOT IN (''RD'',''PD'',''JD'',''SD'',''TD'',''Cd'') AND LE_ACID=AC_ID AND AC_UNTYP=''SD'' AND' " + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' LE_TC=''2''  AND LE_DT<='''+@DTQ+'''  AND  AC_GC NOT IN (SELECT GR_COD FROM #TEMPGRP) AND LE_BRID IN (SELECT BR_ID FROM TempBc) AND ISNULL(LE_AMT,0) <>0 GROUP BY LE_COD,LE_VTYP,LE_VN,LE_SN '" + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' Having (Max(LE_AMT) - Sum(isnull(co_amt,0)-ISNULL(CO_LDIS,0))) > 0.001'" + vbCrLf
        strsql = strsql + "    EXEC(@EXCESTR)" + vbCrLf


        ' Copies every remaining item into #TEMPOPBAL with its own reference and date, with le_cdt
        ' also set to that date. tc '2' gives trn -1 and the amount is stored unsigned.
        strsql = strsql + "    declare OPCursor cursor for  select AC_COD,AC_NM,AC_GC,AC_PL,AC_TYP,AC_UNTYP,LE_BC,LE_AMT,LE_TC,LE_RN,LE_DT" + vbCrLf
        strsql = strsql + "    from #tempSDbal where isnull(le_amt,0)<>0    " + vbCrLf
        strsql = strsql + "    open Opcursor" + vbCrLf
        strsql = strsql + "    fetch next from Opcursor into @AC_COD,@AC_NM,@AC_GC,@AC_PL,@AC_TYP,@AC_UNTYP,@LE_BC,@LE_AMT,@TC,@LE_RN,@LE_DT" + vbCrLf
        strsql = strsql + "    while (@@fetch_status=0)    " + vbCrLf
        strsql = strsql + "    begin" + vbCrLf
        strsql = strsql + "        IF @TC='2'" + vbCrLf
        strsql = strsql + "           SET @TRN=-1" + vbCrLf
        strsql = strsql + "        Else" + vbCrLf
        strsql = strsql + "           SET @TRN=1" + vbCrLf
        strsql = strsql + "        if abs(@le_amt)>.0001" + vbCrLf
        strsql = strsql + "        begin" + vbCrLf
        strsql = strsql + "           SET @VN=@VN+1" + vbCrLf
        strsql = strsql + "           INSERT INTO #TEMPOPBAL (le_tc,le_rn,le_dt,le_cod,le_opc,le_amt,le_cdt,le_flg,le_sn,le_vtyp,le_bc,le_vn,le_trn,le_pc,le_rem,le_rc)  " + vbCrLf
        strsql = strsql + "           VALUES(@TC,@LE_RN,@LE_DT ,@ac_cod,'.T.',abs(@le_amt),@LE_DT,'',1,'Op',@LE_BC,@vn,@TRN,'','','')" + vbCrLf
        strsql = strsql + "        end" + vbCrLf
        strsql = strsql + "        fetch next from Opcursor into @AC_COD,@AC_NM,@AC_GC,@AC_PL,@AC_TYP,@AC_UNTYP,@LE_BC,@LE_AMT,@TC,@LE_RN,@LE_DT" + vbCrLf
        strsql = strsql + "    End" + vbCrLf
        strsql = strsql + "    Close opcursor" + vbCrLf
        strsql = strsql + "    deallocate opcursor" + vbCrLf
        strsql = strsql + "End" + vbCrLf

        ' Mirror of the 'SD' block for 'SC' accounts: open credit bills are stored negative with
        ' tc '2', and unallocated debit vouchers positive with tc '1'.
        strsql = strsql + "IF @POUT='Y'" + vbCrLf
        strsql = strsql + "BEGIN" + vbCrLf
        strsql = strsql + "    if exists (select * from dbo.sysobjects where id = object_id(N'dbo.#TemPSCBAL') and OBJECTPROPERTY(id, N'IsUserTable') = 1)" + vbCrLf
        strsql = strsql + "        dROP TABLE #TempSCBAL" + vbCrLf
        strsql = strsql + "    CREATE TABLE #TEMPSCBAL(LE_TC VARCHAR(1),LE_RN VARCHAR(25),LE_DT DATETIME,AC_COD VARCHAR(15),AC_NM VARCHAR(100),AC_PL VARCHAR(50),AC_GC VARCHAR(3),AC_TYP VARCHAR(1),AC_UNTYP VARCHAR(3),LE_BC VARCHAR(3),LE_AMT FLOAT,LE_VTYP VARCHAR(2),LE_VN FLOAT,LE_SN INT,AC_GRID NUMERIC(18))" + vbCrLf
        strsql = strsql + "    set @ExceStr='INSERT INTO #TEMPSCBAL(LE_TC,AC_COD,AC_NM,AC_PL,AC_GC,AC_TYP,AC_UNTYP,LE_RN,LE_DT,LE_BC,LE_AMT,LE_VTYP,LE_VN,LE_SN,AC_GRID)'" + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+'SELECT ''2'' TC,MAX(AC_COD) AC_COD,MAX(AC_NM) AC_NM,MAX(AC_PL) AC_PL,MAX(AC_GC) AC_GC,MAX(AC_TYP),MAX(AC_UNTYP),MAX(LE_RN) AS BillNo, MAX(LE_DT) AS BDate,'" + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' MAX(LE_BC),(MAX(LE_AMT)-sum(isnull(co_amt,0)))*-1 AS Amount,MAX(LE_VTYP),MAX(LE_VN),MAX(LE_SN),MAX(AC_GRID) '" + vbCrLf
        ' Same bill matching as the 'SD' block, but against collections with CO_TC '2'.
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' FROM '+@FROMDBQ+'.DBO.ACMAS WITH (NOLOCK),'+@FROMDBQ+'.DBO.LEDGER WITH (NOLOCK) LEFT JOIN '+@FROMDBQ+'.DBO.COL with (nolock) ON (LE_RN=CO_BNo AND CO_TC=''2'' AND CO_DT<='''+@DTQ+''') '" + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' AND (LE_DT=CO_BDT) AND (LE_ACID=CO_ACID AND LE_BRID=CO_BRID AND CO_VTYP<>''Ch'')  WHERE  AC_TYP=''1'' AND LE_ACID=AC_ID AND AC_UNTYP=''SC'' AND' " + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' LE_TC=''2''  AND LE_DT<='''+@DTQ+''' AND  AC_GC NOT IN (SELECT GR_COD FROM #TEMPGRP) AND LE_BRID IN (SELECT BR_ID FROM TempBc) AND ISNULL(LE_AMT,0) <>0 GROUP BY LE_COD, LE_RN,LE_DT' " + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' Having (Max(LE_AMT) - Sum(isnull(co_amt,0))) > 0.001 '" + vbCrLf
        strsql = strsql + "    EXEC(@EXCESTR)" + vbCrLf
        strsql = strsql + "    set @ExceStr='INSERT INTO #TEMPSCBAL(LE_TC,AC_COD,AC_NM,AC_PL,AC_GC,AC_TYP,AC_UNTYP,LE_RN,LE_DT,LE_BC,LE_AMT,LE_VTYP,LE_VN,LE_SN,AC_GRID)'" + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' SELECT ''1'' TC,MAX(AC_COD) AC_COD,MAX(AC_NM) AC_NM,MAX(AC_PL) AC_PL,MAX(AC_GC) AC_GC,MAX(AC_TYP),MAX(AC_UNTYP),MAX(LE_RN) AS BillNo, MAX(LE_DT) AS BDate,'" + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' MAX(LE_BC),(MAX(LE_AMT)-sum(isnull(co_amt,0)-ISNULL(CO_LDIS,0))) AS Amount,MAX(LE_VTYP),MAX(LE_VN),MAX(LE_SN),MAX(AC_GRID)'" + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' FROM '+@FROMDBQ+'.DBO.ACMAS WITH (NOLOCK),'+@FROMDBQ+'.DBO.LEDGER WITH (NOLOCK) LEFT JOIN '+@FROMDBQ+'.DBO.COL with (nolock) ON (LE_VTYP=CO_VTYP AND LE_VN=CO_VN AND LE_SN=CO_SN) '" + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' AND (LE_DT=CO_DT) AND (LE_ACID=CO_ACID AND LE_BRID=CO_BRID AND CO_TC=''2''  AND CO_BNO<>''OAC'')  WHERE  AC_TYP=''1'' AND LE_VTYP NOT IN (''RD'',''PD'',''JD'',''SD'',''TD'',''Cd'') AND LE_ACID=AC_ID AND AC_UNTYP=''SC'' AND' " + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' LE_TC=''1''  AND LE_DT<='''+@DTQ+'''  AND  AC_GC NOT IN (SELECT GR_COD FROM #TEMPGRP) AND LE_BRID IN (SELECT BR_ID FROM TempBc) AND ISNULL(LE_AMT,0) <>0 GROUP BY LE_COD,LE_VTYP,LE_VN,LE_SN '" + vbCrLf
        strsql = strsql + "    SET @EXCESTR=@EXCESTR+' Having (Max(LE_AMT) - Sum(isnull(co_amt,0)-ISNULL(CO_LDIS,0))) > 0.001'" + vbCrLf
        strsql = strsql + "    EXEC(@EXCESTR)" + vbCrLf
        strsql = strsql + "    Declare OPCursor cursor for  select AC_COD,AC_NM,AC_GC,AC_PL,AC_TYP,AC_UNTYP,LE_BC,LE_AMT,LE_TC,LE_RN,LE_DT" + vbCrLf
        strsql = strsql + "    from #tempSCbal where isnull(le_amt,0)<>0    " + vbCrLf
        strsql = strsql + "    open Opcursor" + vbCrLf
        strsql = strsql + "    fetch next from Opcursor into @AC_COD,@AC_NM,@AC_GC,@AC_PL,@AC_TYP,@AC_UNTYP,@LE_BC,@LE_AMT,@TC,@LE_RN,@LE_DT" + vbCrLf
        strsql = strsql + "    while (@@fetch_status=0)    " + vbCrLf
        strsql = strsql + "    begin" + vbCrLf
        strsql = strsql + "       IF @TC='2'" + vbCrLf
        strsql = strsql + "           SET @TRN=-1" + vbCrLf
        strsql = strsql + "       Else" + vbCrLf
        strsql = strsql + "          SET @TRN=1" + vbCrLf
        strsql = strsql + "       if abs(@le_amt)>.0001" + vbCrLf
        strsql = strsql + "       begin" + vbCrLf
        strsql = strsql + "          SET @VN=@VN+1" + vbCrLf
        strsql = strsql + "          INSERT INTO #TEMPOPBAL (le_tc,le_rn,le_dt,le_cod,le_opc,le_amt,le_cdt,le_flg,le_sn,le_vtyp,le_bc,le_vn,le_trn,le_pc,le_rem,le_rc)  " + vbCrLf
        strsql = strsql + "          VALUES(@TC,@LE_RN,@LE_DT ,@ac_cod,'.T.',abs(@le_amt),@LE_DT,'',1,'Op',@LE_BC,@vn,@TRN,'','','')" + vbCrLf
        strsql = strsql + "       end" + vbCrLf
        strsql = strsql + "      fetch next from Opcursor into @AC_COD,@AC_NM,@AC_GC,@AC_PL,@AC_TYP,@AC_UNTYP,@LE_BC,@LE_AMT,@TC,@LE_RN,@LE_DT" + vbCrLf
        strsql = strsql + "    End" + vbCrLf
        strsql = strsql + "    Close opcursor" + vbCrLf
        strsql = strsql + "    deallocate opcursor" + vbCrLf
        strsql = strsql + "End" + vbCrLf

        ' For item-wise accounts, any gap between the account's total balance and the sum of its
        ' listed items is posted as one extra opening entry. A balance of 1000 with items summing
        ' to 700 gives a debit of 300; items of 1200 give a credit of 200.
        strsql = strsql + "DECLARE @DEBIT FLOAT,@CREDIT FLOAT" + vbCrLf
        strsql = strsql + "IF @bout='Y'" + vbCrLf
        strsql = strsql + "BEGIN" + vbCrLf
        ' This cursor has no non-zero filter, so an account with a zero balance but open items
        ' still gets an entry offsetting those items.
        strsql = strsql + "    declare ADJCursor cursor for  select MAX(AC_COD),SUM(LE_AMT),MAX(LE_BC) from #TEMPACBAL where AC_UNTYP='SD' AND AC_TYP='1'  GROUP BY AC_COD,LE_BC  " + vbCrLf
        strsql = strsql + "    open ADJcursor" + vbCrLf
        strsql = strsql + "    fetch next from ADJcursor into @AC_COD,@DEBIT,@LE_BC" + vbCrLf
        strsql = strsql + "    while (@@fetch_status=0)    " + vbCrLf
        strsql = strsql + "    begin" + vbCrLf
        strsql = strsql + "       SET @LE_AMT=@DEBIT" + vbCrLf
        strsql = strsql + "       SET @DEBIT=0" + vbTab + vbTab + vbCrLf
        ' The items table holds signed amounts (debits positive, credits negative), so its sum
        ' compares directly with the signed balance. An account with no items sums to NULL, which
        ' ISNULL turns into 0.
        strsql = strsql + "       SELECT @DEBIT=SUM(LE_AMT) FROM #TEMPSDBAL WHERE AC_COD=@AC_COD AND LE_BC=@LE_BC" + vbCrLf
        strsql = strsql + "       SET @DEBIT=ISNULL(@DEBIT,0)" + vbCrLf
        strsql = strsql + "       IF @LE_AMT<>@DEBIT" + vbCrLf
        strsql = strsql + "       BEGIN" + vbCrLf
        strsql = strsql + "          SET @CREDIT=@LE_AMT-@DEBIT" + vbCrLf
        strsql = strsql + "          IF @CREDIT<0" + vbCrLf
        strsql = strsql + "          BEGIN" + vbCrLf
        strsql = strsql + "             SET @trn=-1" + vbCrLf
        strsql = strsql + "             SET @tc='2'" + vbCrLf
        strsql = strsql + "          End" + vbCrLf
        strsql = strsql + "          Else" + vbCrLf
        strsql = strsql + "          BEGIN" + vbCrLf
        strsql = strsql + "             SET @trn=1" + vbCrLf
        strsql = strsql + "             SET @tc='1'" + vbCrLf
        strsql = strsql + "          End" + vbCrLf
        strsql = strsql + "          if abs(@credit)>.0001" + vbCrLf
        strsql = strsql + "          begin" + vbCrLf
        strsql = strsql + "              SET @VN=@VN+1" + vbCrLf
        strsql = strsql + "              INSERT INTO #TEMPOPBAL (le_tc,le_rn,le_dt,le_cod,le_opc,le_amt,le_cdt,le_flg,le_sn,le_vtyp,le_bc,le_vn,le_trn,le_pc,le_rem,le_rc)  " + vbCrLf
        strsql = strsql + "              VALUES(@TC,'OP-'+SUBSTRING(@DT,1,4),@dt ,@ac_cod,'.T.',abs(@CREDIT),convert(datetime,@DT),'',1,'Op',@LE_BC,@vn,@TRN,'','','')           " + vbCrLf
        strsql = strsql + "          end" + vbCrLf
        strsql = strsql + "        End" + vbCrLf
        strsql = strsql + "        fetch next from ADJCursor into @AC_COD,@DEBIT,@LE_BC" + vbCrLf
        strsql = strsql + "   End" + vbCrLf
        strsql = strsql + "   Close ADJCURSOR" + vbCrLf
        strsql = strsql + "   DEALLOCATE ADJCURSOR" + vbCrLf
        strsql = strsql + "End" + vbCrLf
        ' Same remainder step for 'SC' accounts, comparing the balance with the sum of #TEMPSCBAL.
        strsql = strsql + "IF @Pout='Y'" + vbCrLf
        strsql = strsql + "BEGIN" + vbCrLf
        strsql = strsql + "    declare ADJCursor cursor for  select MAX(AC_COD),SUM(LE_AMT),MAX(LE_BC) from #TEMPACBAL where AC_UNTYP='SC' AND AC_TYP='1'  GROUP BY AC_COD,LE_BC  " + vbCrLf
        strsql = strsql + "    open ADJcursor" + vbCrLf
        strsql = strsql + "    fetch next from ADJcursor into @AC_COD,@DEBIT,@LE_BC" + vbCrLf
        strsql = strsql + "    while (@@fetch_status=0)    " + vbCrLf
        strsql = strsql + "    begin" + vbCrLf
        strsql = strsql + "       SET @LE_AMT=@DEBIT" + vbCrLf
        strsql = strsql + "       SET @DEBIT=0" + vbTab + vbTab + vbCrLf
        strsql = strsql + "       SELECT @DEBIT=SUM(LE_AMT) FROM #TEMPSCBAL WHERE AC_COD=@AC_COD AND LE_BC=@LE_BC" + vbCrLf
        strsql = strsql + "       SET @DEBIT=ISNULL(@DEBIT,0)" + vbCrLf
        strsql = strsql + "       IF @LE_AMT<>@DEBIT" + vbCrLf
        strsql = strsql + "       BEGIN" + vbCrLf
        strsql = strsql + "          SET @CREDIT=@LE_AMT-@DEBIT" + vbCrLf
        strsql = strsql + "          IF @CREDIT<0" + vbCrLf
        strsql = strsql + "          BEGIN" + vbCrLf
        strsql = strsql + "              SET @trn=-1" + vbCrLf
        strsql = strsql + "              SET @tc='2'" + vbCrLf
        strsql = strsql + "          End" + vbCrLf
        strsql = strsql + "          Else" + vbCrLf
        strsql = strsql + "          BEGIN" + vbCrLf
        strsql = strsql + "             SET @trn=1" + vbCrLf
        strsql = strsql + "             SET @tc='1'" + vbCrLf
        strsql = strsql + "          End" + vbCrLf
        strsql = strsql + "          if abs(@credit)>.0001" + vbCrLf
        strsql = strsql + "          begin" + vbCrLf
        strsql = strsql + "             SET @VN=@VN+1" + vbCrLf
        strsql = strsql + "             INSERT INTO #TEMPOPBAL (le_tc,le_rn,le_dt,le_cod,le_opc,le_amt,le_cdt,le_flg,le_sn,le_vtyp,le_bc,le_vn,le_trn,le_pc,le_rem,le_rc)  " + vbCrLf
        strsql = strsql + "             VALUES(@TC,'OP-'+SUBSTRING(@DT,1,4),@dt ,@ac_cod,'.T.',abs(@CREDIT),convert(datetime,@DT),'',1,'Op',@LE_BC,@vn,@TRN,'','','')           " + vbCrLf
        strsql = strsql + "          end" + vbCrLf
        strsql = strsql + "      End" + vbCrLf
        strsql = strsql + "      fetch next from ADJCursor into @AC_COD,@DEBIT,@LE_BC" + vbCrLf
        strsql = strsql + "    End" + vbCrLf
        strsql = strsql + "    Close ADJCURSOR" + vbCrLf
        strsql = strsql + "    DEALLOCATE ADJCURSOR" + vbCrLf
        strsql = strsql + " End" + vbCrLf
        ' Creates any source account missing from this database's ACMAS. The collate clause stops
        ' the temp table's tempdb collation from clashing with ACMAS in the NOT IN comparison.
        strsql = strsql + " insert into acmas(ac_cod,ac_nm,ac_pl,ac_typ,ac_gc,ac_untyp,ac_grid) " + vbCrLf
        strsql = strsql + "select ac_cod,max(ac_nm),max(ac_pl),max(ac_typ),max(ac_gc),max(ac_untyp),max(ac_grid) from #tempacbal where #tempacbal.ac_cod collate database_Default not in (select ac_cod from acmas) group by ac_cod" + vbCrLf
        ' Existing opening entries are zeroed for accounts outside the excluded groups in the
        ' chosen branches, and then every zero-amount 'Op' row is deleted. A repeat run therefore
        ' replaces the previous transfer for those accounts instead of adding to it.
        strsql = strsql + "UPDATE LEDGER SET LE_AMT=0 FROM ACMAS WHERE LE_COD=AC_COD AND LE_VTYP='Op'  and ac_gc NOT IN (select gr_cod from #TEMPgrp) AND LE_BC IN (select br_cod from TempBc)" + vbCrLf
        strsql = strsql + "DELETE FROM LEDGER WHERE LE_AMT=0 AND LE_VTYP='Op'" + vbCrLf
        ' Offset for the new numbers. With an existing maximum of 40 and local numbers 1 to 25,
        ' the new entries get 41 to 65; with no 'Op' rows the offset is 0.
        strsql = strsql + "SELECT @VN=MAX(LE_VN) FROM LEDGER WHERE LE_VTYP='Op'" + vbCrLf
        strsql = strsql + "set @VN=ISNULL(@VN,0)" + vbCrLf
        ' Fills the ID columns from the master tables by code: account, branch, the '.T.' opposite
        ' account and profit centre. LE_VTYPID is set to a fixed value.
        strsql = strsql + "UPDATE #TEMPOPBAL SET LE_ACID=AC_ID FROM ACMAS WITH (NOLOCK) WHERE LE_COD=AC_COD" + vbCrLf
        strsql = strsql + "UPDATE #TEMPOPBAL SET LE_BRID=BR_ID FROM BRMAS WITH (NOLOCK) WHERE LE_BC=BR_COD" + vbCrLf
        strsql = strsql + "UPDATE #TEMPOPBAL SET LE_OPCACID=AC_ID FROM ACMAS WITH (NOLOCK) WHERE LE_OPC=AC_COD" + vbCrLf
        strsql = strsql + "UPDATE #TEMPOPBAL SET LE_VTYPID=8" + vbCrLf
        strsql = strsql + "UPDATE #TEMPOPBAL SET LE_PRID=PR_ID FROM PROFIT WITH (NOLOCK) WHERE LE_PC=PR_COD" + vbCrLf
        strsql = strsql + "INSERT INTO LEDGER (le_tc,le_rn,le_dt,le_cod,le_opc,le_amt,le_cdt,le_flg,le_sn,le_vtyp,le_bc,le_vn,le_trn,le_pc,le_rem,le_rc,LE_ACID,LE_BRID,LE_OPCACID,LE_VTYPID,LE_PRID)  " + vbCrLf
        strsql = strsql + "SELECT le_tc,le_rn,le_dt,le_cod,le_opc,le_amt,le_cdt,le_flg,le_sn,le_vtyp,le_bc, @VN+le_vn,le_trn,le_pc,le_rem,le_rc,LE_ACID,LE_BRID,LE_OPCACID,LE_VTYPID,LE_PRID FROM #TEMPOPBAL" + vbCrLf
        ' The highest 'Op' voucher number after the insert is written to SYSC.SY_OP.
        strsql = strsql + "SELECT @VN=MAX(LE_VN) FROM LEDGER WHERE LE_VTYP='Op'" + vbCrLf
        strsql = strsql + "set @VN=ISNULL(@VN,0)" + vbCrLf
        strsql = strsql + "update sysc SET SY_OP=@VN" + vbCrLf
        strsql = strsql + "COMMIT TRAN" + vbCrLf
        DbService1.Exec("SERVICE_USER", "SERVICE_KEY", m_Constring, strsql)

    End Sub
    ''' <summary>
    ''' The OK button, a double-click on the grid and Enter in the grid all run the same SetValues
    ''' path.
    ''' </summary>
    Private Sub CmdYok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdYok.Click
        Call SetValues()
    End Sub


    Private Sub DgvYear_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvYear.DoubleClick
        Call SetValues()
    End Sub

    Private Sub DgvYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvYear.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call SetValues()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub DgvYear_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvYear.CellContentClick

    End Sub

    Private Sub DgvVehicle_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' Lists every branch with its name as the item text and its code in SubItems(1), which
    ''' BtnSok_Click reads. It then shows the selection panel.
    ''' </summary>
    Private Sub Lblbr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lblbr.Click
        Dim Dt As New DataTable
        Dim ItmX As ListViewItem
        Dim row As DataRow

        BrdataFn.GetBranchall(Dt)
        ListCom.View = View.Details
        ListCom.GridLines = True
        ListCom.Items.Clear()

        For Each row In Dt.Rows
            ItmX = ListCom.Items.Add(RnullS(row("BR_NM")))
            ItmX.SubItems.Add(RnullS(row("BR_COD")))
        Next row
        FraSel.Visible = True
        ListCom.Focus()
    End Sub
    ''' <summary>
    ''' Checks or unchecks every branch. The caption changes inside the loop, so an empty list
    ''' leaves the caption as it was.
    ''' </summary>
    Private Sub ChkSel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSel.CheckedChanged
        Dim I As Integer
        For I = 0 To ListCom.Items.Count - 1
            If ChkSel.Checked = True Then
                ListCom.Items.Item(I).Checked = True
                ChkSel.Text = "Deselect All"
            Else
                ListCom.Items.Item(I).Checked = False
                ChkSel.Text = "Select All"
            End If
        Next
    End Sub
    ''' <summary>
    ''' Lists every group by name, with the code in SubItems(1) for CmdGok_Click.
    ''' </summary>
    Private Sub BtnGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGrp.Click
        Dim Dt As New DataTable
        Dim ItmX As ListViewItem
        Dim row As DataRow

        Dt.Clear()
        GrDataFn.GetGroupall(Dt)


        ListGrp.View = View.Details
        ListGrp.GridLines = True
        ListGrp.Items.Clear()

        For Each row In Dt.Rows
            ItmX = ListGrp.Items.Add(RnullS(row("GR_NM")))
            ItmX.SubItems.Add(RnullS(row("GR_COD")))
        Next row
        Fragroup.Visible = True
        ListGrp.Focus()
    End Sub
    ''' <summary>
    ''' Unless txtBc is read-only or disabled, this rebuilds it as checked branch codes joined by
    ''' "," with no spaces, the exact form the
    ''' procedure's list match expects. If nothing is checked, txtBc becomes "".
    ''' </summary>
    Private Sub BtnSok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSok.Click
        Dim I As Integer

        If txtBc.ReadOnly OrElse Not txtBc.Enabled Then
            MskDtt.Focus()
            Exit Sub
        End If

        txtBc.Text = ""

        For I = 0 To ListCom.Items.Count - 1
            If ListCom.Items.Item(I).Checked = True Then

                If Len(Trim(txtBc.Text)) <> 0 Then
                    txtBc.Text = txtBc.Text & ","
                End If
                txtBc.Text = txtBc.Text & RnullS(ListCom.Items.Item(I).SubItems(1).Text)
            End If
        Next
        MskDtt.Focus()
    End Sub
    ''' <summary>
    ''' Checks or unchecks every group; as with ChkSel, the caption changes only when the list has
    ''' items.
    ''' </summary>
    Private Sub ChkGsel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkGsel.CheckedChanged
        Dim I As Integer
        For I = 0 To ListGrp.Items.Count - 1
            If ChkGsel.Checked = True Then
                ListGrp.Items.Item(I).Checked = True
                ChkGsel.Text = "Deselect All"
            Else
                ListGrp.Items.Item(I).Checked = False
                ChkGsel.Text = "Select All"
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds ListGrpString from the checked groups, e.g. "A1,B2". With none checked it becomes
    ''' empty, and the procedure's ",," list then matches no group, so no accounts are excluded.
    ''' </summary>
    Private Sub CmdGok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGok.Click
        Dim I As Integer

        ListGrpString = ""

        For I = 0 To ListGrp.Items.Count - 1
            If ListGrp.Items.Item(I).Checked = True Then

                If Len(Trim(ListGrpString)) <> 0 Then
                    ListGrpString = ListGrpString & ","
                End If
                ListGrpString = ListGrpString & RnullS(ListGrp.Items.Item(I).SubItems(1).Text)
            End If
        Next
        MskDtt.Focus()
    End Sub
    Private Sub CmdClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
