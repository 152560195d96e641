' Patch2 upgrades the database for job work by sending a fixed series of SQL statements through a
' DBService client: it creates JOBMAS, adds job columns to branch, sales and delivery tables, and
' replaces the procedures that save, issue, bill and report jobs. Each statement is a separate
' db.Exec call, so no transaction spans the batch and a failure leaves earlier steps applied.
' Columns are added before the procedures that use them. The procedures form a chain: ADD_JOBMAS
' numbers a job, UPD_JOBISSUE writes its issue lines and moves stock into ST_DCQTY, and
' UPD_JOBILLING bills it, releases ST_DCQTY and flags it billed.
Namespace allaNia
Partial Public Class Patch
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs top to bottom and never branches on a result. It reads m_URL and m_Constring, so both
    ''' must hold their values before the call, and it writes Pbar on every step.
    ''' </summary>
    Private Sub Patch2()
        Dim i As Integer, q As String
        Dim db As New DBService.DBService
        ' With On Error Resume Next, any exception raised by a db.Exec call or a Pbar assignment
        ' is dropped and the next line runs. An ALTER for a column that already exists, or a DROP
        ' of a procedure that is not there, therefore does not stop the later steps. The routine
        ' reports no failure to its caller.
        On Error Resume Next

        ' Ten matches the ten i = i + 1 steps below, so the bar ends full. Adding or removing a
        ' step means changing this maximum, because a Value above Maximum raises an error, which
        ' is swallowed here and leaves the bar short.
        Pbar.Maximum = 10
        i = 0
        Pbar.Value = 0
        ' The service URL is set once. Every later Exec call reuses this client and passes
        ' m_Constring with the same credential arguments.
        db.Url = m_URL
        ' JM_ID is the identity key that the JOBID columns added below refer to. JM_BILLNO, JM_BDT
        ' and JM_FLG stay empty here; UPD_JOBILLING fills them when the job is billed. If JOBMAS
        ' already exists, this CREATE fails and is skipped. The ALTERs that follow still add the
        ' newer columns, so a fresh table and an existing one end with the same columns.
        q = "CREATE TABLE JOBMAS(JM_ID NUMERIC(18) IDENTITY,JM_NO VARCHAR(25),JM_DT DATETIME,JM_ACCOD VARCHAR(15),JM_ACID NUMERIC(18),JM_RMCOD VARCHAR(15),JM_RMID NUMERIC(18),JM_DES2 NVARCHAR(1000),"
        q += "JM_LPO VARCHAR(25),JM_LPODT DATETIME,JM_DES VARCHAR(100),JM_QTY FLOAT,JM_BILLNO VARCHAR(25),JM_BDT DATETIME,JM_FLG VARCHAR(1),JM_BRCOD VARCHAR(3),JM_BRID NUMERIC(18),JM_USR VARCHAR(15))"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        ' JM_PMCOD and JM_PMID hold a product code and its PROMAS id. ADD_JOBMAS fills JM_PMID by
        ' joining the code to PROMAS.
        q = "ALTER TABLE JOBMAS ADD JM_PMCOD VARCHAR(15)"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        q = "ALTER TABLE JOBMAS ADD JM_PMID NUMERIC(18)"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        q = "ALTER TABLE SYSC ADD SY_JPMCOD VARCHAR(15)"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        q = "ALTER TABLE JOBMAS ADD JM_RATE FLOAT"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        ' ADD_JOBMAS writes JM_RATE and JM_DFLG. RPT_JOBREG multiplies JM_RATE by JM_QTY for its
        ' Amount column.
        q = "ALTER TABLE JOBMAS ADD JM_DFLG INT"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        i = i + 1
        Pbar.Value = i
        ' BR_JOBNO is the per-branch job counter. ADD_JOBMAS reads it through ISNULL(...,0), so a
        ' branch that has never had a job starts at 1.
        q = "ALTER  TABLE BRMAS ADD BR_JOBNO NUMERIC(18)"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        i = i + 1
        Pbar.Value = i
        ' Dropping first lets the CREATE replace the body on every run. On the first run the DROP
        ' fails and its error is skipped.
        q = "DROP PROCEDURE ADD_JOBMAS"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        ' ADD_JOBMAS saves a job from XML rows. With @EDITDATA 0 it allocates a new job number and
        ' inserts; with any other value it updates the job whose number and branch match @JOBNO
        ' and @BRCOD. @ERR returns 'JOBNO' followed by the job number on success, or the SQL error
        ' text on failure, so the prefix tells the two outcomes apart.
        q = "CREATE PROCEDURE ADD_JOBMAS @XS XML,@EDITDATA INT,@JOBNO VARCHAR(25),@BRCOD VARCHAR(3),@ERR VARCHAR(2000) OUTPUT as"
        q += vbCrLf + "BEGIN TRAN"
        q += vbCrLf + "BEGIN TRY"
        q += vbCrLf + "DECLARE @handle INT,@BRID NUMERIC(18),@NJNO NUMERIC(18),@PREFIX VARCHAR(10),@PMID NUMERIC(18)"
        q += vbCrLf + "if exists (select * from dbo.sysobjects where id = object_id(N'dbo.#Temp') and OBJECTPROPERTY(id, N'IsUserTable') = 1)"
        q += vbCrLf + "  DROP TABLE dbo.#Temp"
        ' OPENXML with flag 2 maps each child element of DocumentElement/Table to the column of
        ' the same name. The rows are copied into #Temp and the handle is removed at once, because
        ' a prepared document holds server memory until sp_xml_removedocument runs.
        q += vbCrLf + "EXEC sp_xml_preparedocument @handle OUTPUT, @XS"
        q += vbCrLf + "SELECT * Into #Temp FROM OPENXML (@handle, 'DocumentElement/Table', 2) WITH "
        ' Dates arrive as VARCHAR(10) and are converted implicitly when inserted into the DATETIME
        ' columns. Their text must therefore be in a form the server's date settings accept.
        q += vbCrLf + "(CJM_NO VARCHAR(25),CJM_DT VARCHAR(10),CJM_ACCOD VARCHAR(15),CJM_ACID NUMERIC(18),CJM_RMCOD VARCHAR(15),CJM_RMID NUMERIC(18),CJM_DES2 NVARCHAR(1000),CJM_RATE FLOAT,"
        q += vbCrLf + "CJM_LPO VARCHAR(25),CJM_LPODT VARCHAR(10),CJM_DES VARCHAR(100),CJM_QTY FLOAT,CJM_BRCOD VARCHAR(3),CJM_BRID NUMERIC(18),CJM_USR VARCHAR(15),CJM_PMCOD VARCHAR(15),CJM_DFLG INT)"
        q += vbCrLf + "EXEC sp_xml_removedocument @handle"
        q += vbCrLf + "IF @EDITDATA=0"
        q += vbCrLf + "BEGIN"
        ' UPDLOCK with HOLDLOCK keeps the branch row locked until the transaction ends. A second
        ' call for the same branch therefore waits here instead of reading the same counter before
        ' the UPDATE below increments it. Example: BR_PREFIX 'A' and BR_JOBNO 41 give @JOBNO
        ' 'J-A42'; STR pads 42 to width 10 and LTRIM removes the padding.
        q += vbCrLf + "    SELECT @BRID=BR_ID,@PREFIX=LTRIM(RTRIM(ISNULL(BR_PREFIX,''))),@NJNO=ISNULL(BR_JOBNO,0) FROM BRMAS WITH (UPDLOCK,HOLDLOCK) WHERE BR_COD=@BRCOD"
        q += vbCrLf + "    SET @JOBNO='J-'+@PREFIX+LTRIM(STR(@NJNO+1,10,0))"
        q += vbCrLf + "    INSERT INTO JOBMAS(JM_NO,JM_DT,JM_ACCOD,JM_ACID,JM_RMCOD,JM_RMID,JM_DES2,JM_LPO,JM_LPODT,JM_DES,JM_QTY,JM_BRCOD,JM_BRID,JM_USR,JM_PMCOD,JM_PMID,JM_RATE,JM_DFLG)"
        ' PROMAS supplies PM_ID for JM_PMID, so a row whose CJM_PMCOD has no PROMAS match is not
        ' inserted. COLLATE DATABASE_DEFAULT is needed because the #Temp columns take tempdb's
        ' collation, which may differ from the database's and make the comparison fail. Every XML
        ' row gets the same @JOBNO, branch code and branch id.
        q += vbCrLf + "    SELECT @JOBNO,CJM_DT,CJM_ACCOD,CJM_ACID,CJM_RMCOD,CJM_RMID,CJM_DES2,CJM_LPO,CJM_LPODT,CJM_DES,CJM_QTY,@BRCOD,@BRID,CJM_USR,CJM_PMCOD ,PM_ID,CJM_RATE,CJM_DFLG FROM #TEMP,PROMAS WITH (NOLOCK) WHERE CJM_PMCOD COLLATE DATABASE_DEFAULT=PM_COD"
        ' The counter moves to the number just used, for example from 41 to 42. This happens
        ' inside the same transaction, so a rollback also undoes the increment.
        q += vbCrLf + "    UPDATE BRMAS SET BR_JOBNO=ISNULL(BR_JOBNO,0)+1 WHERE BR_COD=@BRCOD"
        q += vbCrLf + "END"
        q += vbCrLf + "ELSE"
        q += vbCrLf + "BEGIN"
        ' On edit, the job number and branch stay unchanged because they select the row. Every
        ' other field is overwritten from the XML, and JM_PMID is looked up again from the product
        ' code.
        q += vbCrLf + "    UPDATE JOBMAS SET JM_DT=CJM_DT,JM_ACCOD=CJM_ACCOD,JM_ACID=CJM_ACID,JM_RMCOD=CJM_RMCOD,JM_RMID=CJM_RMID,JM_RATE=CJM_RATE,JM_DFLG=CJM_DFLG,JM_DES2=CJM_DES2,JM_LPO=CJM_LPO,JM_LPODT=CJM_LPODT,JM_DES=CJM_DES,JM_QTY=CJM_QTY,JM_USR=CJM_USR,JM_PMCOD=CJM_PMCOD,JM_PMID=PM_ID FROM #TEMP,PROMAS WITH (NOLOCK) WHERE JM_NO=@JOBNO AND JM_BRCOD=@BRCOD AND CJM_PMCOD COLLATE DATABASE_DEFAULT=PM_COD"
        q += vbCrLf + "END"
        q += vbCrLf + "commit tran"
        ' @ERR is set after COMMIT, so it carries the job number only when the whole transaction
        ' succeeded. On the edit path the number is the @JOBNO that was passed in.
        q += vbCrLf + "SET @ERR='JOBNO'+@JOBNO      "
        q += vbCrLf + "END TRY    "
        ' Any error inside TRY, such as a failed insert or XML parse, rolls back the counter
        ' change and the job rows together, and returns ERROR_MESSAGE() through @ERR.
        q += vbCrLf + "begin catch    "
        q += vbCrLf + "Rollback TRAN    "
        q += vbCrLf + "SET @Err=ERROR_MESSAGE()    "
        q += vbCrLf + "end catch  "
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        i = i + 1
        Pbar.Value = i
        q = "DROP PROCEDURE GET_JOBMAS"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        ' GET_JOBMAS returns one job's header fields by number and branch. It reads with NOLOCK,
        ' so it does not wait on locks held by ADD_JOBMAS.
        q = "CREATE PROCEDURE GET_JOBMAS @BRCOD VARCHAR(3),@JOBNO VARCHAR(25) AS"
        q += vbCrLf + "SELECT JM_NO,JM_ID,JM_DT,JM_ACCOD,JM_ACID,JM_RMCOD,JM_DFLG,JM_RMID,JM_DES2,JM_LPO,JM_LPODT,JM_DES,JM_QTY,JM_BRCOD,JM_RATE,JM_BRID,JM_USR,JM_BILLNO,JM_BDT,JM_FLG,JM_PMCOD FROM JOBMAS WITH (NOLOCK) WHERE JM_NO=@JOBNO AND JM_BRCOD=@BRCOD"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        i = i + 1
        Pbar.Value = i
        ' These JOBID columns tie delivery and sales headers and lines to JOBMAS.JM_ID.
        ' UPD_JOBISSUE writes them into DCSALHEAD and DCSALDET, UPD_JOBILLING writes them into
        ' SALDET, and the reports join on SD_JOBID.
        q = "ALTER TABLE DCSALHEAD ADD SH_JOBID NUMERIC(18)"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        q = "ALTER TABLE DCSALDET ADD SD_JOBID NUMERIC(18)"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        q = "ALTER TABLE SALDET ADD SD_JOBID NUMERIC(18)"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        q = "ALTER TABLE SALHEAD ADD SH_JOBID NUMERIC(18)"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        i = i + 1
        Pbar.Value = i
        ' Issue lines carry the job number in SD_NO, so this returns a job's issued materials in
        ' serial-number order.
        q = "CREATE PROCEDURE GET_JOBISSUEDET @JOBNO VARCHAR(25),@BRCOD VARCHAR(3) AS "
        q += vbCrLf + "SELECT * FROM DCSALDET WITH (NOLOCK) WHERE SD_NO=@JOBNO AND SD_BRCOD=@BRCOD ORDER BY SD_SLNO"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        i = i + 1
        Pbar.Value = i
        q = "DROP PROCEDURE UPD_JOBISSUE"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        ' UPD_JOBISSUE replaces the material issue for one job. It puts back the quantities issued
        ' earlier, checks that stock covers the new lines, deletes the old issue header and lines,
        ' and inserts a new header. It then allocates each XML line against stock rows, writing
        ' one DCSALDET line per stock row used and moving the quantity from ST_QTY to ST_DCQTY.
        ' @ERRMSG ends as '1' on success, as 15 spaces plus a shortage message when a stock check
        ' fails, or as 25 spaces plus the error text when an error is caught.
        q = "CREATE PROCEDURE [dbo].[UPD_JOBISSUE] @DT VARCHAR(10),@BRCOD VARCHAR(3),@JOBNO VARCHAR(25),@Crcode VARCHAR(15),@Orddet XML,@decpos int,"
        q += vbCrLf + "	@Usr varchar(15),@CUID NUMERIC(18),@ERRMSG VARCHAR(1000) OUTPUT,@RMCOD VARCHAR(15),@incl int,@JOBID NUMERIC(18)   AS  "
        q += vbCrLf + "	DECLARE @handle INT,@prefix varchar(10),@PM_HSN VARCHAR(25),@TRD_CESS FLOAT,@TRD_CESS2 FLOAT,@CESS FLOAT,@CESS2 FLOAT,@SGSTAMT FLOAT,@CGSTAMT FLOAT,@IGSTAMT FLOAT  "
        q += vbCrLf + "	DECLARE @TRD_SNO int,@TRD_PC varchar(15),@TRD_NM varchar(50),@TRD_QTY float,@TRD_DIS float,@TRD_TAX FLOAT,@TRD_SRT float, @SLNO INT, @BRID NUMERIC(18),"
        q += vbCrLf + "	@TRD_MRP FLOAT,@TRD_GOD VARCHAR(2),@TRD_TOT float,@TRD_UN FLOAT,@TRD_STID float,@TRD_TAXAMT FLOAT,@TRD_DISAMT FLOAT,@TRD_BUN FLOAT,@PM_ID NUMERIC(18)  "
        q += vbCrLf + "	DECLARE @PM_COD VARCHAR(15),@PM_NM VARCHAR(100),@PM_UN FLOAT,@PM_SRT FLOAT,@PM_MRP FLOAT,@PM_INV INT,@PM_TPS FLOAT,@PM_CC VARCHAR(10),@PM_NRT FLOAT,@ST_EXP DATETIME,@ST_BN VARCHAR(15)  "
        q += vbCrLf + "	DECLARE @ST_COD VARCHAR(15),@ST_BARCODE VARCHAR(20),@ST_GOD VARCHAR(2),@ST_MRP FLOAT,@ST_SRT FLOAT,@ST_QTY FLOAT,@ST_ID NUMERIC(18,0),@ST_BRCOD VARCHAR(3),@ST_NRT FLOAT  "
        q += vbCrLf + "	DECLARE @StockFlg int,@TSTQTY FLOAT,@I INT,@OQTY FLOAT,@SALID NUMERIC(18,0),@TYP VARCHAR(1),@AVSTOCK FLOAT,@DIFFSTOCK FLOAT,@stmi FLOAT,@ADHOC INT,@TRD_SHID NUMERIC(18) "
        q += vbCrLf + "	DECLARE @Srate float,@mrp Float,@bqty float,@totval float,@BillTotVal float,@billtotdis float,@Billtottax float,@Idisval float,@PM_CRT FLOAT,@PM_WRT FLOAT  "
        q += vbCrLf + "	DECLARE @Itaxval float,@TRD_DES NVARCHAR(100),@PM_UNP VARCHAR(5),@trd_frq float,@bfqty float,@ofqty float,@remqty float,@st_wrt float,@st_crt float,@sy_tax int  "
        q += vbCrLf + "	declare @cd_pmcod varchar(15),@cd_qty float,@cd_srt float,@COMBOPMID NUMERIC(18),@TRD_SDID NUMERIC(18),@CD_BUN FLOAT,@CD_UOM VARCHAR(10),@CD_PMUN FLOAT,@GMDT DATETIME  "
        q += vbCrLf + "	DECLARE @netGross float,@netdis float,@netsgst float,@netcgst float,@netigst float,@netcess float, @ODIS FLOAT,@netcess2 float,@UNTYP VARCHAR(2),@br_store int"
        q += vbCrLf + "	SELECT @GMDT=DATEADD(MINUTE,ISNULL(SY_CLB,0), GETDATE()) FROM SYSC WITH (NOLOCK) "
        ' @BRID is read before the transaction starts. An unknown branch code leaves it NULL, and
        ' that NULL is written into the header and the lines.
        q += vbCrLf + "	SELECT @BRID=BR_ID FROM BRMAS WITH (NOLOCK) WHERE BR_COD=@BRCOD									"
        q += vbCrLf + "	BEGIN TRAN  									"
        q += vbCrLf + "	BEGIN TRY  									"
        ' @CUID is replaced by the ACMAS id for @Crcode. When no account matches, the SELECT
        ' assignment returns no rows and leaves the passed @CUID unchanged.
        q += vbCrLf + "	SELECT @CUID=AC_ID,@UNTYP=AC_UNTYP FROM ACMAS WITH (NOLOCK) WHERE AC_COD=@CRCODE"
        q += vbCrLf + "	set @StockFlg=0  									"
        q += vbCrLf + "	if exists (select * from dbo.sysobjects where id = object_id(N'dbo.#TempBILL') and OBJECTPROPERTY(id, N'IsUserTable') = 1)  "
        q += vbCrLf + "		DROP TABLE dbo.#TempBILL  								"
        q += vbCrLf + "	EXEC sp_xml_preparedocument @handle OUTPUT, @Orddet  "
        ' Each XML row is one order line. TRD_DCQTY, TRD_DCSTCOD and TRD_DCSTID state what an
        ' earlier issue took and from which stock row. TRD_SHID, when set, names a DCSALHEAD id
        ' whose component lines later restrict combo allocation, and TRD_SDID is stored in
        ' SD_DCSDID.
        q += vbCrLf + "	SELECT * Into #TempBILL FROM OPENXML (@handle, 'DocumentElement/Table', 2) WITH   "
        q += vbCrLf + "	( TRD_SNO int,TRD_PC varchar(15),TRD_QTY float,TRD_DIS float,TRD_TAX FLOAT,TRD_SRT float,TRD_MRP FLOAT,TRD_GOD VARCHAR(2),TRD_BUN FLOAT, TRD_UOM VARCHAR(5),"
        q += vbCrLf + "	TRD_TOT float,TRD_UN FLOAT,TRD_STID float,TRD_DISAMT FLOAT,TRD_TAXAMT FLOAT,TRD_DES NVARCHAR(100),TRD_FRQ FLOAT,TRD_CESS FLOAT,TRD_CESS2 FLOAT,"
        q += vbCrLf + "	TRD_PMID FLOAT,TRD_SHID NUMERIC(18),TRD_SDID NUMERIC(18),TRD_DCQTY FLOAT,TRD_DCSTCOD VARCHAR(15),TRD_DCSTID NUMERIC(18))  "
        q += vbCrLf + "	EXEC sp_xml_removedocument @handle  									"
        ' When SY_ADHOC is nonzero, both stock sufficiency passes are skipped. Allocation still
        ' runs, and its top-up step then covers any shortfall.
        q += vbCrLf + "	SELECT @ADHOC=ISNULL(SY_ADHOC,0),@sy_tax=isnull(sy_tax,0) FROM SYSC WITH (NOLOCK)"
        ' This first loop undoes the previous issue before the new one is written: quantities are
        ' summed per stock row, added back to ST_QTY and taken off ST_DCQTY. Example: an earlier
        ' issue took 5 from stock row 12, leaving ST_QTY 15 and ST_DCQTY 5. A resubmission sending
        ' TRD_DCQTY 5 for row 12 restores 20 and 0, and the allocation below deducts afresh, so an
        ' edited issue is not deducted twice. Rows with zero or NULL TRD_DCQTY are ignored.
        q += vbCrLf + "	declare TrnCursor cursor for  select MAX(TRD_DCSTCOD) ,SUM(ISNULL(TRD_DCQTY,0)) ,MAX(TRD_DCSTID) from #TempBILL"
        q += vbCrLf + "	WHERE ISNULL(TRD_DCQTY,0)<>0 GROUP BY TRD_DCSTID"
        q += vbCrLf + "	open trncursor									"
        ' The third column is a stock row id, but it is fetched into @TRD_SHID. After the loop
        ' @TRD_SHID is set back to NULL, so the outer IF ISNULL(@TRD_SHID,0)=0 below runs the
        ' stock checks.
        q += vbCrLf + "	fetch next from trncursor into @TRD_PC,@TRD_QTY,@TRD_SHID"
        q += vbCrLf + "	while (@@fetch_status=0)									"
        q += vbCrLf + "	begin									"
        q += vbCrLf + "	    UPDATE STOMAS SET ST_QTY=ST_QTY+ @TRD_QTY,ST_DCQTY=ISNULL(ST_DCQTY,0)-@TRD_QTY WHERE ST_COD=@TRD_PC AND ST_ID=@TRD_SHID"
        q += vbCrLf + "	    fetch next from trncursor into @TRD_PC,@TRD_QTY,@TRD_SHID"
        q += vbCrLf + "	END									"
        q += vbCrLf + "	CLOSE TRNCURSOR									"
        q += vbCrLf + "	DEALLOCATE TRNCURSOR    									"
        q += vbCrLf + "	SET @TRD_SHID=NULL"
        q += vbCrLf + "	if @ADHOC=0									"
        q += vbCrLf + "	begin									"
        q += vbCrLf + "		if ISNULL(@TRD_SHID,0)=0"
        q += vbCrLf + "		begin								"
        ' First check pass, for stock items (PM_INV 0). Quantity plus free quantity is converted
        ' to base units with TRD_BUN and summed per product code, so several lines of one product
        ' are tested together. Example: TRD_QTY 2, TRD_FRQ 1 and TRD_BUN 6 need 18 units. Codes
        ' whose lines carry a TRD_SHID are not checked.
        q += vbCrLf + "			declare TrnCursor cursor for  select MAX(TRD_PC) TRD_PC,SUM((ISNULL(TRD_QTY,0)+ISNULL(TRD_FRQ,0))*TRD_BUN) TRD_QTY,MAX(PM_NM) PM_NM,MAX(TRD_SHID) from #TempBILL,PROMAS WITH (NOLOCK)"
        q += vbCrLf + "			WHERE TRD_PMID=PM_ID AND ISNULL(PM_INV,0)=0 GROUP BY TRD_PC"
        q += vbCrLf + "			open trncursor							"
        q += vbCrLf + "			fetch next from trncursor into @TRD_PC,@TRD_QTY,@PM_NM,@TRD_SHID"
        q += vbCrLf + "			while (@@fetch_status=0)							"
        q += vbCrLf + "			begin							"
        q += vbCrLf + "				IF ISNULL(@TRD_SHID,0)=0"
        q += vbCrLf + "				begin						"
        ' A stock row is eligible when it has no location, belongs to this branch, and has an
        ' expiry that is one of the two fixed dates, NULL, or later than @dt. The allocation
        ' queries use the same filter, so stock counted by this check is stock the allocation can
        ' use.
        q += vbCrLf + "					declare StoCursor cursor for select st_id,st_qty from stomas with (nolock) where isnull(st_locid,0)=0 and st_cod=@TRD_PC AND ST_BRCOD=@BRCOD and (st_exp='1899-12-31' OR st_exp='1900-01-01' or st_exp is null or st_exp>@dt)"
        q += vbCrLf + "					open StoCursor					"
        q += vbCrLf + "					fetch next from Stocursor into @st_id,@st_qty"
        q += vbCrLf + "					SET @TSTQTY=0					"
        q += vbCrLf + "					while (@@fetch_status=0)					"
        q += vbCrLf + "					begin					"
        q += vbCrLf + "						SET @TSTQTY=@TSTQTY+COALESCE(@ST_QTY,0)"
        q += vbCrLf + "						PARA1:				"
        q += vbCrLf + "						fetch next from Stocursor into @st_id,@st_qty"
        q += vbCrLf + "					End					"
        q += vbCrLf + "					Close stocursor					"
        q += vbCrLf + "					deallocate stocursor					"
        ' A shortfall sets the flag and the message and jumps out of the product loop. The cursor
        ' is closed at the label, and the flag then leads to ROLLBACK and RETURN.
        q += vbCrLf + "					IF @TSTQTY<COALESCE(@TRD_QTY,0)"
        q += vbCrLf + "					BEGIN					"
        q += vbCrLf + "						SET @STOCKFLG=1				"
        q += vbCrLf + "						SET @ErrMsg=space(15)+'Insufficient Stock for '+isnull(@pm_nm,'')"
        q += vbCrLf + "						GoTo PARA2				"
        q += vbCrLf + "					End					"
        q += vbCrLf + "				END						"
        q += vbCrLf + "				fetch next from trncursor into @TRD_PC,@TRD_QTY,@PM_NM,@TRD_SHID"
        q += vbCrLf + "			End							"
        q += vbCrLf + "			PARA2:							"
        q += vbCrLf + "			Close trncursor							"
        q += vbCrLf + "			deallocate trncursor							"
        ' Rolling back here also undoes the stock restored by the first loop. A failed check
        ' therefore leaves stock and documents as they were, and only @ERRMSG names the product.
        q += vbCrLf + "			IF @STOCKFLG=1							"
        q += vbCrLf + "			BEGIN							"
        q += vbCrLf + "				ROLLBACK TRAN						"
        q += vbCrLf + "				Return						"
        q += vbCrLf + "			End							"
        q += vbCrLf + "			SET @STOCKFLG=0							"
        ' Second check pass, for combo items (PM_INV 2). Each combo code's base-unit total is
        ' expanded into its COMBODET components. Example: 18 combo units with a component of
        ' cd_qty 2 and cd_bun 1 need 36 units of that component, which are compared with the
        ' component's summed eligible stock.
        q += vbCrLf + "			declare TrnCursor cursor for  select MAX(TRD_PC) TRD_PC,SUM((ISNULL(TRD_QTY,0)+ISNULL(TRD_FRQ,0))*TRD_BUN) TRD_QTY,MAX(PM_NM) PM_NM,MAX(TRD_SHID) from #TempBILL,PROMAS WITH (NOLOCK)"
        q += vbCrLf + "			WHERE TRD_PMID=PM_ID AND ISNULL(PM_INV,0)=2 GROUP BY TRD_PC"
        q += vbCrLf + "			open trncursor							"
        q += vbCrLf + "			fetch next from trncursor into @TRD_PC,@TRD_QTY,@PM_NM,@TRD_SHID"
        q += vbCrLf + "			while (@@fetch_status=0)							"
        q += vbCrLf + "			begin							"
        q += vbCrLf + "				IF ISNULL(@TRD_SHID,0)=0"
        q += vbCrLf + "				begin						"
        q += vbCrLf + "					declare Combocursor cursor for select cd_pmcod,ISNULL(cd_qty,0)*ISNULL(cd_bun,0) cd_qty,cd_srt,pm_nm,pm_id from combodet with (nolock),promas with (nolock) where cd_pmcod COLLATE DATABASE_DEFAULT= pm_cod and cd_copmcod=@trd_pc  "
        q += vbCrLf + "					open combocursor  					"
        q += vbCrLf + "					fetch next from combocursor into @cd_pmcod,@cd_qty,@cd_srt,@pm_nm,@pm_id  "
        q += vbCrLf + "					while (@@fetch_status=0)  					"
        q += vbCrLf + "					begin   					"
        q += vbCrLf + "						set @oqty=@cd_qty*@TRD_QTY  				"
        q += vbCrLf + "						SELECT @TSTQTY=SUM(ISNULL(ST_QTY,0)) from stomas with (nolock) where isnull(st_locid,0)=0 and st_cod=@CD_PMCOD AND ST_BRCOD=@BRCOD and (st_exp='1899-12-31' OR st_exp='1900-01-01' or st_exp is null or st_exp>@dt)"
        q += vbCrLf + "						IF @TSTQTY<COALESCE(@OQTY,0)"
        q += vbCrLf + "						BEGIN				"
        q += vbCrLf + "							SET @STOCKFLG=1			"
        q += vbCrLf + "							SET @ErrMsg=space(15)+'Insufficient Stock for '+isnull(@pm_nm,'')"
        ' The component cursor is closed here because the jump to PARAC2 passes over its normal
        ' close at the end of the loop. PARAC2 closes only the outer cursor.
        q += vbCrLf + "							Close COMBOCURSOR			"
        q += vbCrLf + "							deallocate COMBOCURSOR			"
        q += vbCrLf + "							GoTo PARAC2			"
        q += vbCrLf + "						End				"
        q += vbCrLf + "						fetch next from combocursor into @cd_pmcod,@cd_qty,@cd_srt,@pm_nm,@pm_id  "
        q += vbCrLf + "					End					"
        q += vbCrLf + "					Close COMBOCURSOR					"
        q += vbCrLf + "					deallocate COMBOCURSOR					"
        q += vbCrLf + "				End						"
        q += vbCrLf + "				fetch next from trncursor into @TRD_PC,@TRD_QTY,@PM_NM,@TRD_SHID"
        q += vbCrLf + "			end							"
        q += vbCrLf + "			PARAC2:							"
        q += vbCrLf + "			Close trncursor							"
        q += vbCrLf + "			deallocate trncursor							"
        q += vbCrLf + "			IF @STOCKFLG=1							"
        q += vbCrLf + "			BEGIN							"
        q += vbCrLf + "				ROLLBACK TRAN						"
        q += vbCrLf + "				Return						"
        q += vbCrLf + "			End							"
        q += vbCrLf + "		End								"
        q += vbCrLf + "	End									"
        ' @TYP '1' is stored in every issue line's SD_TYP. @ODIS 0 means only each line's own
        ' discount percentage applies.
        q += vbCrLf + "	set @netGross=0;set @netdis=0;set @netsgst=0;set @netcgst=0;set @netigst=0;set @netcess=0;set @netcess2=0;SET @ODIS=0;set @TYP='1'									"
        ' Deleting by job number, branch and job id removes the previous header and lines.
        ' Together with the stock restore at the start, this makes a resubmitted issue replace the
        ' old one rather than add to it.
        q += vbCrLf + "	DELETE FROM DCSALHEAD WHERE SH_NO=@JOBNO AND SH_BRCOD=@BRCOD AND SH_JOBID=@JOBID									"
        q += vbCrLf + "	DELETE FROM DCSALDET WHERE SD_NO=@JOBNO AND SD_BRCOD=@BRCOD AND SD_JOBID=@JOBID									"
        ' The header stores the job number as SH_NO along with @JOBID, the same keys the delete
        ' above uses to find it again.
        q += vbCrLf + "	INSERT INTO DCSALHEAD(SH_TC,SH_NO,SH_DT,SH_FLG,SH_USR,SH_BRCOD,SH_CUCOD,SH_RC,SH_CUID,SH_BRID,SH_JOBID)  "
        q += vbCrLf + "	VALUES('50',@JOBNO,@DT,'',@USR,@BRCOD,@CRCODE,@RMCOD,@CUID,@BRID,@JOBID)  "
        ' The header id is the identity value of the row just inserted. Lines link to it through SD_SHID.
        q += vbCrLf + "	SELECT @SALID= SCOPE_IDENTITY() 									"
        ' The cursor fetches only lines that have a PROMAS match and a nonzero quantity plus free
        ' quantity.
        q += vbCrLf + "	declare OrdCursor cursor for  select TRD_PC,TRD_QTY,TRD_FRQ,pm_cod,pm_nm,TRD_DIS,TRD_TAX,TRD_SRT,TRD_MRP,TRD_GOD,pm_srt,TRD_STID,  "
        q += vbCrLf + "	pm_un,PM_CC,PM_INV,PM_TPS,pm_mrp,pm_nrt,TRD_DES,TRD_UOM,PM_CRT,PM_WRT,PM_HSN ,TRD_CESS,TRD_CESS2,TRD_BUN,PM_ID,TRD_DISAMT,TRD_SHID,TRD_SDID from #tempBILL ,PROMAS with (nolock) WHERE  TRD_PMID=PM_ID  and ISNULL(TRD_QTY,0)+ISNULL(TRD_FRQ,0) <>0  "
        q += vbCrLf + "	open OrdCursor  									"
        q += vbCrLf + "	fetch next from OrdCursor into @TRD_PC,@TRD_QTY,@TRD_FRQ,@PM_COD,@PM_NM,@TRD_DIS,@TRD_TAX,@TRD_SRT,@TRD_MRP,@TRD_GOD,@PM_SRT,@TRD_STID,  "
        q += vbCrLf + "	@PM_UN,@PM_CC,@PM_INV,@PM_TPS,@pm_mrp,@pm_nrt,@TRD_DES,@PM_UNP ,@PM_CRT,@PM_WRT,@PM_HSN,@TRD_CESS,@TRD_CESS2 ,@TRD_BUN,@PM_ID,@TRD_DISAMT,@TRD_SHID,@TRD_SDID"
        ' @i is the serial number stored in SD_SLNO. It rises once per line that has quantity, so
        ' every DCSALDET row produced for that line shares one serial, whether the line is split
        ' over stock rows or exploded into components.
        q += vbCrLf + "	SET @i=0  									"
        q += vbCrLf + "	while (@@fetch_status=0)  									"
        q += vbCrLf + "	begin  									"
        ' Quantities are converted to base units and the rate to a per-PM_UN rate. Example:
        ' TRD_QTY 2, TRD_BUN 6, TRD_SRT 60 and PM_UN 1 give 12 units at 10. A zero or NULL TRD_BUN
        ' divides the rate by 1, and a NULL quantity becomes 0 through the COALESCE below.
        q += vbCrLf + "		SET @TRD_QTY=@TRD_QTY*@TRD_BUN								"
        q += vbCrLf + "		SET @TRD_FRQ=@TRD_FRQ*@TRD_BUN								"
        q += vbCrLf + "		SET @TRD_SRT=@TRD_SRT/CASE WHEN ISNULL(@TRD_BUN,0)= 0 THEN 1 ELSE @TRD_BUN END*@PM_UN"
        q += vbCrLf + "		set @Oqty=coalesce(@TRD_QTY,0)  "
        q += vbCrLf + "		set @Ofqty=coalesce(@TRD_FRQ,0)  "
        ' With @incl 1 the rate includes tax and is reduced to the pre-tax rate, rounded to 2
        ' places. Example: 118 at 18% tax gives 118/118*100 = 100.00.
        q += vbCrLf + "		if @incl=1 								"
        q += vbCrLf + "			set @TRD_SRT=round(@TRD_sRT/(100+@trd_tax)*100,2)  "
        ' @REMQTY is what still has to be placed against stock. @BQTY and @BFQTY are the paid and
        ' free parts placed in the current DCSALDET line.
        q += vbCrLf + "		set @REMQTY=@OQTY+@OFQTY  								"
        q += vbCrLf + "		SET @BQTY=0								"
        q += vbCrLf + "		SET @BFQTY=0								"
        q += vbCrLf + "		if @REMqty<>0  								"
        q += vbCrLf + "		begin  								"
        q += vbCrLf + "			set @i=@i+1  							"
        ' Stock items (PM_INV 0) are allocated against stock rows, and combo items (PM_INV 2) are
        ' expanded further below. A line with any other PM_INV uses up a serial number but writes
        ' no row.
        q += vbCrLf + "			IF ISNULL(@pm_inv,0)=0  "
        q += vbCrLf + "			begin  							"
        q += vbCrLf + "				if ISNULL(@TRD_SHID,0)=0"
        q += vbCrLf + "				BEGIN						"
        ' This step applies when the line is not tied to an earlier document and the requested
        ' units exceed eligible stock. The shortfall is then added to stock so allocation can
        ' proceed: either onto a row that already has ST_MI, or as a new 'AD' row whose ST_QTY and
        ' ST_MI both equal the shortfall. Example: 12 requested with 9 available adds 3. Only
        ' @OQTY is compared, so free quantity is left out of the shortfall.
        q += vbCrLf + "					SELECT @AVSTOCK=SUM(ST_QTY) FROM STOMAS WITH (NOLOCK) WHERE  isnull(st_locid,0)=0 and ST_COD=@TRD_PC AND ST_BRCOD=@BRCOD and (st_exp='1899-12-31' OR st_exp='1900-01-01' or st_exp is null or st_exp>@dt)"
        q += vbCrLf + "					IF @OQTY>ISNULL(@AVSTOCK,0)"
        q += vbCrLf + "					BEGIN					"
        q += vbCrLf + "						SET @DIFFSTOCK=@OQTY-ISNULL(@AVSTOCK,0)"
        q += vbCrLf + "						if (select count(*) from stomas WITH (NOLOCK) where st_cod=@TRD_PC and isnull(st_mi,0)>0 AND ST_BRCOD=@BRCOD)>0 "
        q += vbCrLf + "						begin				"
        ' If several rows match, the SELECT assignment leaves the variables holding the values of
        ' the last row returned, and only that row is topped up.
        q += vbCrLf + "	    					select @stmi=st_mi,@st_id=st_id,@st_qty=st_qty  from stomas where st_cod=@TRD_PC and isnull(st_mi,0)>0 AND ST_BRCOD=@BRCOD"
        q += vbCrLf + "						    update stomas set st_qty=isnull(st_qty,0)+@DIFFSTOCK,st_mi=isnull(st_mi,0)+@DIFFSTOCK where st_cod=@TRD_PC and st_id=@st_id"
        q += vbCrLf + "						end				"
        q += vbCrLf + "						Else				"
        q += vbCrLf + "						begin				"
        q += vbCrLf + "							insert into stomas(ST_TC,ST_COD,ST_PRT,ST_SRT,ST_WRT,ST_CRT,ST_NRT,ST_QTY,ST_DT,ST_RQTY,ST_SUP,ST_RN,ST_BDT,"
        q += vbCrLf + "							ST_VN,ST_BRCOD,ST_MI,ST_MRP,ST_PMID,ST_BRID)"
        q += vbCrLf + "							SELECT 'AD',@TRD_PC,pm_prt,PM_SRT,PM_WRT,PM_CRT,PM_NRT,@DIFFSTOCK,@dt,0,'ADD','',@DT,0,@brcod,@DIFFSTOCK,PM_MRP,@PM_ID,@BRID FROM PROMAS WITH (NOLOCK)"
        q += vbCrLf + "							WHERE PM_COD=@TRD_PC			"
        q += vbCrLf + "						end				"
        q += vbCrLf + "					END					"
        q += vbCrLf + "				END						"
        ' StoCursor1 tries the stock row named in TRD_STID first, and only while that row is still
        ' eligible for this branch and date. Whatever it cannot cover passes on to StoCursor2.
        q += vbCrLf + "				declare StoCursor1 cursor for select st_id,st_qty,st_nrt,st_cod,st_srt,st_mrp,st_god,st_barcode,st_crt,st_wrt,ST_BN,ST_EXP from stomas with (nolock) where  isnull(st_locid,0)=0 and ST_BRCOD=@BRCOD AND st_cod=@TRD_PC and st_id = @TRD_STID  and (st_exp='1899-12-31'  OR st_exp='1900-01-01' or st_exp is null or st_exp>@dt)"
        q += vbCrLf + "				open StoCursor1  						"
        q += vbCrLf + "				fetch next from Stocursor1 into @st_id,@st_qty,@st_nrt,@st_cod,@st_srt,@st_mrp,@st_god,@st_barcode,@st_crt,@st_wrt,@ST_BN,@ST_EXP  "
        q += vbCrLf + "				while (@@fetch_status=0)  						"
        q += vbCrLf + "				begin  						"
        q += vbCrLf + "					SET @SRATE=@TRD_SRT  					"
        q += vbCrLf + "					if @remqty=0 goto Lastpara  					"
        ' When the row covers everything left, the line's full paid and free quantities go into
        ' this DCSALDET row and the row is reduced by @REMQTY. Otherwise paid units are placed
        ' before free units. Example: a row of 10 with paid 8 and free 4 takes all 8 paid, leaving
        ' 2; free then takes those 2, leaving 2 free units for another row, and the update deducts
        ' 10.
        q += vbCrLf + "					if @remqty<=@st_qty 					"
        q += vbCrLf + "					begin  					"
        q += vbCrLf + "						SET @ST_QTY = @ST_QTY - @remQty  				"
        q += vbCrLf + "						SET @BQTY = @OQTY  				"
        q += vbCrLf + "						SET @BFQTY = @OFQTY  				"
        q += vbCrLf + "						update STOMAS set st_qty=st_qty-@REMQTY,ST_DCQTY=ISNULL(ST_DCQTY,0)+@REMQTY where ST_BRCOD=@BRCOD AND  st_id=@st_id and st_cod=@TRD_PC  "
        q += vbCrLf + "						SET @REMQty = 0  				"
        q += vbCrLf + "					End  					"
        q += vbCrLf + "					ELSE  					"
        q += vbCrLf + "					BEGIN 					"
        q += vbCrLf + "						If @Oqty <= @ST_QTY AND @ST_QTY> 0				"
        q += vbCrLf + "						begin  				"
        q += vbCrLf + "							SET @Bqty = @Oqty			"
        q += vbCrLf + "							SET @st_qty = @st_qty - @Oqty			"
        q += vbCrLf + "							SET @RemQty = @RemQty - @OQTY			"
        q += vbCrLf + "							SET @Oqty = 0			"
        q += vbCrLf + "							If @OFqty <= @st_qty			"
        q += vbCrLf + "							begin  			"
        q += vbCrLf + "								SET @bfqty = @OFqty		"
        q += vbCrLf + "								SET @st_qty = @ST_QTY - @OFqty		"
        q += vbCrLf + "								SET @RemQty = @RemQty - @oFqty		"
        q += vbCrLf + "								SET @oFqty = 0		"
        q += vbCrLf + "							End  			"
        q += vbCrLf + "							Else			"
        q += vbCrLf + "							begin  			"
        q += vbCrLf + "								Set @bfqty = @st_qty		"
        q += vbCrLf + "								set @oFqty = @OFqty - @BFqty		"
        q += vbCrLf + "								SET @RemQty = @RemQty - @BFqty		"
        q += vbCrLf + "							End  			"
        q += vbCrLf + "						End  				"
        q += vbCrLf + "						ELSE  				"
        q += vbCrLf + "						BEGIN  				"
        ' If the row holds less than the paid quantity, its whole positive balance is taken as
        ' paid units. A row at zero or below takes all remaining paid and free units, so its
        ' ST_QTY goes negative.
        q += vbCrLf + "							IF @ST_QTY>0			"
        q += vbCrLf + "							BEGIN  			"
        q += vbCrLf + "								SET @Bqty = @ST_QTY		"
        q += vbCrLf + "								Set @Oqty = @Oqty - @Bqty		"
        q += vbCrLf + "								SET @RemQty = @RemQty - @Bqty		"
        q += vbCrLf + "							End  			"
        q += vbCrLf + "							ELSE  			"
        q += vbCrLf + "							BEGIN  			"
        q += vbCrLf + "								SET @Bqty = @oqty		"
        q += vbCrLf + "								SET @Bfqty = @ofqty		"
        q += vbCrLf + "								Set @Oqty =0		"
        q += vbCrLf + "								Set @Ofqty =0		"
        q += vbCrLf + "								SET @RemQty = @RemQty - @Bqty-@bfqty		"
        q += vbCrLf + "							End  			"
        q += vbCrLf + "						End  				"
        ' Stock leaves ST_QTY and is added to ST_DCQTY. The restore loop at the top and
        ' UPD_JOBILLING later take it back off ST_DCQTY.
        q += vbCrLf + "						update STOMAS set st_qty=st_qty-(@bqty+@bfqty),ST_DCQTY=ISNULL(ST_DCQTY,0)+(@bqty+@bfqty) where ST_BRCOD=@BRCOD AND  st_id=@st_id and st_cod=@TRD_PC  "
        q += vbCrLf + "					End  					"
        ' Line amounts use only the paid quantity, so free units carry no value. Example with
        ' @decpos 2: rate 10, 12 units and PM_UN 1 give 120.00; a 5% discount is 6.00; 18% tax on
        ' 114 is 20.52, split into SGST 10.26 and CGST 10.26. The tax total is rebuilt from the
        ' two rounded halves so it always equals their sum, and IGST stays 0. @cess2 is charged
        ' per unit; @cess is a percentage of the discounted value.
        q += vbCrLf + "					set @Totval = round(@srate*@bqty/@PM_UN,@decpos)  "
        q += vbCrLf + "					set @Idisval=round(@totval*(coalesce(@TRD_DIS,0)+@odis)/100,@decpos)  "
        q += vbCrLf + "					set @itaxval=round((@totval-@idisval)*@trd_tax/100,@decpos)  "
        q += vbCrLf + "					set @cess2  = round(coalesce(@trd_cess2,0)*@bqty,@decpos)"
        q += vbCrLf + "					set @cess=round((@totval-@idisval)*coalesce(@trd_cess,0)/100,@decpos) "
        q += vbCrLf + "					set @sgstamt=round(@itaxval/2,@decpos)  "
        q += vbCrLf + "					set @cgstamt=round(@itaxval/2,@decpos)  "
        q += vbCrLf + "					set @itaxval=@sgstamt+@cgstamt  					"
        q += vbCrLf + "					set @igstamt=0					"
        q += vbCrLf + "					set @netgross=@netgross+@totval;set @netdis=@netdis+@idisval;set @netsgst=@netsgst+@sgstamt;set @netcgst=@netcgst+@cgstamt;set @netigst=@netigst+@igstamt;set @netcess=@netcess+@cess;set @netcess2=@netcess2+@cess2 					"
        ' Each stock row drawn on gets its own line, keyed to the new header through @SALID and to
        ' the stock row through SD_STID. The line takes its cost, batch and expiry from that stock
        ' row.
        q += vbCrLf + "					INSERT INTO DCSALDET(SD_BRCOD,SD_TC,SD_NO,SD_DT,SD_PC,SD_PN,SD_TYP,SD_SHID,SD_STID,SD_QTY,SD_SRT,SD_MRP,SD_AMT,SD_DISPER,  "
        q += vbCrLf + "					SD_DISAMT,SD_STPER,SD_TAXAMT,SD_LCOST,SD_UN,SD_SLNO,SD_DES,SD_UOM,SD_FRQ,SD_RETRATE,SD_CRT,SD_WRT,SD_HSN,SD_SGSTAMT,SD_CGSTAMT,SD_IGSTAMT,SD_CESS,SD_CESS2,SD_CESSAMT,SD_CESSAMT2,SD_ODIS,SD_BUN,SD_BRID,SD_PMID,SD_BN,SD_EXP,SD_DCSDID,SD_JOBID)  "
        q += vbCrLf + "					VALUES (@BRCOD,'50',@JOBNO,@DT,@TRD_PC,@PM_NM,@TYP,@SALID,@ST_ID,@BQTY,@SRATE,@TRD_MRP,@TOTVAL,@TRD_DIS,  "
        q += vbCrLf + "					@IDISVAL,@TRD_TAX,@itaxval,@ST_NRT,@PM_UN,@I,@TRD_DES,@PM_UNP,@BFQTY,@PM_SRT,@PM_CRT,@PM_WRT,@PM_HSN,@SGSTAMT,@CGSTAMT,@IGSTAMT,@TRD_CESS,@TRD_CESS2,@CESS,@CESS2,@ODIS,@TRD_BUN,@BRID,@PM_ID,@ST_BN,@ST_EXP,@TRD_SDID,@JOBID)  "
        q += vbCrLf + "					NxtLine:  					"
        q += vbCrLf + "					fetch next from Stocursor1 into @st_id,@st_qty,@st_nrt,@st_cod,@st_srt,@st_mrp,@st_god,@st_barcode,@st_crt,@st_wrt,@ST_BN,@ST_EXP  "
        q += vbCrLf + "				End  						"
        q += vbCrLf + "				LastPara:  						"
        q += vbCrLf + "				Close stocursor1  						"
        q += vbCrLf + "				deallocate stocursor1  						"
        q += vbCrLf + "				if @remqty<>0  						"
        q += vbCrLf + "				begin  						"
        q += vbCrLf + "					if isnull(@pm_inv,0)=0  "
        q += vbCrLf + "					begin  					"
        ' StoCursor2 places what the chosen row could not cover. It takes rows with positive stock
        ' in ST_DT order, so older stock goes first, and splits quantities by the same rules as
        ' StoCursor1.
        q += vbCrLf + "						declare StoCursor2 cursor for select st_id,st_qty,st_nrt,st_cod,st_srt,st_mrp,st_god,st_barcode,st_crt,st_wrt,ST_BN,ST_EXP from stomas with (nolock) where  isnull(st_locid,0)=0 and st_cod=@TRD_PC  and isnull(st_qty,0)>0 AND ST_BRCOD=@BRCOD  and (st_exp='1899-12-31'  OR st_exp='1900-01-01' or st_exp is null or st_exp>@dt) order by st_dt"
        q += vbCrLf + "						open StoCursor2  				"
        q += vbCrLf + "						fetch next from Stocursor2 into @st_id,@st_qty,@st_nrt,@st_cod,@st_srt,@st_mrp,@st_god,@st_barcode,@st_crt,@st_wrt,@ST_BN,@ST_EXP  "
        q += vbCrLf + "						while (@@fetch_status=0)  				"
        q += vbCrLf + "						begin  				"
        q += vbCrLf + "							SET @SRATE=@TRD_SRT  			"
        q += vbCrLf + "							if @remqty=0 goto Lastpara2  			"
        q += vbCrLf + "							if @remqty<=@st_qty 			"
        q += vbCrLf + "							begin  			"
        q += vbCrLf + "								SET @ST_QTY = @ST_QTY - @remQty  		"
        q += vbCrLf + "								SET @BQTY = @OQTY  		"
        q += vbCrLf + "								SET @BFQTY = @OFQTY  		"
        q += vbCrLf + "								update STOMAS set st_qty=st_qty-@remqty,ST_DCQTY=ISNULL(ST_DCQTY,0)+@REMQTY where ST_BRCOD=@BRCOD AND  st_id=@st_id and st_cod=@TRD_PC  "
        q += vbCrLf + "								SET @REMQty = 0  		"
        q += vbCrLf + "							End  			"
        q += vbCrLf + "							ELSE  			"
        q += vbCrLf + "							BEGIN 			"
        q += vbCrLf + "								If @Oqty <= @ST_QTY AND @ST_QTY> 0		"
        q += vbCrLf + "								begin  		"
        q += vbCrLf + "									SET @Bqty = @Oqty	"
        q += vbCrLf + "									SET @st_qty = @st_qty - @Oqty	"
        q += vbCrLf + "									SET @RemQty = @RemQty - @OQTY	"
        q += vbCrLf + "									SET @Oqty = 0	"
        q += vbCrLf + "									If @OFqty <= @st_qty	"
        q += vbCrLf + "									begin  	"
        q += vbCrLf + "										SET @bfqty = @OFqty"
        q += vbCrLf + "										SET @st_qty = @ST_QTY - @OFqty"
        q += vbCrLf + "										SET @RemQty = @RemQty - @oFqty"
        q += vbCrLf + "										SET @oFqty = 0"
        q += vbCrLf + "									End  	"
        q += vbCrLf + "									Else	"
        q += vbCrLf + "									begin  	"
        q += vbCrLf + "										Set @bfqty = @st_qty"
        q += vbCrLf + "										set @oFqty = @OFqty - @BFqty"
        q += vbCrLf + "										SET @RemQty = @RemQty - @BFqty"
        q += vbCrLf + "									End  	"
        q += vbCrLf + "								End  		"
        q += vbCrLf + "								ELSE  		"
        q += vbCrLf + "								BEGIN  		"
        q += vbCrLf + "									IF @ST_QTY>0	"
        q += vbCrLf + "									BEGIN  	"
        q += vbCrLf + "										SET @Bqty = @ST_QTY"
        q += vbCrLf + "										Set @Oqty = @Oqty - @Bqty"
        q += vbCrLf + "										SET @RemQty = @RemQty - @Bqty"
        q += vbCrLf + "									End  	"
        q += vbCrLf + "									ELSE	"
        q += vbCrLf + "									BEGIN  	"
        q += vbCrLf + "										SET @Bqty = @oqty"
        q += vbCrLf + "										SET @Bfqty = @ofqty"
        q += vbCrLf + "										Set @Oqty =0"
        q += vbCrLf + "										Set @Ofqty =0"
        q += vbCrLf + "										SET @RemQty = @RemQty - @Bqty-@bfqty"
        q += vbCrLf + "									End  	"
        q += vbCrLf + "								End  		"
        q += vbCrLf + "									update STOMAS set st_qty=st_qty-(@bqty+@bfqty),st_DCqty=ISNULL(st_DCqty,0)+(@bqty+@bfqty) where  st_id=@st_id and st_cod=@TRD_PC  "
        q += vbCrLf + "	                        END									"
        q += vbCrLf + "	                       	set @Totval = round(@srate*@bqty/@PM_UN,@decpos)  "
        q += vbCrLf + "							set @Idisval=round(@totval*(coalesce(@TRD_DIS,0)+@odis)/100,@decpos)  "
        q += vbCrLf + "							Set @itaxval=round((@totval-@idisval)*@trd_tax/100,@decpos)  "
        q += vbCrLf + "							set @cess2  = round(coalesce(@trd_cess2,0)*@bqty,@decpos)"
        q += vbCrLf + "							set @cess=round((@totval-@idisval)*coalesce(@trd_cess,0)/100,@decpos) "
        q += vbCrLf + "							set @sgstamt=round(@itaxval/2,@decpos)  "
        q += vbCrLf + "							set @cgstamt=round(@itaxval/2,@decpos)  "
        q += vbCrLf + "							set @itaxval=@sgstamt+@cgstamt  			"
        q += vbCrLf + "							set @igstamt=0			"
        q += vbCrLf + "							set @netgross=@netgross+@totval;set @netdis=@netdis+@idisval;set @netsgst=@netsgst+@sgstamt;set @netcgst=@netcgst+@cgstamt;set @netigst=@netigst+@igstamt;set @netcess=@netcess+@cess;set @netcess2=@netcess2+@cess2 			"
        q += vbCrLf + "							INSERT INTO DCSALDET(SD_BRCOD,SD_TC,SD_NO,SD_DT,SD_PC,SD_PN,SD_TYP,SD_SHID,SD_STID,SD_QTY,SD_SRT,SD_MRP,SD_AMT,SD_DISPER,  "
        q += vbCrLf + "							SD_DISAMT,SD_STPER,SD_TAXAMT,SD_LCOST,SD_UN,SD_SLNO,SD_DES,SD_UOM,SD_FRQ,SD_RETRATE,SD_CRT,SD_WRT,SD_HSN,SD_SGSTAMT,SD_CGSTAMT,SD_IGSTAMT,SD_CESS,SD_CESS2,SD_CESSAMT,SD_CESSAMT2,SD_ODIS,SD_BUN,SD_BRID,SD_PMID,SD_BN,SD_EXP,SD_DCSDID,SD_JOBID)  "
        q += vbCrLf + "							VALUES (@BRCOD,'50',@JOBNO,@DT,@TRD_PC,@PM_NM,@TYP,@SALID,@ST_ID,@BQTY,@SRATE,@TRD_MRP,@TOTVAL,@TRD_DIS,  "
        q += vbCrLf + "							@IDISVAL,@TRD_TAX,@itaxval,@ST_NRT,@PM_UN,@I,@TRD_DES,@PM_UNP,@BFQTY,@PM_SRT,@PM_CRT,@PM_WRT,@PM_HSN,@SGSTAMT,@CGSTAMT,@IGSTAMT,@TRD_CESS,@TRD_CESS2,@CESS,@CESS2,@ODIS,@TRD_BUN,@BRID,@PM_ID,@ST_BN,@ST_EXP,@TRD_SDID,@JOBID)  "
        q += vbCrLf + "							NxtLine2:  			"
        q += vbCrLf + "							fetch next from Stocursor2 into @st_id,@st_qty,@st_nrt,@st_cod,@st_srt,@st_mrp,@st_god,@st_barcode,@st_crt,@st_wrt,@ST_BN,@ST_EXP  "
        q += vbCrLf + "						End  				"
        q += vbCrLf + "						LastPara2:  				"
        q += vbCrLf + "						Close stocursor2  				"
        q += vbCrLf + "						deallocate stocursor2  				"
        q += vbCrLf + "					end  					"
        ' If no eligible row could take the rest, one line is written for the unplaced paid and
        ' free units, with stock id 0 and PM_NRT as cost. No stock row is changed for this line.
        q += vbCrLf + "					if @remqty<>0  					"
        q += vbCrLf + "					begin  					"
        q += vbCrLf + "						set @bqty=@oqty  				"
        q += vbCrLf + "						set @bfqty=@ofqty  				"
        q += vbCrLf + "						SET @SRATE=@TRD_SRT  				"
        q += vbCrLf + "						set @Totval = round(@srate*@bqty/@PM_UN,@decpos)  "
        q += vbCrLf + "						set @Idisval=round(@totval*(coalesce(@TRD_DIS,0)+@odis)/100,@decpos)  "
        q += vbCrLf + "						set @itaxval=round((@totval-@idisval)*@trd_tax/100,@decpos)  "
        q += vbCrLf + "						set @cess2  = round(coalesce(@trd_cess2,0)*@bqty,@decpos)"
        q += vbCrLf + "						set @cess=round((@totval-@idisval)*coalesce(@trd_cess,0)/100,@decpos) "
        q += vbCrLf + "						set @sgstamt=round(@itaxval/2,@decpos)  "
        q += vbCrLf + "						set @cgstamt=round(@itaxval/2,@decpos)  "
        q += vbCrLf + "						set @itaxval=@sgstamt+@cgstamt  				"
        q += vbCrLf + "						set @igstamt=0				"
        q += vbCrLf + "						set @st_id=0  				"
        q += vbCrLf + "						set @netgross=@netgross+@totval;set @netdis=@netdis+@idisval;set @netsgst=@netsgst+@sgstamt;set @netcgst=@netcgst+@cgstamt;set @netigst=@netigst+@igstamt;set @netcess=@netcess+@cess;set @netcess2=@netcess2+@cess2 				"
        q += vbCrLf + "						INSERT INTO DCSALDET(SD_BRCOD,SD_TC,SD_NO,SD_DT,SD_PC,SD_PN,SD_TYP,SD_SHID,SD_STID,SD_QTY,SD_SRT,SD_MRP,SD_AMT,SD_DISPER,  "
        q += vbCrLf + "						SD_DISAMT,SD_STPER,SD_TAXAMT,SD_LCOST,SD_UN,SD_SLNO,SD_DES,SD_UOM,SD_FRQ,SD_RETRATE,SD_CRT,SD_WRT,SD_HSN,SD_SGSTAMT,SD_CGSTAMT,SD_IGSTAMT,SD_CESS,SD_CESS2,SD_CESSAMT,SD_CESSAMT2,SD_ODIS,SD_BUN,SD_BRID,SD_PMID,SD_DCSDID,SD_JOBID)  "
        q += vbCrLf + "						VALUES (@BRCOD,'50',@JOBNO,@DT,@TRD_PC,@PM_NM,@TYP,@SALID,@st_id,@BQTY,@SRATE,@TRD_MRP,@TOTVAL,@TRD_DIS,  "
        q += vbCrLf + "						@IDISVAL,@TRD_TAX,@itaxval,@PM_NRT,@PM_UN,@I,@TRD_DES,@PM_UNP,@BFQTY,@PM_SRT,@PM_CRT,@PM_WRT,@PM_HSN,@SGSTAMT,@CGSTAMT,@IGSTAMT,@TRD_CESS,@TRD_CESS2,@CESS,@CESS2,@ODIS,@TRD_BUN,@BRID,@PM_ID,@TRD_SDID,@JOBID)  "
        q += vbCrLf + "					end					"
        q += vbCrLf + "				end						"
        ' A combo line writes only component lines, with SD_TC '55', zero amounts and SD_COMBOPMID
        ' set to the combo's PM_ID; no line with the combo's own code is written in this branch.
        ' @COMBOPMID is saved before the fetch because each fetch overwrites @PM_ID with the
        ' component's id.
        q += vbCrLf + "				If isnull(@pm_inv,0)=2  "
        q += vbCrLf + "				begin  						"
        q += vbCrLf + "					Declare Combocursor cursor for select cd_pmcod,cd_qty,cd_srt,pm_nm,pm_id,cd_bun,cd_uom,pm_un from combodet with (nolock),promas with (nolock) where cd_pmcod COLLATE DATABASE_DEFAULT= pm_cod and cd_copmcod=@trd_pc  "
        q += vbCrLf + "					SET @COMBOPMID=@PM_ID					"
        q += vbCrLf + "					open combocursor  					"
        q += vbCrLf + "					fetch next from combocursor into @cd_pmcod,@cd_qty,@cd_srt,@pm_nm,@pm_id,@cd_bun,@cd_uom ,@cd_pmun "
        q += vbCrLf + "					while (@@fetch_status=0)  					"
        q += vbCrLf + "					begin   					"
        ' A component's need in base units is cd_qty times cd_bun times the combo's base-unit
        ' quantity, for example 2 x 1 x 18 = 36. Free quantity is not included.
        q += vbCrLf + "						set @oqty=(ISNULL(@cd_qty,0)*isnull(@cd_bun,0))*@TRD_QTY  "
        q += vbCrLf + "						SELECT @AVSTOCK=SUM(ST_QTY) FROM STOMAS WITH (NOLOCK) WHERE isnull(st_locid,0)=0 and st_cod=@cd_pmcod and st_brcod=@brcod  and (st_exp='1899-12-31'  OR st_exp='1900-01-01' or st_exp is null or st_exp>@dt)"
        ' Components are topped up by the same rule as stock items, and again only when the line
        ' is not tied to an earlier document.
        q += vbCrLf + "						IF @OQTY>ISNULL(@AVSTOCK,0) AND ISNULL(@TRD_SHID,0)=0"
        q += vbCrLf + "						BEGIN				"
        q += vbCrLf + "							SET @DIFFSTOCK=@OQTY-ISNULL(@AVSTOCK,0)"
        q += vbCrLf + "							if (select count(*) from stomas WITH (NOLOCK) WHERE isnull(st_locid,0)=0 and st_cod=@cd_pmcod and st_brcod=@brcod and isnull(st_mi,0)>0 )>0 "
        q += vbCrLf + "							begin			"
        q += vbCrLf + "								select @stmi=st_mi,@st_id=st_id,@st_qty=st_qty  from stomas where st_cod=@CD_PMCOD and isnull(st_mi,0)>0 AND ST_BRCOD=@BRCOD"
        q += vbCrLf + "								update stomas set st_qty=isnull(st_qty,0)+@DIFFSTOCK,st_mi=isnull(st_mi,0)+@DIFFSTOCK where st_cod=@CD_PMCOD and st_id=@st_id"
        q += vbCrLf + "							end			"
        q += vbCrLf + "							Else			"
        q += vbCrLf + "							begin			"
        q += vbCrLf + "								insert into stomas(ST_TC,ST_COD,ST_PRT,ST_SRT,ST_WRT,ST_CRT,ST_NRT,ST_QTY,ST_DT,ST_RQTY,ST_SUP,ST_RN,ST_BDT,"
        q += vbCrLf + "								ST_VN,ST_BRCOD,ST_MI,ST_MRP,ST_PMID,ST_BRID)"
        q += vbCrLf + "								SELECT 'AD',@CD_PMCOD,pm_prt,PM_SRT,PM_WRT,PM_CRT,PM_NRT,@DIFFSTOCK,@dt,0,'ADD','',@DT,0,@brcod,@DIFFSTOCK,PM_MRP,@PM_ID,@BRID FROM PROMAS WITH (NOLOCK)"
        q += vbCrLf + "								WHERE PM_COD=@CD_PMCOD		"
        q += vbCrLf + "							end			"
        q += vbCrLf + "						END				"
        q += vbCrLf + "						IF ISNULL(@TRD_SHID,0)=0"
        ' For a new line, any branch stock row of the component can be used, largest balance first
        ' and then newest. For a line tied to an earlier document, only the stock rows that
        ' document's component lines used for this combo and component can be used.
        q += vbCrLf + "							declare StoCursor3 cursor for select st_id,st_qty,st_nrt,st_cod,st_srt,st_mrp,st_god,st_barcode,ST_BN,ST_EXP from stomas with (nolock) where  isnull(st_locid,0)=0 and st_cod=@cd_pmcod and st_brcod=@brcod order by ST_QTY DESC,st_dt DESC   "
        q += vbCrLf + "						ELSE				"
        q += vbCrLf + "							declare StoCursor3 cursor for select st_id,st_qty,st_nrt,st_cod,st_srt,st_mrp,st_god,st_barcode,ST_BN,ST_EXP from stomas with (nolock),DCSALDET WITH (NOLOCK) where SD_SHID=@TRD_SHID AND SD_TC='55' AND SD_COMBOPMID=@COMBOPMID AND SD_STID=ST_ID AND SD_PC=@CD_PMCOD AND   isnull(st_locid,0)=0 and st_cod=@cd_pmcod and st_brcod=@brcod order by ST_QTY DESC,st_dt DESC   "
        q += vbCrLf + "						open StoCursor3  				"
        q += vbCrLf + "						fetch next from Stocursor3 into @st_id,@st_qty,@st_nrt,@st_cod,@st_srt,@st_mrp,@st_god,@st_barcode,@ST_BN,@ST_EXP  "
        q += vbCrLf + "						while (@@fetch_status=0)  				"
        q += vbCrLf + "						begin  				"
        ' Component lines are priced from the stock row's ST_SRT, not from the order line.
        q += vbCrLf + "							set @srate=@st_SRT  			"
        ' Both queries return rows in descending ST_QTY, so once a row has no positive balance, no
        ' later row has one either, and stopping loses nothing. A need that is already met also
        ' stops the loop, and the jump skips the insert for that row.
        q += vbCrLf + "							if @oqty=0 OR ISNULL(@ST_QTY,0)<=0 goto Lastpara3  "
        q += vbCrLf + "							begin  			"
        ' Example: a need of 30 against a first row of 25 gives a line of 25 and leaves 5; a next
        ' row of 40 gives a line of 5 and keeps 35. Each taken quantity moves from ST_QTY to
        ' ST_DCQTY.
        q += vbCrLf + "								IF @OQTY>@ST_QTY		"
        q += vbCrLf + "								BEGIN		"
        q += vbCrLf + "									SET @BQTY = @ST_QTY  	"
        q += vbCrLf + "									SET @OQty = @OQTY-@ST_QTY  	"
        q += vbCrLf + "									SET @ST_QTY = 0  	"
        q += vbCrLf + "								END		"
        q += vbCrLf + "								ELSE		"
        q += vbCrLf + "								BEGIN		"
        q += vbCrLf + "									SET @ST_QTY = @ST_QTY - @OQty  	"
        q += vbCrLf + "									SET @BQTY = @OQTY  	"
        q += vbCrLf + "									SET @OQty = 0  	"
        q += vbCrLf + "								END		"
        q += vbCrLf + "								update STOMAS set st_qty=st_qty-@bqty ,ST_DCQTY=ISNULL(ST_DCQTY,0)+@BQTY where  st_id=@st_id and st_cod=@cd_pmcod and st_brcod=@brcod "
        q += vbCrLf + "							End  			"
        q += vbCrLf + "							INSERT INTO DCSALDET(SD_BRCOD,SD_TC,SD_NO,SD_DT,SD_PC,SD_PN,SD_TYP,SD_SHID,SD_STID,SD_QTY,SD_SRT,SD_MRP,SD_AMT,SD_DISPER,  "
        q += vbCrLf + "							SD_DISAMT,SD_STPER,SD_TAXAMT,SD_LCOST,SD_UN,SD_SLNO,SD_BUN,SD_BRID,SD_PMID,SD_BN,SD_EXP,SD_COMBOPMID,SD_DCSDID,SD_UOM,SD_JOBID)  "
        q += vbCrLf + "							VALUES (@BRCOD,'55',@JOBNO,@DT,@cd_pmcod,@PM_NM,@TYP,@SALID,@ST_ID,@BQTY,@SRATE,@TRD_MRP,0,0,  "
        q += vbCrLf + "							0,0,0,@ST_NRT,@cd_pmun,@I,@CD_BUN,@BRID,@PM_ID,@ST_BN,@ST_EXP,@COMBOPMID,@TRD_SDID,@CD_UOM,@JOBID)  "
        q += vbCrLf + "							NxtLine3:  			"
        q += vbCrLf + "							fetch next from Stocursor3 into @st_id,@st_qty,@st_nrt,@st_cod,@st_srt,@st_mrp,@st_god,@st_barcode,@ST_BN,@ST_EXP  "
        q += vbCrLf + "						End  				"
        q += vbCrLf + "						LastPara3:  				"
        q += vbCrLf + "						Close stocursor3  				"
        q += vbCrLf + "						deallocate stocursor3  				"
        q += vbCrLf + "						fetch next from combocursor into @cd_pmcod,@cd_qty,@cd_srt,@pm_nm,@PM_ID ,@CD_BUN,@CD_UOM,@CD_PMUN "
        q += vbCrLf + "					end  					"
        q += vbCrLf + "					close combocursor  					"
        q += vbCrLf + "					deallocate combocursor  					"
        q += vbCrLf + "				end						"
        q += vbCrLf + "			end							"
        q += vbCrLf + "		end								"
        q += vbCrLf + "		NextOrder:  								"
        q += vbCrLf + "		fetch next from OrdCursor into @TRD_PC,@TRD_QTY,@TRD_FRQ,@PM_COD,@PM_NM,@TRD_DIS,@TRD_TAX,@TRD_SRT,@TRD_MRP,@TRD_GOD,@PM_SRT,@TRD_STID,  "
        q += vbCrLf + "		@PM_UN,@PM_CC,@PM_INV,@PM_TPS,@pm_mrp,@pm_nrt,@TRD_DES,@PM_UNP,@PM_CRT,@PM_WRT,@PM_HSN,@TRD_CESS,@TRD_CESS2,@TRD_BUN,@PM_ID,@TRD_DISAMT,@TRD_SHID,@TRD_SDID  "
        q += vbCrLf + "	end 									"
        q += vbCrLf + "		Close Ordcursor  								"
        q += vbCrLf + "		deallocate Ordcursor  								"
        ' The commit comes only after every line is written, and the '1' in @ErrMsg is the success
        ' marker.
        q += vbCrLf + "		COMMIT TRAN  								"
        q += vbCrLf + "		SET @ErrMsg='1'  								"
        q += vbCrLf + "		END TRY  								"
        q += vbCrLf + "	begin catch  									"
        q += vbCrLf + "	Rollback TRAN  									"
        q += vbCrLf + "	SET @ErrMsg=space(25)+ERROR_MESSAGE()  									"
        q += vbCrLf + "	end catch									"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        i = i + 1
        Pbar.Value = i
        '''''''''''''''''''jOb Billing'''''''''''
        q = "DROP PROCEDURE UPD_JOBILLING"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        ' UPD_JOBILLING turns one or more jobs into a bill. It allocates a bill number from the
        ' branch counter chosen by @Billtype and @ftyp and writes the SALHEAD header and one
        ' SALDET line per order line. It copies each job's issue lines into SALDET as '55'
        ' component lines, releasing their quantity from ST_DCQTY, and marks each job billed. For
        ' @Billtype 0 it also records payments, add/less entries and offers, and posts accounts
        ' through the procedures named in @acpupro and @acbasepro.
        q = "CREATE PROCEDURE UPD_JOBILLING @DT VARCHAR(10),@BRCOD VARCHAR(3),@Billtype INT,@Tdisamt FLOAT,@TAXAMT FLOAT,@Netamt FLOAT,@COI FLOAT,@Tot FLOAT,@SH_CESS float,@SH_CESS2 float, @acpupro VARCHAR(1000),@acbasepro VARCHAR(1000), "
        q += vbCrLf + "@CashPaid FLOAT,@baltopay float,@CRAMT FLOAT,@Crcode VARCHAR(15),@Orddet XML,@paydet XML,@decpos int,@Usr varchar(15),@ratetyp int,@ftyp int,@CUID NUMERIC(18),@BILLNO Varchar(25) OUTPUT,  "
        q += vbCrLf + "@SRNO VARCHAR(15),@SRAMT FLOAT,@CUNM VARCHAR(50),@REDEEM FLOAT,@REDEEMNO VARCHAR(10),@ERRMSG VARCHAR(1000) OUTPUT,@RMCOD VARCHAR(15),@odis float,"
        q += vbCrLf + "@orderno varchar(25),@orderdate varchar(10),@ohid float,@ship1 varchar(50),@ship2 varchar(50),@ship3 varchar(50),@ship4 varchar(50),@incl int,@offerdet xml,"
        q += vbCrLf + "@offerdis float,@addless float,@addlessdet xml,@MOBILE VARCHAR(15),@REMARK VARCHAR(100) with encryption  AS  "
        q += vbCrLf + "DECLARE @handle INT,@prefix varchar(10),@PM_HSN VARCHAR(25),@TRD_CESS FLOAT,@TRD_CESS2 FLOAT,@CESS FLOAT,@CESS2 FLOAT,@SGSTAMT FLOAT,@CGSTAMT FLOAT,@IGSTAMT FLOAT  "
        q += vbCrLf + "DECLARE @TRD_SNO int,@TRD_PC varchar(15),@TRD_NM varchar(50),@TRD_QTY float,@TRD_DIS float,@TRD_TAX FLOAT,@TRD_SRT float, @SLNO INT, @BRID NUMERIC(18),"
        q += vbCrLf + "        @TRD_MRP FLOAT,@TRD_GOD VARCHAR(2),@TRD_TOT float,@TRD_UN FLOAT,@TRD_STID float,@TRD_TAXAMT FLOAT,@TRD_DISAMT FLOAT,@TRD_BUN FLOAT,@PM_ID NUMERIC(18)  "
        q += vbCrLf + "DECLARE @PM_COD VARCHAR(15),@PM_NM VARCHAR(100),@PM_UN FLOAT,@PM_SRT FLOAT,@PM_MRP FLOAT,@PM_INV INT,@PM_TPS FLOAT,@PM_CC VARCHAR(10),@PM_NRT FLOAT,@ST_EXP DATETIME,@ST_BN VARCHAR(15)  "
        q += vbCrLf + "DECLARE @ST_COD VARCHAR(15),@ST_BARCODE VARCHAR(20),@ST_GOD VARCHAR(2),@ST_MRP FLOAT,@ST_SRT FLOAT,@ST_QTY FLOAT,@ST_ID NUMERIC(18,0),@ST_BRCOD VARCHAR(3),@ST_NRT FLOAT  "
        q += vbCrLf + "DECLARE @StockFlg int,@TSTQTY FLOAT,@I INT,@OQTY FLOAT,@SALID NUMERIC(18,0),@TYP VARCHAR(1),@AVSTOCK FLOAT,@DIFFSTOCK FLOAT,@stmi FLOAT,@ADHOC INT,@TRD_SHID NUMERIC(18) "
        q += vbCrLf + "DECLARE @Srate float,@mrp Float,@bqty float,@totval float,@BillTotVal float,@billtotdis float,@Billtottax float,@Idisval float,@PM_CRT FLOAT,@PM_WRT FLOAT  "
        q += vbCrLf + "DECLARE @Itaxval float,@TRD_DES NVARCHAR(100),@PM_UNP VARCHAR(5),@trd_frq float,@bfqty float,@ofqty float,@remqty float,@st_wrt float,@st_crt float,@sy_tax int  "
        q += vbCrLf + "declare @cd_pmcod varchar(15),@cd_qty float,@cd_srt float,@COMBOPMID NUMERIC(18),@TRD_SDID NUMERIC(18),@CD_BUN FLOAT,@CD_UOM VARCHAR(10),@CD_PMUN FLOAT,@GMDT DATETIME  "
        q += vbCrLf + "DECLARE @netGross float,@netdis float,@netsgst float,@netcgst float,@netigst float,@netcess float, @netcess2 float,@UNTYP VARCHAR(2),@br_store int"
        q += vbCrLf + "	DECLARE @TRD_JOBID NUMERIC(18),@TRD_NRT FLOAT			"
        q += vbCrLf + "SELECT @GMDT=DATEADD(MINUTE,ISNULL(SY_CLB,0), GETDATE()) FROM SYSC WITH (NOLOCK) "
        q += vbCrLf + "	BEGIN TRAN  			"
        q += vbCrLf + "	BEGIN TRY  			"
        q += vbCrLf + "SELECT @CUID=AC_ID,@UNTYP=AC_UNTYP FROM ACMAS WITH (NOLOCK) WHERE AC_COD=@CRCODE"
        q += vbCrLf + "	SET @BILLNO=0  			"
        q += vbCrLf + "	set @StockFlg=0  			"
        q += vbCrLf + "if exists (select * from dbo.sysobjects where id = object_id(N'dbo.#TempBILL') and OBJECTPROPERTY(id, N'IsUserTable') = 1)  "
        q += vbCrLf + "	DROP TABLE dbo.#TempBILL  			"
        q += vbCrLf + "EXEC sp_xml_preparedocument @handle OUTPUT, @Orddet  "
        q += vbCrLf + "SELECT * Into #TempBILL FROM OPENXML (@handle, 'DocumentElement/Table', 2) WITH   "
        q += vbCrLf + "( TRD_SNO int,TRD_PC varchar(15),TRD_QTY float,TRD_DIS float,TRD_TAX FLOAT,TRD_SRT float,TRD_MRP FLOAT,TRD_GOD VARCHAR(2),TRD_BUN FLOAT, TRD_UOM VARCHAR(5),TRD_NRT FLOAT,"
        q += vbCrLf + "TRD_NM VARCHAR(100),TRD_TOT float,TRD_UN FLOAT,TRD_STID float,TRD_DISAMT FLOAT,TRD_TAXAMT FLOAT,TRD_DES NVARCHAR(100),TRD_FRQ FLOAT,TRD_CESS FLOAT,TRD_CESS2 FLOAT,TRD_PMID FLOAT,TRD_SHID NUMERIC(18),TRD_SDID NUMERIC(18),TRD_JOBID NUMERIC(18))  "
        q += vbCrLf + "	EXEC sp_xml_removedocument @handle  			"
        q += vbCrLf + "SELECT @sy_tax=isnull(sy_tax,0) FROM SYSC WITH (NOLOCK)"
        ' @TYP is the bill type plus one, as text: type 0 gives '1' and type 1 gives '2'. It is
        ' stored in SH_TYP, SD_TYP and CR_TYP.
        q += vbCrLf + "	SET @TYP=LTRIM(STR(@BILLTYPE+1))  			"
        q += vbCrLf + "select @prefix=ltrim(rtrim(ISNULL(BR_prefix,''))),@br_store=isnull(br_store,0)  from BRMAS WHERE BR_COD=@BRCOD"
        ' Each bill kind has its own branch counter: type 0 uses BR_EXPORTNO when @ftyp is 2 and
        ' BR_BILLNO otherwise, type 1 uses BR_TFRNO, and any other type uses BR_DC. One UPDATE
        ' increments the counter, assigns the new value to @BILLNO and fetches @BRID, so two bills
        ' in the same branch do not read the same value.
        q += vbCrLf + "	IF @BILLTYPE=0			"
        q += vbCrLf + "	begin			"
        q += vbCrLf + "		if @ftyp=2		"
        q += vbCrLf + "UPDATE BRMAS SET BR_EXPORTNO=ISNULL(BR_EXPORTNO,0)+1,@BILLNO=ISNULL(BR_EXPORTNO,0)+1,@BRID=BR_ID  WHERE BR_COD=@BRCOD "
        q += vbCrLf + "		ELSE		"
        q += vbCrLf + "UPDATE BRMAS SET BR_BILLNO=ISNULL(BR_BILLNO,0)+1,@BILLNO=ISNULL(BR_BILLNO,0)+1,@BRID=BR_ID  WHERE BR_COD=@BRCOD "
        q += vbCrLf + "	END			"
        q += vbCrLf + "	else			"
        q += vbCrLf + "	BEGIN			"
        q += vbCrLf + "		IF @BILLTYPE=1		"
        q += vbCrLf + "UPDATE BRMAS SET BR_TFRNO=ISNULL(BR_TFRNO,0)+1,@BILLNO=ISNULL(BR_TFRNO,0)+1,@BRID=BR_ID WHERE BR_COD=@BRCOD   "
        q += vbCrLf + "		ELSE		"
        q += vbCrLf + "UPDATE BRMAS SET BR_DC=ISNULL(BR_DC,0)+1,@BILLNO=ISNULL(BR_DC,0)+1,@BRID=BR_ID WHERE BR_COD=@BRCOD   "
        q += vbCrLf + "	END			"
        q += vbCrLf + "	set @netGross=0;set @netdis=0;set @netsgst=0;set @netcgst=0;set @netigst=0;set @netcess=0;set @netcess2=0			"
        ' The branch prefix is joined to the number with no separator: prefix 'A' and counter 100
        ' give 'A100'.
        q += vbCrLf + "	set @BILLNO=LTRIM(RTRIM(@PREFIX))+LTRIM(RTRIM(@BILLNO))			"
        q += vbCrLf + "INSERT INTO SALHEAD(SH_TC,SH_NO,SH_DT,SH_AMT,SH_DISAMT,SH_TAX,SH_COI,SH_FLG,SH_TYP,  "
        q += vbCrLf + "SH_CASHRCVD,SH_TIME,SH_USR,SH_BRCOD,SH_CUCOD,SH_BALTOPAY,SH_CRAMT,SH_SRNO,SH_SRAMT,SH_NAME,SH_RC,SH_RATETYP,SH_SHIP1,SH_SHIP2,SH_SHIP3,SH_SHIP4,sh_cess,"
        q += vbCrLf + "SH_cESS2,SH_OFFERDIS,SH_ORDNO,SH_ORDDT,SH_OHID,SH_CUID,SH_BRID,SH_ADD,SH_DISPER,SH_MOBILE,SH_REM,SH_JOBID)  "
        q += vbCrLf + "VALUES('50',@BILLNO,@DT,@TOT,@TDISAMT,@TAXAMT,@COI,'',@TYP,@CASHPAID,SUBSTRING(CONVERT(CHAR,@GMDT,114),1,5),  "
        q += vbCrLf + "@USR,@BRCOD,@CRCODE,@baltopay,@CRAMT,@SRNO,@SRAMT,@CUNM,@RMCOD,@RATETYP,@SHIP1,@SHIP2,@SHIP3,@SHIP4,@SH_CESS,@SH_CESS2,@offerdis,@ORDERNO,@ORDERDATE,@OHID,"
        q += vbCrLf + "@CUID,@BRID,@ADDLESS,@ODIS,@MOBILE,@REMARK,1)  "
        q += vbCrLf + "	SELECT @SALID= SCOPE_IDENTITY() 			"
        ' A non-empty @ORDERNO links the quotation with that order number, branch and customer to
        ' this bill, setting SH_BILLNO, SH_BILLSHID and SH_APPROVALFLG 5.
        q += vbCrLf + "	IF LEN(LTRIM(RTRIM(@ORDERNO)))<>0			"
        q += vbCrLf + "	BEGIN			"
        q += vbCrLf + "UPDATE QUOTHEAD SET SH_APPROVALFLG=5,SH_BILLNO=@BILLNO,SH_BILLSHID=@SALID WHERE SH_ORDNO=@ORDERNO AND SH_BRCOD=@BRCOD AND SH_CUID=@CUID"
        q += vbCrLf + "	END			"
        ' Line names come from the XML's TRD_NM, and TRD_JOBID names the job each line bills.
        q += vbCrLf + "declare OrdCursor cursor for  select TRD_PC,TRD_QTY,TRD_FRQ,pm_cod,TRD_nm,TRD_DIS,TRD_TAX,TRD_SRT,TRD_MRP,TRD_GOD,pm_srt,TRD_STID,  "
        q += vbCrLf + "pm_un,PM_CC,PM_INV,PM_TPS,pm_mrp,pm_nrt,TRD_DES,TRD_UOM,PM_CRT,PM_WRT,PM_HSN ,TRD_CESS,TRD_CESS2,TRD_BUN,PM_ID,TRD_DISAMT,TRD_SHID,TRD_SDID,TRD_JOBID,TRD_NRT from #tempBILL ,PROMAS with (nolock) WHERE  TRD_PMID=PM_ID  and ISNULL(TRD_QTY,0)+ISNULL(TRD_FRQ,0) <>0  "
        q += vbCrLf + "	open OrdCursor  			"
        q += vbCrLf + "fetch next from OrdCursor into @TRD_PC,@TRD_QTY,@TRD_FRQ,@PM_COD,@PM_NM,@TRD_DIS,@TRD_TAX,@TRD_SRT,@TRD_MRP,@TRD_GOD,@PM_SRT,@TRD_STID,  "
        q += vbCrLf + "@PM_UN,@PM_CC,@PM_INV,@PM_TPS,@pm_mrp,@pm_nrt,@TRD_DES,@PM_UNP ,@PM_CRT,@PM_WRT,@PM_HSN,@TRD_CESS,@TRD_CESS2 ,@TRD_BUN,@PM_ID,@TRD_DISAMT,@TRD_SHID,@TRD_SDID,@TRD_JOBID,@TRD_NRT"
        q += vbCrLf + "	SET @i=0  			"
        q += vbCrLf + "	while (@@fetch_status=0)  			"
        q += vbCrLf + "	begin  			"
        q += vbCrLf + "		SET @TRD_QTY=@TRD_QTY*@TRD_BUN		"
        q += vbCrLf + "		SET @TRD_FRQ=@TRD_FRQ*@TRD_BUN		"
        q += vbCrLf + "SET @TRD_SRT=@TRD_SRT/CASE WHEN ISNULL(@TRD_BUN,0)= 0 THEN 1 ELSE @TRD_BUN END*@PM_UN"
        q += vbCrLf + "set @Oqty=coalesce(@TRD_QTY,0)  "
        q += vbCrLf + "set @Ofqty=coalesce(@TRD_FRQ,0)  "
        ' Inclusive rates are reduced to pre-tax only for bill type 0; other types keep the rate
        ' as sent.
        q += vbCrLf + "		IF @BILLTYPE=0		"
        q += vbCrLf + "		BEGIN		"
        q += vbCrLf + "			if @incl=1 	"
        q += vbCrLf + "				set @TRD_SRT=round(@TRD_sRT/(100+@trd_tax)*100,2)  "
        q += vbCrLf + "		END		"
        q += vbCrLf + "		set @REMQTY=@OQTY+@OFQTY  		"
        q += vbCrLf + "		SET @BQTY=0		"
        q += vbCrLf + "		SET @BFQTY=0		"
        q += vbCrLf + "		if @REMqty<>0  		"
        q += vbCrLf + "		begin  		"
        q += vbCrLf + "			set @i=@i+1  	"
        ' Billing places the whole quantity at once, with stock id 0, and does not touch ST_QTY,
        ' because the issue already moved the stock.
        q += vbCrLf + "			set @bqty=@oqty  	"
        q += vbCrLf + "			set @bfqty=@ofqty  	"
        q += vbCrLf + "			SET @SRATE=@TRD_SRT  	"
        q += vbCrLf + "set @Totval = round(@srate*@bqty/@PM_UN,@decpos)  "
        q += vbCrLf + "set @Idisval=round(@totval*(coalesce(@TRD_DIS,0)+@odis)/100,@decpos)  "
        q += vbCrLf + "set @itaxval=round((@totval-@idisval)*@trd_tax/100,@decpos)  "
        q += vbCrLf + "set @cess2  = round(coalesce(@trd_cess2,0)*@bqty,@decpos)"
        q += vbCrLf + "set @cess=round((@totval-@idisval)*coalesce(@trd_cess,0)/100,@decpos) "
        q += vbCrLf + "set @sgstamt=round(@itaxval/2,@decpos)  "
        q += vbCrLf + "set @cgstamt=round(@itaxval/2,@decpos)  "
        q += vbCrLf + "			set @itaxval=@sgstamt+@cgstamt  	"
        q += vbCrLf + "			set @igstamt=0	"
        ' @ftyp 2 clears every tax and cess on the line. Any nonzero @ftyp then moves the tax
        ' total into IGST and zeroes SGST and CGST. Example: @ftyp 1 with tax 20.52 stores IGST
        ' 20.52, while @ftyp 2 stores 0 everywhere because the total is already 0.
        q += vbCrLf + "			if @ftyp=2	"
        q += vbCrLf + "			begin	"
        q += vbCrLf + "				set @itaxval=0 ; set @cess2=0 ; set @cess = 0 ; set @sgstamt=0; set @cgstamt=0; set @igstamt=0"
        q += vbCrLf + "			end	"
        q += vbCrLf + "			if @ftyp<>0	"
        q += vbCrLf + "			begin	"
        q += vbCrLf + "				set @sgstamt=0"
        q += vbCrLf + "				set @cgstamt=0"
        q += vbCrLf + "				set @igstamt=@itaxval"
        q += vbCrLf + "			end	"
        q += vbCrLf + "			set @st_id=0  	"
        q += vbCrLf + "			set @netgross=@netgross+@totval;set @netdis=@netdis+@idisval;set @netsgst=@netsgst+@sgstamt;set @netcgst=@netcgst+@cgstamt;set @netigst=@netigst+@igstamt;set @netcess=@netcess+@cess;set @netcess2=@netcess2+@cess2 	"
        q += vbCrLf + "INSERT INTO SALDET(SD_BRCOD,SD_TC,SD_NO,SD_DT,SD_PC,SD_PN,SD_TYP,SD_SHID,SD_STID,SD_QTY,SD_SRT,SD_MRP,SD_AMT,SD_DISPER,  "
        q += vbCrLf + "SD_DISAMT,SD_STPER,SD_TAXAMT,SD_LCOST,SD_UN,SD_SLNO,SD_DES,SD_UOM,SD_FRQ,SD_RETRATE,SD_CRT,SD_WRT,SD_HSN,SD_SGSTAMT,SD_CGSTAMT,SD_IGSTAMT,SD_CESS,SD_CESS2,SD_CESSAMT,SD_CESSAMT2,SD_ODIS,SD_BUN,SD_BRID,SD_PMID,SD_DCSDID,SD_JOBID)  "
        q += vbCrLf + "VALUES (@BRCOD,'50',@BILLNO,@DT,@TRD_PC,@PM_NM,@TYP,@SALID,@st_id,@BQTY,@SRATE,@TRD_MRP,@TOTVAL,@TRD_DIS,  "
        q += vbCrLf + "@IDISVAL,@TRD_TAX,@itaxval,@TRD_NRT,@PM_UN,@I,@TRD_DES,@PM_UNP,@BFQTY,@PM_SRT,@PM_CRT,@PM_WRT,@PM_HSN,@SGSTAMT,@CGSTAMT,@IGSTAMT,@TRD_CESS,@TRD_CESS2,@CESS,@CESS2,@ODIS,@TRD_BUN,@BRID,@PM_ID,@TRD_SDID,@TRD_JOBID)  "
        ' Every DCSALDET line whose SD_JOBID equals the order line's job id is copied, in SD_ID
        ' order, as a '55' line of this bill. The issue line's SD_ID is fetched into @combopmid
        ' and stored as SD_COMBOPMID, linking each bill component to the issue line it came from.
        q += vbCrLf + "declare Combocursor cursor for select SD_PC,Sd_qty,sd_srt,pm_nm,pm_id,sd_bun,sd_uom,pm_un,sd_id ,sd_stid,SD_LCOST from dcsaldet with (nolock),promas with (nolock) where sd_pmid=pm_id and sd_jobid=@trd_jobid order by sd_id  "
        q += vbCrLf + "			open combocursor  	"
        q += vbCrLf + "fetch next from combocursor into @cd_pmcod,@cd_qty,@cd_srt,@pm_nm,@pm_id,@cd_bun,@cd_uom ,@cd_pmun,@combopmid ,@st_id,@ST_NRT"
        q += vbCrLf + "			while (@@fetch_status=0)  	"
        q += vbCrLf + "			begin   	"
        q += vbCrLf + "				set @oqty=ISNULL(@cd_qty,0) "
        ' The issued quantity leaves ST_DCQTY of the same stock row: the paid quantity plus the
        ' free quantity read back from that issue line. Example: an issue line of 8 paid and 2
        ' free lowers ST_DCQTY by 10, matching the 10 that UPD_JOBISSUE added.
        q += vbCrLf + "            update stomas set st_dcqty=ISNULL(st_dcqty,0)-(@cd_qty+ISNULL((select sd_frq from dcsaldet with (nolock) where sd_id=@combopmid),0)) where st_id=@st_id and st_brcod=@brcod"
        q += vbCrLf + "				INSERT INTO SALDET(SD_BRCOD,SD_TC,SD_NO,SD_DT,SD_PC,SD_PN,SD_TYP,SD_SHID,SD_STID,SD_QTY,SD_SRT,SD_MRP,SD_AMT,SD_DISPER,  "
        q += vbCrLf + "				SD_DISAMT,SD_STPER,SD_TAXAMT,SD_LCOST,SD_UN,SD_SLNO,SD_BUN,SD_BRID,SD_PMID,SD_BN,SD_EXP,SD_COMBOPMID,SD_DCSDID,SD_UOM,SD_JOBID)  "
        ' Component lines keep the issue line's rate and cost but carry zero amounts, so they do
        ' not change the bill's value.
        q += vbCrLf + "VALUES (@BRCOD,'55',@BILLNO,@DT,@cd_pmcod,@PM_NM,@TYP,@SALID,@ST_ID,@OQTY,@CD_SRT,0,0,0,  "
        q += vbCrLf + "            0,0,0,@ST_NRT,@cd_pmun,@I,@CD_BUN,@BRID,@PM_ID,'','',0,@COMBOPMID,@CD_UOM,@TRD_JOBID)  "
        q += vbCrLf + "fetch next from combocursor into @cd_pmcod,@cd_qty,@cd_srt,@pm_nm,@PM_ID ,@CD_BUN,@CD_UOM,@CD_PMUN,@combopmid ,@st_id,@ST_NRT "
        q += vbCrLf + "			end  	"
        q += vbCrLf + "			close combocursor  	"
        q += vbCrLf + "			deallocate combocursor  	"
        q += vbCrLf + "		END		"
        ' JM_FLG 'B' is the flag RPT_JOBREG tests before it shows a bill number and date.
        q += vbCrLf + "    UPDATE JOBMAS SET JM_BILLNO=@BILLNO,JM_BDT=@DT,JM_FLG='B' WHERE JM_ID=@TRD_JOBID"
        q += vbCrLf + "	NextOrder:  			"
        q += vbCrLf + "fetch next from OrdCursor into @TRD_PC,@TRD_QTY,@TRD_FRQ,@PM_COD,@PM_NM,@TRD_DIS,@TRD_TAX,@TRD_SRT,@TRD_MRP,@TRD_GOD,@PM_SRT,@TRD_STID,  "
        q += vbCrLf + "@PM_UN,@PM_CC,@PM_INV,@PM_TPS,@pm_mrp,@pm_nrt,@TRD_DES,@PM_UNP,@PM_CRT,@PM_WRT,@PM_HSN,@TRD_CESS,@TRD_CESS2,@TRD_BUN,@PM_ID,@TRD_DISAMT,@TRD_SHID,@TRD_SDID,@TRD_JOBID,@TRD_NRT  "
        q += vbCrLf + "	End  			"
        ' After the last fetch the variables keep the last line's values, so this test looks at
        ' the last line's TRD_SHID. When it is set, every DCSALHEAD and DCSALDET row referenced by
        ' any line in #TEMPBILL is marked with SH_CONFLG or SD_CONFLG 1.
        q += vbCrLf + "IF ISNULL(@TRD_SHID,0)<>0"
        q += vbCrLf + "	BEGIN			"
        q += vbCrLf + "		UPDATE DCSALHEAD SET SH_CONFLG=1 FROM #TEMPBILL WHERE SH_ID=TRD_SHID		"
        q += vbCrLf + "		UPDATE DCSALDET SET SD_CONFLG=1 FROM #TEMPBILL WHERE SD_SHID=TRD_SHID		"
        q += vbCrLf + "	END			"
        q += vbCrLf + "DECLARE @TPAYAMT FLOAT,@CASHAMT FLOAT  "
        q += vbCrLf + "	declare @cashcode varchar(15)			"
        q += vbCrLf + "	declare @tacamt float			"
        q += vbCrLf + "declare @ac_cod varchar(15),@ac_amt float"
        q += vbCrLf + "	declare @opc varchar(15)			"
        q += vbCrLf + "declare @pu float,@ACID NUMERIC(18),@OPCID NUMERIC(18)"
        q += vbCrLf + "	declare @rem varchar(100)			"
        q += vbCrLf + "	declare @Tdebitamt float			"
        q += vbCrLf + "	SET @TPAYAMT=0  			"
        q += vbCrLf + "	SET @CASHAMT=0  			"
        ' Payments, add/less entries, account postings and offers are recorded only for bill type
        ' 0.
        q += vbCrLf + "	IF @BILLTYPE=0			"
        q += vbCrLf + "	BEGIN			"
        q += vbCrLf + "if exists (select * from dbo.sysobjects where id = object_id(N'dbo.#TempDIAG') and OBJECTPROPERTY(id, N'IsUserTable') = 1)  "
        q += vbCrLf + "			DROP TABLE dbo.#TempDIAG  	"
        q += vbCrLf + "EXEC sp_xml_preparedocument @handle OUTPUT, @paydet  "
        q += vbCrLf + "SELECT * Into #TempDIAG FROM OPENXML (@handle, 'DocumentElement/Table', 2) WITH   "
        q += vbCrLf + "( PAY_COD VARCHAR(15),PAY_RATE FLOAT,PAY_QTY FLOAT,PAY_AMT FLOAT,PAY_CARDNO VARCHAR(20))  "
        q += vbCrLf + "		EXEC sp_xml_removedocument @handle  		"
        ' Non-cash payments count only when they have a pay code. Those with a nonzero amount are
        ' stored as CREDIT rows.
        q += vbCrLf + "SELECT @TPAYAMT=SUM(PAY_AMT) FROM #TEMPDIAG where len(ltrim(rtrim(isnull(PAY_COD,''))))<>0  "
        q += vbCrLf + "INSERT INTO CREDIT(CR_NO,CR_TYP,CR_DT,CR_AMT,CR_COD,CR_RC,CR_QTY,CR_RATE,CR_SHID,CR_CARDNO,CR_BRCOD)  "
        q += vbCrLf + "select @billno, @TYP,@dt, PAY_AMT,PAY_COD,@USR,PAY_QTY,PAY_RATE,@SALID,PAY_CARDNO,@BRCOD from #tempDIAG where len(ltrim(rtrim(isnull(PAY_COD,''))))<>0  AND ISNULL(PAY_AMT,0)<>0"
        q += vbCrLf + "		select @cashcode=sy_ca from sysc		"
        q += vbCrLf + "		IF @CASHPAID<>0  		"
        q += vbCrLf + "		BEGIN  		"
        ' Cash is derived rather than taken from @CashPaid: the net amount minus other payments,
        ' the sales-return amount and the redemption. Example: net 1000, card 600, return 100 and
        ' redeem 0 give a cash row of 300. @CashPaid only decides whether the row is written.
        q += vbCrLf + "SET @CASHAMT=@NETAMT-ISNULL(@TPAYAMT,0)-ISNULL(@SRAMT,0)-ISNULL(@REDEEM,0)  "
        q += vbCrLf + "INSERT INTO CREDIT(CR_NO,CR_TYP,CR_DT,CR_AMT,CR_COD,CR_RC,CR_QTY,CR_RATE,CR_SHID,CR_BRCOD)  "
        q += vbCrLf + "VALUES(@billno, @TYP,@dt, @CASHAMT,@cashcode,@USR,1,@CASHAMT,@SALID,@BRCOD)  "
        q += vbCrLf + "		END  		"
        q += vbCrLf + "		IF @REDEEM<>0		"
        q += vbCrLf + "		BEGIN		"
        q += vbCrLf + "INSERT INTO CREDIT(CR_NO,CR_TYP,CR_DT,CR_AMT,CR_COD,CR_RC,CR_QTY,CR_RATE,CR_SHID,CR_BRCOD)  "
        q += vbCrLf + "VALUES(@billno, @TYP,@dt, @REDEEM,'RDIS',@USR,1,1,@SALID,@BRCOD)  "
        q += vbCrLf + "		END		"
        q += vbCrLf + "if exists (select * from dbo.sysobjects where id = object_id(N'dbo.#Tempadd') and OBJECTPROPERTY(id, N'IsUserTable') = 1)  "
        q += vbCrLf + "			DROP TABLE dbo.#Tempadd  	"
        q += vbCrLf + "EXEC sp_xml_preparedocument @handle OUTPUT, @addlessDET  "
        q += vbCrLf + "SELECT * Into #Tempadd FROM OPENXML (@handle, 'DocumentElement/Table', 2) WITH   "
        q += vbCrLf + "(ac_cod varchar(15),ac_nm varchar(100),ac_amt float,ac_rem varchar(25),ac_acid numeric(18))  "
        q += vbCrLf + "		EXEC sp_xml_removedocument @handle  		"
        q += vbCrLf + "insert into SALADDLESS(SA_SHID,SA_ACCOD,SA_AMT,SA_REM,SA_ACID) SELECT @SALID,ac_cod,ac_amt,ac_rem,ac_acid  from #tempadd WHERE ISNULL(AC_AMT,0)<>0"
        ' @crcode is replaced by a pay code from this bill's CREDIT rows, read in CR_ID order. It
        ' becomes the counter account for every posting made with type '2' and sign -1.
        q += vbCrLf + "		select @crcode=cr_cod from credit with (nolock) where cr_shid=@salid AND CR_BRCOD=@BRCOD order by cr_id		"
        q += vbCrLf + "		set @tacamt=0		"
        q += vbCrLf + "		set @slno=0		"
        ' EXEC with a variable runs the procedure whose name the variable holds, so @acpupro and
        ' @acbasepro choose the posting routines at call time. The @pu returned by the first is
        ' passed to every posting.
        q += vbCrLf + "		exec @acpupro @pu output		"
        ' The item postings come from salgstpost when SYSC.sy_tax is 2 and from salpost otherwise,
        ' filtered to this bill's header id.
        q += vbCrLf + "		if @sy_tax=2		"
        q += vbCrLf + "declare AcCursor cursor for  select ac_cod,ac_amt,'' rem from salgstpost with (nolock) WHERE sd_shid=@salid"
        q += vbCrLf + "		else		"
        q += vbCrLf + "declare AcCursor cursor for  select ac_cod,ac_amt,'' rem from salpost with (nolock) WHERE sd_shid=@salid"
        q += vbCrLf + "		open Accursor  		"
        q += vbCrLf + "fetch next from Accursor into @ac_cod,@ac_amt,@rem"
        q += vbCrLf + "		while (@@fetch_status=0)  		"
        q += vbCrLf + "		begin		"
        q += vbCrLf + "			SET @REM=''	"
        q += vbCrLf + "			set @slno=@slno+1	"
        q += vbCrLf + "			if @slno=1	"
        q += vbCrLf + "				set @opc=@ac_cod"
        ' Postings with type '2' and sign -1 are summed into @tacamt. The first account posted
        ' becomes @opc, the counter account for the payment postings that use type '1' and sign 1.
        q += vbCrLf + "exec @acbasepro '2',@billno,@dt,@ac_cod,@crcode,@ac_amt,@dt,'',@slno,'02',@rem,"
        q += vbCrLf + "@brcod,0,@pu,-1,0,0,0,0,0,'',''"
        q += vbCrLf + "			set @tacamt=@tacamt+@ac_amt	"
        q += vbCrLf + "fetch next from Accursor into @ac_cod,@ac_amt,@rem"
        q += vbCrLf + "		end		"
        q += vbCrLf + "		Close Accursor  		"
        q += vbCrLf + "		deallocate Accursor  		"
        q += vbCrLf + "declare AcCursor cursor for  select ac_cod,ac_amt,ac_rem from #tempadd  WHERE ISNULL(AC_AMT,0)<>0"
        q += vbCrLf + "		open Accursor  		"
        q += vbCrLf + "fetch next from Accursor into @ac_cod,@ac_amt,@rem"
        q += vbCrLf + "		while (@@fetch_status=0)  		"
        q += vbCrLf + "		begin		"
        q += vbCrLf + "			set @slno=@slno+1	"
        q += vbCrLf + "			if @slno=1	"
        q += vbCrLf + "				set @opc=@ac_cod"
        q += vbCrLf + "exec @acbasepro '2',@billno,@dt,@ac_cod,@crcode,@ac_amt,@dt,'',@slno,'02',@rem,"
        q += vbCrLf + "@brcod,0,@pu,-1,0,0,0,0,0,'',''"
        q += vbCrLf + "			set @tacamt=@tacamt+@ac_amt	"
        q += vbCrLf + "fetch next from Accursor into @ac_cod,@ac_amt,@rem"
        q += vbCrLf + "		end		"
        q += vbCrLf + "		Close Accursor  		"
        q += vbCrLf + "		deallocate Accursor  		"
        q += vbCrLf + "if ISNULL(@SH_CESS,0)<>0"
        q += vbCrLf + "		BEGIN		"
        q += vbCrLf + "			set @slno=@slno+1	"
        q += vbCrLf + "			set @tacamt=@tacamt+@SH_CESS	"
        q += vbCrLf + "exec @acbasepro '2',@billno,@dt,'CESS',@crcode,@SH_CESS,@dt,'',@slno,'02',@rem,"
        q += vbCrLf + "@brcod,0,@pu,-1,0,0,0,0,0,'',''"
        q += vbCrLf + "		END		"
        q += vbCrLf + "if ISNULL(@SH_CESS2,0)<>0"
        q += vbCrLf + "		BEGIN		"
        q += vbCrLf + "			set @slno=@slno+1	"
        q += vbCrLf + "			set @tacamt=@tacamt+@SH_CESS2	"
        q += vbCrLf + "exec @acbasepro '2',@billno,@dt,'CESS2',@crcode,@SH_CESS2,@dt,'',@slno,'02',@rem,"
        q += vbCrLf + "@brcod,0,@pu,-1,0,0,0,0,0,'',''"
        q += vbCrLf + "		END		"
        ' The offer discount is posted negated, so it lowers @tacamt.
        q += vbCrLf + "		SET @OFFERDIS=@OFFERDIS*-1		"
        q += vbCrLf + "if ISNULL(@offerdis,0)<>0"
        q += vbCrLf + "		BEGIN		"
        q += vbCrLf + "			set @slno=@slno+1	"
        q += vbCrLf + "			set @tacamt=@tacamt+@offerdis	"
        q += vbCrLf + "exec @acbasepro '2',@billno,@dt,'OFFERDIS',@crcode,@OFFERDIS,@dt,'',@slno,'02',@rem,"
        q += vbCrLf + "@brcod,0,@pu,-1,0,0,0,0,0,'',''"
        q += vbCrLf + "		END		"
        ' Adding @COI makes @tacamt the full expected total of that side before the payments are
        ' posted.
        q += vbCrLf + "		set @tacamt=@tacamt+@COI		"
        q += vbCrLf + "		set @Tdebitamt=0		"
        q += vbCrLf + "declare creditCursor cursor for  select max(cr_cod),sum(cr_amt) from credit with (nolock) WHERE cr_shid=@salid AND CR_BRCOD=@BRCOD group by cr_cod"
        q += vbCrLf + "		open creditcursor  		"
        q += vbCrLf + "fetch next from creditcursor into @ac_cod,@ac_amt"
        q += vbCrLf + "		while (@@fetch_status=0)  		"
        q += vbCrLf + "		begin		"
        q += vbCrLf + "			set @slno=@slno+1	"
        ' The remark is the order number joined to the order date when an order is given, and
        ' @REMARK otherwise.
        q += vbCrLf + "IF ISNULL(@ORDERNO,'')<>''"
        q += vbCrLf + "SET @REM=@ORDERNO+'-'+CONVERT(CHAR,@ORDERDATE,103)"
        q += vbCrLf + "			ELSE	"
        q += vbCrLf + "				SET @REM=@REMARK"
        q += vbCrLf + "exec @acbasepro '1',@billno,@dt,@ac_cod,@opc,@ac_amt,@dt,'',@slno,'02',@rem,"
        q += vbCrLf + "@brcod,0,@pu,1,0,0,0,0,0,@RMCOD,''"
        q += vbCrLf + "			set @tdebitamt=@tdebitamt+@ac_amt	"
        q += vbCrLf + "fetch next from creditcursor into @ac_cod,@ac_amt"
        q += vbCrLf + "		end		"
        ' Any gap between the two sides is absorbed into @COI. Example: @COI 0.40 and @tacamt
        ' 1000.40 against payments of 1000 give @COI 0, so nothing is posted. @COI 0 and @tacamt
        ' 999.80 against 1000 give @COI 0.20, which is posted and balances the sides.
        q += vbCrLf + "		if @tacamt<>@tdebitamt		"
        q += vbCrLf + "			set @coi=@coi-(@tacamt-@tdebitamt)	"
        q += vbCrLf + "if ISNULL(@COI,0)<>0"
        q += vbCrLf + "		BEGIN		"
        q += vbCrLf + "			set @slno=@slno+1	"
        q += vbCrLf + "exec @acbasepro '2',@billno,@dt,'COI',@crcode,@COI,@dt,'',@slno,'02','',"
        q += vbCrLf + "@brcod,0,@pu,-1,0,0,0,0,0,'',''"
        q += vbCrLf + "		END		"
        q += vbCrLf + "		Close creditcursor  		"
        q += vbCrLf + "		deallocate creditcursor  		"
        q += vbCrLf + "if exists (select * from dbo.sysobjects where id = object_id(N'dbo.#TempOFFER') and OBJECTPROPERTY(id, N'IsUserTable') = 1)  "
        q += vbCrLf + "			DROP TABLE dbo.#TempOFFER  	"
        ' Offers applied to the bill are stored in OFFERISSUED against the header id and the bill
        ' number.
        q += vbCrLf + "EXEC sp_xml_preparedocument @handle OUTPUT, @OFFERDET  "
        q += vbCrLf + "SELECT * Into #TempOFFER FROM OPENXML (@handle, 'DocumentElement/Table', 2) WITH   "
        q += vbCrLf + "( Qty float,Amount float,om_id NUMERIC(18),oe_pmcod VARCHAR(15),om_name VARCHAR(50),om_pmcod VARCHAR(15),om_amt FLOAT,om_qty FLOAT,om_dis FLOAT,om_typ INT,oe_qty float)  "
        q += vbCrLf + "		EXEC sp_xml_removedocument @handle  		"
        q += vbCrLf + "INSERT INTO OFFERISSUED(OI_SHID,OI_SHDT,OI_SHNO,OI_OMID,OI_OEPMCOD,OI_OMNAME,OI_OMPMCOD,OI_OMAMT,OI_OMQTY,OI_OMDIS,OI_OMTYP,OI_OEQTY,OI_BRCOD)"
        q += vbCrLf + "SELECT @SALID,@DT,@BILLNO,OM_ID,OE_PMCOD,OM_NAME,OM_PMCOD,amount,QTY,OM_DIS,OM_TYP,OE_QTY,@brcod FROM #TEMPOFFER"
        q += vbCrLf + "	END			"
        ' The order cursor is closed only here, after the payment section, for every bill type.
        q += vbCrLf + "	Close Ordcursor  			"
        q += vbCrLf + "	deallocate Ordcursor  			"
        q += vbCrLf + "	COMMIT TRAN  			"
        ' The bill number is padded to 25 characters before 'OK', and errors start with 25 spaces,
        ' so the first 25 characters hold either the bill number or blanks. Example: 'A100'
        ' becomes 'A100' plus 21 spaces, followed by 'OK'.
        q += vbCrLf + "SET @ErrMsg=substring(ltrim(rtrim(@billno))+space(25),1,25)+'OK'  "
        q += vbCrLf + "	END TRY  			"
        q += vbCrLf + "	begin catch  			"
        q += vbCrLf + "	Rollback TRAN  			"
        q += vbCrLf + "	SET @ErrMsg=space(25)+ERROR_MESSAGE()  			"
        q += vbCrLf + "	end catch			"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        i = i + 1
        Pbar.Value = i
        q = "DROP  procedure RPT_JOBBILL"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        ' RPT_JOBBILL returns two result sets. The first joins the bill header and its '50' lines
        ' of the given type with branch, system, sales rep, customer, QR image and the billed
        ' jobs. The second lists the materials issued to every job billed under that number, with
        ' quantities shown per pack.
        q = "CREATE  procedure RPT_JOBBILL @BILLNO VARCHAR(25),@TYP VARCHAR(1),@brcod varchar(3) AS"
        q += vbCrLf & " SELECT BRMAS.*,PM_BARCODE,PM_LLNM,SYSC.*,SALHEAD.*, REPMAS.*,SALDET.*,JOBMAS.*,ADONMAS.*,QRIMAGE.* ,AC_NM,AC_PL,AC_LLNM FROM SYSC WITH (NOLOCK),BRMAS with (nolock),SALHEAD WITH (NOLOCK) "
        q += vbCrLf & " LEFT JOIN REPMAS WITH (NOLOCK) ON SH_RC COLLATE DATABASE_DEFAULT =RM_COD LEFT JOIN QRIMAGE WITH (NOLOCK) ON SH_NO collate database_default=BILLNO  "
        q += vbCrLf & " LEFT JOIN acmas with (nolock) ON SH_CUID=AC_ID left join adonmas with (nolock) on SH_CUid=ad_acid,SALDET WITH (NOLOCK),JOBMAS WITH (NOLOCK),PROMAS WITH (NOLOCK) WHERE  SD_PMID=PM_ID AND SH_NO=@BILLNO "
        q += vbCrLf & " AND SH_TYP=@TYP AND SH_TC='50' AND SD_TC='50' AND SH_BRCOD=@BRCOD AND SH_id=SD_shid  AND  BR_id= SH_BRid AND SD_JOBID=JM_ID"
        ' SD_QTY is stored in base units, so dividing by SD_BUN shows packs: 12 units with SD_BUN
        ' 6 show as 2.
        q += vbCrLf + " SELECT JM_NO,JM_DT,JM_ID,JM_DES,JM_BILLNO,JM_BDT,AC_NM,AC_LLNM,JM_QTY,SD_PC,PM_BARCODE,SD_PN,PM_LLNM,SD_UOM,SD_QTY/SD_BUN SD_QTY,SD_BUN PACK FROM JOBMAS WITH (NOLOCK),DCSALDET WITH (NOLOCK),"
        q += vbCrLf + "PROMAS WITH (NOLOCK),ACMAS WITH (NOLOCK) WHERE  JM_ACID=AC_ID AND JM_BILLNO=@BILLNO AND JM_BRCOD=@BRCOD AND JM_ID=SD_JOBID AND SD_PMID=PM_ID ORDER BY JM_DT,JM_NO,JM_ID,SD_ID"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        q = "DROP  procedure RPT_JOBISSUE"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        ' RPT_JOBISSUE lists one job's issue lines with branch and party details. ADONMAS and
        ' ACMAS are inner-joined, so a job whose party has no ADONMAS row returns no rows.
        q = "CREATE  procedure [dbo].[RPT_JOBISSUE] @JOBNO VARCHAR(25),@brcod varchar(3) AS"
        q += vbCrLf + " SELECT DCSALDET.*,BRMAS.*,JM_NO,JM_DT, AD_STNO, JM_LPO, JM_ID,JM_DES,JM_BILLNO,JM_RATE,JM_BDT,AC_NM,AC_LLNM,JM_QTY,SD_PC,PM_BARCODE,SD_PN,PM_LLNM,SD_UOM,SD_QTY/SD_BUN SD_QTY,SD_BUN PACK FROM JOBMAS WITH (NOLOCK),DCSALDET WITH (NOLOCK),"
        q += vbCrLf + "PROMAS WITH (NOLOCK),ACMAS WITH (NOLOCK), ADONMAS WITH (NOLOCK),BRMAS WITH (NOLOCK) WHERE  AD_ACID=AC_ID AND JM_ACID=AC_ID AND JM_NO=@JOBNO AND JM_BRCOD=@BRCOD AND BR_COD=@BRCOD AND JM_ID=SD_JOBID AND SD_PMID=PM_ID ORDER BY JM_DT,JM_NO,JM_ID,SD_ID"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        i = i + 1
        Pbar.Value = i
        ' RPT_JOBREG lists jobs whose date falls in the range. The date is compared as text in
        ' style 111, yyyy/mm/dd, so @DTF and @DTT must use that form for BETWEEN to order
        ' correctly. Amount is quantity times rate with NULLs as 0. BillNo and BillDate appear
        ' only for jobs flagged 'B', and NOS counts the job's issue lines with positive quantity.
        q = "create PROCEDURE RPT_JOBREG @BRCOD VARCHAR(3),@DTF VARCHAR(10),@DTT VARCHAR(10) WITH ENCRYPTION AS "
        ' An empty branch code lists all branches, grouped by JM_ID so each job gives one row, and
        ' ORDER BY 3,13,2 sorts by Date, EnteredBy and JobNo. A given code restricts the list to
        ' that branch and sorts by date, id and number.
        q += vbCrLf + "if @brcod=''"
        q += vbCrLf + "begin"
        q += vbCrLf + "  SELECT MAX(JM_BRCOD) Branch,MAX(JM_NO) JobNo,MAX(JM_DT) Date,MAX(JM_LPO) OrderNo,MAX(JM_ACCOD) Code,MAX(AC_NM) Party,MAX(RM_NM) SalesMan,MAX(JM_DES) JobName,MAX(jm_qty) Qty,MAX(isnull(jm_qty,0)*isnull(jm_rate,0)) Amount,"
        q += vbCrLf + "  MAX(case when isnull(jm_flg,'')='B' then jm_billno ELSE '' end) BillNo  ,MAX(case when isnull(jm_flg,'')='B' then jm_bdt else null END) BillDate,"
        q += vbCrLf + "  MAX(JM_USR) EnteredBy,MAX(jm_flg) Flg,MAX(JM_ID) ID,NOS=(SELECT COUNT(*) FROM DCSALDET WITH (NOLOCK) WHERE JM_ID=SD_JOBID AND ISNULL(SD_QTY,0)>0) FROM JOBMAS WITH (NOLOCK) left join REPMAS WITH (NOLOCK) ON JM_RMID=RM_ID,ACMAS WITH (NOLOCK)  WHERE JM_ACID=AC_ID AND CONVERT(CHAR,JM_DT,111) BETWEEN @DTF AND @DTT"
        q += vbCrLf + "  GROUP BY JM_ID ORDER BY 3,13,2"
        q += vbCrLf + "End"
        q += vbCrLf + "ELSE"
        q += vbCrLf + "begin"
        q += vbCrLf + "  SELECT JM_BRCOD Branch,JM_NO JobNo,JM_DT Date,JM_LPO OrderNo,JM_ACCOD Code,AC_NM Party,RM_NM SalesMan,JM_DES JobName,jm_qty Qty,isnull(jm_qty,0)*isnull(jm_rate,0) Amount,"
        q += vbCrLf + "  case when isnull(jm_flg,'')='B' then jm_billno ELSE '' end BillNo  ,case when isnull(jm_flg,'')='B' then jm_bdt else null END BillDate,"
        q += vbCrLf + "  JM_USR EnteredBy,jm_flg Flg,JM_ID ID,NOS=(SELECT COUNT(*) FROM DCSALDET WITH (NOLOCK) WHERE JM_ID=SD_JOBID AND ISNULL(SD_QTY,0)>0) FROM JOBMAS WITH (NOLOCK) left join REPMAS WITH (NOLOCK) ON JM_RMID=RM_ID,ACMAS WITH (NOLOCK)  WHERE JM_ACID=AC_ID AND CONVERT(CHAR,JM_DT,111) BETWEEN @DTF AND @DTT"
        q += vbCrLf + "  AND JM_BRCOD=@BRCOD ORDER BY JM_DT,JM_ID,JM_NO"
        q += vbCrLf + "End"
        db.Exec("YOUR_SERVICE_USER", "YOUR_DB_PASSWORD", m_Constring, q)
        i = i + 1
        Pbar.Value = i
    End Sub
End Class
End Namespace
