Namespace allaNia
''' <summary>
''' Form that closes the ledger up to a chosen date: the logged-in user's password is checked again,
''' two prompts must be confirmed, the LEDGERCLOSING stored procedure is rebuilt, and then it is run
''' through the web service with that date.
''' </summary>
Public Class LedgerClosing
    Dim Dt As DataTable = New DataTable
    Private Brdata As New ClassBrmas()
    Private BrdataFn As New ClassBrmasFn()

    Private Grdata As New ClassGrmas()
    Private GrDataFn As New ClassGrmasFn()

    Dim ListGrpString As String
    Dim FromDatabase As String
    Private Userdata As New ClassUserMas()
    Private UserdataFn As New ClassUserMasFn()

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub frmLogin_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Setting the typed character to the null char cancels any semicolon keystroke that
        ' reaches this form-level handler.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Table As New DataSet()
        ListGrpString = ""
        Me.DbService1.Url = m_URL
        ' Only the assignment inside Try is covered by the handler; the identical assignment
        ' before it would raise without a message box.
        Try
            Me.DbService1.Url = m_URL
        Catch exp As Exception
            MessageBox.Show(exp.Message & Environment.NewLine & "Cannot proceed further")
        End Try
    End Sub

    Private Sub cmdExit_Click(sender As System.Object, e As System.EventArgs)
        Close()
    End Sub
    Private Sub SetValues()
        ' DefaultButton2 makes No the default, so pressing Enter at either of the two prompts
        ' cancels the closing.
        If MsgBox("Are You Sure", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then
            Exit Sub
        Else
            If MsgBox("Confirm", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Try
                ' Patch runs first so the server holds the current procedure definition before
                ' LEDGERCLOSING is called.
                Patch()
                DbService1.Url = m_URL
                ' The date is formatted as yyyy/MM/dd with the invariant culture: ten characters,
                ' fitting @DT VARCHAR(10), and the same shape as SQL Server CONVERT style 111, so
                ' the procedure's string comparisons with <= order by date.
                DbService1.LEDGERCLOSING(m_Constring, Me.MskDtt.Value.ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture), "ServiceUser", "YOUR_CLOSING_KEY")
            Catch exp As Exception
                ' On failure the cursor is restored and the form stays open, so the user can try
                ' again.
                Me.Cursor = Cursors.Default
                MessageBox.Show(exp.Message)
                Exit Sub
            End Try
            Me.Cursor = Cursors.Default
            MsgBox("Over")
            Me.Close()
        End If
    End Sub
    Private Sub Patch()
        ' Any error is skipped and the next statement runs, so a failed drop (for example, when
        ' the procedure does not exist yet) does not stop the create.
        On Error Resume Next
        Me.DbService1.Url = m_URL
        ' CREATE PROCEDURE fails while a procedure of that name exists, so the old one is dropped
        ' first.
        Me.DbService1.Exec("ServiceUser", "YOUR_SERVICE_PASSWORD", m_Constring, "drop procedure LEDGERCLOSING")
        Dim ExecStr As String = "create PROCEDURE LEDGERCLOSING @DT VARCHAR(10) AS" & vbCrLf
        ' Balances, deletions and the new opening entries all run in one transaction, committed at
        ' the end of the script.
        ExecStr = ExecStr & "BEGIN TRAN" & vbCrLf
        ExecStr = ExecStr & "declare @ExceStr varchar(8000),@VN NUMERIC(18),@tc varchar(1),@trn int,@AC_ID NUMERIC(18),@BRID NUMERIC(18)" & vbCrLf
        ExecStr = ExecStr & "declare @grcod varchar(8000),@pout varchar(10),@bout varchar(1),@LE_RN VARCHAR(25),@LE_DT DATETIME" & vbCrLf
        ExecStr = ExecStr & "declare @AC_COD VARCHAR(15),@AC_NM VARCHAR(50),@AC_PL VARCHAR(50),@AC_GC VARCHAR(3),@AC_TYP VARCHAR(1),@AC_UNTYP VARCHAR(3),@LE_BC VARCHAR(3),@LE_AMT FLOAT" & vbCrLf
        ExecStr = ExecStr & "if exists (select * from dbo.sysobjects where id = object_id(N'dbo.#TemPACBAL') and OBJECTPROPERTY(id, N'IsUserTable') = 1)" & vbCrLf
        ExecStr = ExecStr & "   dROP TABLE #TempACBAL" & vbCrLf
        ' #TEMPACBAL holds one signed balance row per account code and LE_BC value.
        ExecStr = ExecStr & "CREATE TABLE #TEMPACBAL(LE_TC VARCHAR(1),LE_RN VARCHAR(25),LE_DT DATETIME,AC_COD VARCHAR(15),AC_NM VARCHAR(50),AC_PL VARCHAR(50),AC_GC VARCHAR(3),AC_TYP VARCHAR(1),AC_UNTYP VARCHAR(3),LE_BC VARCHAR(3),LE_AMT FLOAT,AC_ID NUMERIC(18),LE_BRID NUMERIC(18))" & vbCrLf
        ExecStr = ExecStr & "set @ExceStr='INSERT INTO #TEMPACBAL(AC_COD,AC_NM,AC_GC,AC_PL,AC_TYP,AC_UNTYP,LE_BC,LE_AMT,AC_ID,LE_BRID)'" & vbCrLf
        ExecStr = ExecStr & "SET @EXCESTR=@EXCESTR+'SELECT MAX(AC_COD) AC_COD,MAX(AC_NM) AC_NM,MAX(AC_GC) AC_GC,MAX(AC_PL) AC_PL,MAX(AC_TYP) AC_TYP,MAX(AC_UNTYP) AC_UNTYP,'" & vbCrLf
        ' LE_TRN carries the sign of each entry, so the sum is the net balance: an entry of 100
        ' with LE_TRN 1 and one of 30 with LE_TRN -1 give 70.
        ExecStr = ExecStr & "SET @EXCESTR=@EXCESTR+'MAX(LE_BC) LE_BC,SUM(LE_AMT*LE_TRN) LE_AMT,MAX(AC_ID),MAX(LE_BRID)  FROM ACMAS WITH (NOLOCK),LEDGER WITH (NOLOCK)'" & vbCrLf
        ' Only accounts with AC_TYP '1' and entries dated on or before @DT are summed; the date is
        ' spliced into the dynamic text between doubled quotes.
        ExecStr = ExecStr & "SET @EXCESTR=@EXCESTR+' WHERE  AC_TYP=''1'' AND AC_ID=LE_ACID AND CONVERT(CHAR,LE_DT,111)<='''+@DT+''' GROUP BY AC_COD,LE_BC ORDER BY AC_NM'" & vbCrLf
        ExecStr = ExecStr & "EXEC (@EXCESTR)" & vbCrLf
        ExecStr = ExecStr & "SET @VN=0" & vbCrLf
        ExecStr = ExecStr & "SELECT @BOUT=ISNULL(SY_BOUT,''),@POUT=ISNULL(SY_POUT,'') FROM SYSC" & vbCrLf
        ExecStr = ExecStr & "if exists (select * from dbo.sysobjects where id = object_id(N'dbo.#TemPOPBAL') and OBJECTPROPERTY(id, N'IsUserTable') = 1)" & vbCrLf
        ExecStr = ExecStr & "dROP TABLE #TempOPBAL" & vbCrLf
        ' WHERE 1=2 copies LEDGER's column layout into #TEMPOPBAL without copying any rows.
        ExecStr = ExecStr & "SELECT * INTO #TEMPOPBAL FROM LEDGER WHERE 1=2" & vbCrLf
        ExecStr = ExecStr & "declare OPCursor cursor for  select AC_COD,AC_NM,AC_GC,AC_PL,AC_TYP,AC_UNTYP,LE_BC,LE_AMT,AC_ID,LE_BRID" & vbCrLf
        ' Zero and null balances are left out of the cursor, so they get no opening entry.
        ExecStr = ExecStr & "from #tempacbal where isnull(le_amt,0)<>0    " & vbCrLf
        ExecStr = ExecStr & "open Opcursor" & vbCrLf
        ExecStr = ExecStr & "fetch next from Opcursor into @AC_COD,@AC_NM,@AC_GC,@AC_PL,@AC_TYP,@AC_UNTYP,@LE_BC,@LE_AMT,@AC_ID,@BRID" & vbCrLf
        ExecStr = ExecStr & "while (@@fetch_status=0)    " & vbCrLf
        ExecStr = ExecStr & "begin" & vbCrLf
        ' A negative balance becomes transaction code '2' with LE_TRN -1, anything else code '1'
        ' with 1. The amount is stored as its absolute value, so a balance of -70 is written as 70
        ' with -1, and amount times LE_TRN gives -70 again.
        ExecStr = ExecStr & "    IF @LE_AMT<0" & vbCrLf
        ExecStr = ExecStr & "    BEGIN" & vbCrLf
        ExecStr = ExecStr & "        SET @TC='2'" & vbCrLf
        ExecStr = ExecStr & "        SET @TRN=-1" & vbCrLf
        ExecStr = ExecStr & "    End" & vbCrLf
        ExecStr = ExecStr & "    Else" & vbCrLf
        ExecStr = ExecStr & "    BEGIN" & vbCrLf
        ExecStr = ExecStr & "        SET @TC='1'" & vbCrLf
        ExecStr = ExecStr & "        SET @TRN=1" & vbCrLf
        ExecStr = ExecStr & "    End" & vbCrLf
        ' Float sums can leave tiny residues; balances no larger than .0001 in magnitude get no
        ' entry and use no voucher number.
        ExecStr = ExecStr & "    if abs(@le_amt)>.0001" & vbCrLf
        ExecStr = ExecStr & "    begin" & vbCrLf
        ExecStr = ExecStr & "      SET @VN=@VN+1" & vbCrLf
        ExecStr = ExecStr & "      INSERT INTO #TEMPOPBAL (le_tc,le_rn,le_dt,le_cod,le_opc,le_amt,le_cdt,le_flg,le_sn,le_vtyp,le_bc,le_vn,le_trn,le_pc,le_rem,le_rc,le_acid,le_vtypid,LE_BRID)  " & vbCrLf
        ' The reference is 'OP-' plus the first four characters of @DT, the year. Entries are
        ' dated on the closing date with type 'Op' and type id 8, and @VN numbers them 1, 2, 3 in
        ' cursor order.
        ExecStr = ExecStr & "      VALUES(@TC,'OP-'+SUBSTRING(@DT,1,4),@dt ,@ac_cod,'.T.',abs(@le_amt),convert(datetime,@DT),'',1,'Op',@LE_BC,@vn,@TRN,'','','',@ac_id,8,@BRID)" & vbCrLf
        ExecStr = ExecStr & "    end" & vbCrLf
        ExecStr = ExecStr & "    READNEXT:" & vbCrLf
        ExecStr = ExecStr & "    fetch next from OPcursor into @AC_COD,@AC_NM,@AC_GC,@AC_PL,@AC_TYP,@AC_UNTYP,@LE_BC,@LE_AMT,@AC_ID,@BRID" & vbCrLf
        ExecStr = ExecStr & "End" & vbCrLf
        ExecStr = ExecStr & "Close opcursor" & vbCrLf
        ExecStr = ExecStr & "deallocate opcursor" & vbCrLf
        ' Every ledger row on or before @DT is removed, so the opening entries inserted next are
        ' the only ledger rows left up to that date.
        ExecStr = ExecStr & "DELETE FROM LEDGER WHERE CONVERT(CHAR,LE_DT,111)<=@DT" & vbCrLf
        ' With @VN at 0, the inserted voucher numbers equal the 1..n numbering from the cursor.
        ExecStr = ExecStr & "set @VN=0" & vbCrLf
        ExecStr = ExecStr & "INSERT INTO LEDGER (le_tc,le_rn,le_dt,le_cod,le_opc,le_amt,le_cdt,le_flg,le_sn,le_vtyp,le_bc,le_vn,le_trn,le_pc,le_rem,le_rc,LE_ACID,LE_BRID,LE_VTYPID)  " & vbCrLf
        ExecStr = ExecStr & "SELECT le_tc,le_rn,le_dt,le_cod,le_opc,le_amt,le_cdt,le_flg,le_sn,le_vtyp,le_bc, @VN+le_vn,le_trn,le_pc,le_rem,le_rc,LE_ACID,LE_BRID,LE_VTYPID FROM #TEMPOPBAL" & vbCrLf
        ' SY_OP receives the highest 'Op' voucher number in LEDGER, or 0 when there is none.
        ExecStr = ExecStr & "SELECT @VN=MAX(LE_VN) FROM LEDGER WHERE LE_VTYP='Op'" & vbCrLf
        ExecStr = ExecStr & "set @VN=ISNULL(@VN,0)" & vbCrLf
        ExecStr = ExecStr & "update sysc SET SY_OP=@VN" & vbCrLf
        ' Head and detail rows of the transaction tables dated on or before @DT are deleted within
        ' the same transaction.
        ExecStr = ExecStr & "DELETE FROM SALHEAD WHERE CONVERT(CHAR,SH_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM SALDET WHERE CONVERT(CHAR,SD_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM RCTHEAD WHERE CONVERT(CHAR,RH_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM RCTDET WHERE CONVERT(CHAR,RD_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM ADJDET WHERE CONVERT(CHAR,AD_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM ADJHEAD WHERE CONVERT(CHAR,AH_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM CASHIERHEAD WHERE CONVERT(CHAR,CA_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM COL WHERE CONVERT(CHAR,CO_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM CREDIT WHERE CONVERT(CHAR,CR_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM JOBINWARDDET WHERE CONVERT(CHAR,JD_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM JOBINWARDHEAD WHERE CONVERT(CHAR,JH_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM JOBOUTWARDDET WHERE CONVERT(CHAR,JOD_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM JOBOUTWARDHEAD WHERE CONVERT(CHAR,JOH_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM JOBPRODUCTIONDET WHERE CONVERT(CHAR,JPD_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM JOBPRODUCTIONHEAD WHERE CONVERT(CHAR,JPH_DT,111)<=@DT" & vbCrLf
        ' A stock row is removed only when its quantity is zero or null, its id is not referenced
        ' in the view, and its date is on or before @DT.
        ExecStr = ExecStr & "DELETE FROM JOBSTOMAS WHERE ISNULL(ST_QTY,0)=0 AND ST_ID NOT IN (SELECT IN_STID FROM JOBALLTRANVIEW) AND CONVERT(CHAR,ST_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM PRETDET WHERE CONVERT(CHAR,RD_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM PRETHEAD WHERE CONVERT(CHAR,RH_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM RENTSALDET WHERE CONVERT(CHAR,RD_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM RENTSALHEAD WHERE CONVERT(CHAR,RH_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM SRETDET WHERE CONVERT(CHAR,SD_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM SRETHEAD WHERE CONVERT(CHAR,SH_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM STOMAS WHERE ISNULL(ST_QTY,0)=0 AND ST_ID NOT IN (SELECT IN_STID FROM ALLTRANVIEW) AND CONVERT(CHAR,ST_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM TFRDET WHERE CONVERT(CHAR,SD_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "DELETE FROM TFRHEAD WHERE CONVERT(CHAR,SH_DT,111)<=@DT" & vbCrLf
        ExecStr = ExecStr & "COMMIT TRAN" & vbCrLf
        ' This call only sends the script; the closing itself happens when SetValues calls
        ' LEDGERCLOSING afterwards.
        DbService1.Exec("ServiceUser", "YOUR_SERVICE_PASSWORD", m_Constring, ExecStr)
    End Sub

    Private Sub CmdYok_Click(sender As Object, e As EventArgs) Handles CmdYok.Click
        ' The password is checked against the stored password of the user already logged in, with
        ' spaces trimmed on both sides.
        UserdataFn.GetUser(Trim(m_LogedinUser), Userdata)
        If Not Userdata.UsrExists Then
            MessageBox.Show("Invalid User Credintial")
            txtPassword.Focus()
            Exit Sub
        ElseIf Trim(txtPassword.Text) <> Trim(Userdata.UsrPwd) Then
            MessageBox.Show("Invalid User Credintial")
            txtPassword.Focus()
            Exit Sub
        End If
        ' SetValues is reached only when the user exists and the trimmed passwords match.
        SetValues()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub DgvYear_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub DgvVehicle_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub CmdClose_Click_1(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
