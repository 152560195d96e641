' Stand-in for the DBService web service: the web methods of job work: the job master
' of Job Entry (JobMas through ClassJobmasFn: fSADDJOBMASXML, fvGetJOBMAS, the work of the
' client's ADD_JOBMAS and GET_JOBMAS) and the Job Register (JobRegister through
' ClassPurchaseReportfn.GetJobReg: fvGetJOBreg, the work of RPT_JOBREG) and job inward (JOBINWARD
' through ClassGRctFn: fbAddTjobinward, fDGetTJINWARDVou, fvGetTjobinward, fsUpdateJOBINWARD) and the
' Job Stock Statement (ClassStockReportfn.GetJobStockStatement: fvGetjobStockstatement), job outward
' (JOBOUTWARD: fbAddTjobOUTWARD, fDGetTJOUTWARDVou, fvGetTjoboutward, fsUpdateJOBOUTWARD) and job
' production (JOBCONVERSION: fbAddTjobPRODUCION, fDGetTJPRODUCTIONVou, fvGetTjobPRODUCTION, fsUpdateJOBPRODUCTION);
' rentals (RentIssue, RentReturn through ClassRentalFn: Add_Rental, UPD_Rental, fvGetRenthead, fvGetRentdet,
' GetPENDINGRENTAL) and the job issue (JOBISSUE through ClassBillingFn.UpdateJOBISSUE: fsUpdateJOBISSUE, the work of
' UPD_JOBISSUE) with its print (fvRptJOBISSUE); job billing (JOBBILL through ClassBillingFn.UpdateJOBBill and
' RPT_JOBBILL: fsUpdateJOBBill, the work of UPD_JOBILLING, and fvRptJOBbill, the work of RPT_JOBBILL; its pending
' job's issue lines come through ClassReordFn from fvGetPENDINGDCDETAILFORBILLING in Service.Sales.vb); Delivery Entry (DispatchUpdater:
' fvGetDispDet, UpdateDispdet, getDispData, on the sales bill's sh_dmcod, sh_dmid, sh_dispdt); job outward's stock grid and
' print (fvGetStockforProduction, fvRptJOBOUTWARD); rental prints and documents (fvGetRPT_RENTISSUE, RPT_RENTBILL,
' fvGetRentDocuTrn, fbAddRentDocuTrn); Location Issue and Return (Locissue, LocReturn through ClassLocissueFn:
' fvGetLastlocissueVou, fbAddLOCISSUE, fvGetLOCISSUED, fsUpdatelocissue, fvGetLOCRETURN, fsUpdateVANBillALL).
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    ' ---- job master ----

    ''' <summary>
    ''' Saves the job of the DataTable.WriteXml document Ts (DocumentElement/Table, CJM_* columns)
    ''' as ADD_JOBMAS does: Editdata 0 numbers a new job 'J-' + the branch's prefix + (BR_JOBNO + 1)
    ''' and counts BR_JOBNO on; otherwise job Jobno of branch Brcod is updated. A row whose product
    ''' (CJM_PMCOD) is not in PROMAS is not saved. Answers "JOBNO" + the job number, or the error.
    ''' </summary>
    Public Function fSADDJOBMASXML(ByVal Ts As String, ByVal sC As String, ByVal Editdata As Integer, ByVal Jobno As String, ByVal Brcod As String,
                                   ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim Rows As List(Of XmlData) = TableRows(Ts)
            Using Cn As NpgsqlConnection = Connect(sC)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim No As String = Trim(Jobno)
                    Dim Brid As Object = Nothing
                    If Editdata = 0 Then
                        Using Cmd As NpgsqlCommand = Command(Cn, "select br_id, trim(coalesce(br_prefix, ''))::text, coalesce(br_jobno, 0)::float8 from brmas where br_cod = @br",
                                                             New Object() {"br", Trim(Brcod)})
                            Using Rd As NpgsqlDataReader = Cmd.ExecuteReader()
                                If Rd.Read() Then
                                    Brid = Rd.GetValue(0)
                                    No = "J-" & Rd.GetString(1) & CStr(CLng(Rd.GetDouble(2)) + 1)
                                Else
                                    No = "J-1"
                                End If
                            End Using
                        End Using
                    End If
                    For Each X As XmlData In Rows
                        Dim Pmid As Object = Scalar(Cn, "select pm_id from promas where pm_cod = @c", "c", X.Text("CJM_PMCOD"))
                        If Pmid Is Nothing Then Continue For
                        Dim Pars() As Object = {"no", No, "dt", JobDate(X.Text("CJM_DT")), "accod", X.Text("CJM_ACCOD"), "acid", X.Num("CJM_ACID"),
                            "rmcod", X.Text("CJM_RMCOD"), "rmid", X.Num("CJM_RMID"), "des2", X.Text("CJM_DES2"), "lpo", X.Text("CJM_LPO"),
                            "lpodt", JobDate(X.Text("CJM_LPODT")), "des", X.Text("CJM_DES"), "qty", X.Num("CJM_QTY"), "br", Trim(Brcod),
                            "brid", If(Brid, CObj(X.Num("CJM_BRID"))), "usr", X.Text("CJM_USR"), "pmcod", X.Text("CJM_PMCOD"), "pmid", Pmid,
                            "rate", X.Num("CJM_RATE"), "dflg", If(X.Text("CJM_DFLG") = "", Nothing, CObj(X.Int("CJM_DFLG")))}
                        If Editdata = 0 Then
                            Run(Cn, "insert into jobmas (jm_no, jm_dt, jm_accod, jm_acid, jm_rmcod, jm_rmid, jm_des2, jm_lpo, jm_lpodt, jm_des, jm_qty, " &
                                "jm_brcod, jm_brid, jm_usr, jm_pmcod, jm_pmid, jm_rate, jm_dflg) values (@no, @dt, @accod, @acid, @rmcod, @rmid, @des2, @lpo, " &
                                "@lpodt, @des, @qty, @br, @brid, @usr, @pmcod, @pmid, @rate, @dflg)", Pars)
                        Else
                            Run(Cn, "update jobmas set jm_dt = @dt, jm_accod = @accod, jm_acid = @acid, jm_rmcod = @rmcod, jm_rmid = @rmid, jm_rate = @rate, " &
                                "jm_dflg = @dflg, jm_des2 = @des2, jm_lpo = @lpo, jm_lpodt = @lpodt, jm_des = @des, jm_qty = @qty, jm_usr = @usr, " &
                                "jm_pmcod = @pmcod, jm_pmid = @pmid where jm_no = @no and jm_brcod = @br", Pars)
                        End If
                    Next
                    If Editdata = 0 Then Run(Cn, "update brmas set br_jobno = coalesce(br_jobno, 0) + 1 where br_cod = @br", "br", Trim(Brcod))
                    Tr.Commit()
                    Return "JOBNO" & No
                End Using
            End Using
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>A yyyy-MM-dd (or yyyy/MM/dd) date of the client's XML, or Nothing when it is none.</summary>
    Private Shared Function JobDate(ByVal S As String) As Object
        Dim D As Date
        If Date.TryParse(Replace(Trim(S), "/", "-"), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, D) Then Return D
        Return Nothing
    End Function

    ''' <summary>The job of that number in that branch, the columns of GET_JOBMAS.</summary>
    Public Function fvGetJOBMAS(ByVal sC As String, ByVal sCode As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(sC, "select JM_NO, JM_ID, JM_DT, JM_ACCOD, JM_ACID, JM_RMCOD, JM_DFLG, JM_RMID, JM_DES2, JM_LPO, JM_LPODT, JM_DES, JM_QTY, " &
            "JM_BRCOD, JM_RATE, JM_BRID, JM_USR, JM_BILLNO, JM_BDT, JM_FLG, JM_PMCOD from jobmas where jm_no = @no and jm_brcod = @br",
            "no", Trim(sCode), "br", Trim(Brcod))
    End Function

    ' ---- job register ----

    ''' <summary>
    ''' The jobs dated Dtfr to Dtto (yyyy/MM/dd) of branch Brcod, or of every branch when it is
    ''' empty, with the columns of RPT_JOBREG; NOS counts the job's issue lines (DCSALDET) with a
    ''' quantity, where that table is there.
    ''' </summary>
    Public Function fvGetJOBreg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
        Using Cn As NpgsqlConnection = Connect(Scon)
            Dim Nos As String = "0"
            If Scalar(Cn, "select to_regclass('dcsaldet')::text") IsNot Nothing Then
                Nos = "(select count(*) from dcsaldet where sd_jobid = jm_id and coalesce(sd_qty, 0) > 0)"
            End If
            Dim Sql As String = "select JM_BRCOD as Branch, JM_NO as JobNo, JM_DT as Date, JM_LPO as OrderNo, JM_ACCOD as Code, AC_NM as Party, RM_NM as SalesMan, " &
                "JM_DES as JobName, jm_qty as Qty, coalesce(jm_qty, 0) * coalesce(jm_rate, 0) as Amount, " &
                "case when coalesce(jm_flg, '') = 'B' then jm_billno else '' end as BillNo, case when coalesce(jm_flg, '') = 'B' then jm_bdt end as BillDate, " &
                "JM_USR as EnteredBy, jm_flg as Flg, JM_ID as ID, " & Nos & " as NOS " &
                "from jobmas left join repmas on jm_rmid = rm_id join acmas on jm_acid = ac_id " &
                "where to_char(jm_dt, 'YYYY/MM/DD') between @dtf and @dtt and (@br = '' or jm_brcod = @br) "
            Sql &= If(Trim(Brcod) = "", "order by 3, 13, 2", "order by jm_dt, jm_id, jm_no")
            Return Fill(Cn, Sql, Sql, New Object() {"dtf", Trim(Dtfr), "dtt", Trim(Dtto), "br", Trim(Brcod)})
        End Using
    End Function

    ' ---- job inward ----

    ''' <summary>The next job inward number of the branch: one above its highest.</summary>
    Public Function fDGetTJINWARDVou(ByVal sCons As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String) As Double
        Using Cn As NpgsqlConnection = Connect(sCons)
            Return CDbl(Scalar(Cn, "select (coalesce(max(jh_vn), 0) + 1)::float8 from jobinwardhead where jh_brcod = @br", "br", Trim(BRCOD)))
        End Using
    End Function

    ''' <summary>
    ''' Saves the job inward of the serialised ClassGRct Ts (number Trhvn of branch Trhbc; 0 takes
    ''' the next) with the lines of Orddet (DocumentElement/Table, JD_* columns); a voucher of that
    ''' number is replaced. Answers its number, 0 when nothing was saved.
    ''' </summary>
    Public Function fbAddTjobinward(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As Double
        Try
            Dim X As New XmlData(Ts)
            Dim Br As String = X.Text("Trhbc")
            Dim Vn As Double = X.Num("Trhvn")
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    If Vn <= 0 Then Vn = CDbl(Scalar(Cn, "select (coalesce(max(jh_vn), 0) + 1)::float8 from jobinwardhead where jh_brcod = @br", "br", Br))
                    Run(Cn, "delete from jobinwarddet where jd_vn = @vn and jd_brcod = @br", "vn", Vn, "br", Br)
                    Run(Cn, "delete from jobinwardhead where jh_vn = @vn and jh_brcod = @br", "vn", Vn, "br", Br)
                    Dim Hid As Object = Scalar(Cn, "insert into jobinwardhead (jh_vn, jh_brcod, jh_bdt, jh_rn, jh_sucod, jh_tot) values (@vn, @br, @bdt, @rn, @su, @tot) returning jh_id",
                        "vn", Vn, "br", Br, "bdt", JobDate(Left(X.Text("Trhbilldt"), 10)), "rn", X.Text("Trhbillno"), "su", X.Text("Trhsucod"), "tot", X.Num("TrhTot"))
                    For Each D As XmlData In TableRows(Orddet)
                        Run(Cn, "insert into jobinwarddet (jd_hid, jd_vn, jd_brcod, jd_sno, jd_pmcod, jd_pmid, jd_qty, jd_rate, jd_tot, jd_purity) " &
                            "values (@hid, @vn, @br, @sno, @pc, @pmid, @qty, @rate, @tot, @purity)",
                            "hid", Hid, "vn", Vn, "br", Br, "sno", D.Int("JD_SNO"), "pc", D.Text("JD_PMCOD"), "pmid", D.Num("JD_PMID"), "qty", D.Num("JD_QTY"),
                            "rate", D.Num("JD_RATE"), "tot", D.Num("JD_TOT"), "purity", D.Num("JD_PURITY"))
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return Vn
        Catch ex As Exception
            Console.Error.WriteLine("fbAddTjobinward: " & ex.Message)
            Return 0
        End Try
    End Function

    ''' <summary>The job inward of that number and branch (JH_* and the party's name as SU_NM), its lines (JD_* with PM_NM) in RsDet.</summary>
    Public Function fvGetTjobinward(ByVal sCons As String, ByVal DVn As Double, ByVal Brcod As String, ByRef RsDet As DataSet, ByVal wusr As String, ByVal wpwd As String) As DataSet
        RsDet = GetDataSet(sCons, "select JD_SNO, JD_PMCOD, PM_NM, JD_QTY, JD_RATE, JD_TOT, JD_PMID, JD_PURITY from jobinwarddet left join promas on jd_pmcod = pm_cod " &
            "where jd_vn = @vn and jd_brcod = @br order by jd_sno", "vn", DVn, "br", Trim(Brcod))
        Return GetDataSet(sCons, "select JH_VN, JH_BRCOD, JH_BDT, JH_RN, JH_SUCOD, JH_TOT, JH_FLG, AC_NM as SU_NM from jobinwardhead left join acmas on jh_sucod = ac_cod " &
            "where jh_vn = @vn and jh_brcod = @br", "vn", DVn, "br", Trim(Brcod))
    End Function

    ''' <summary>
    ''' Takes the lines of the saved job inward (number Trhvn of branch Trhbc in Ts) into the job
    ''' stock in place of what an earlier update of it took in, and marks it updated. Answers the
    ''' message, with the voucher number from its 27th character (JOBINWARD shows that part).
    ''' </summary>
    Public Function fsUpdateJOBINWARD(ByVal Ts As String, ByVal sCons As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Orddet As String,
                                      ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim X As New XmlData(Ts)
            Dim Br As String = X.Text("Trhbc")
            Dim Vn As Double = X.Num("Trhvn")
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    If Run(Cn, "update jobinwardhead set jh_flg = 'U', jh_usr = @usr where jh_vn = @vn and jh_brcod = @br", "usr", Trim(Usr), "vn", Vn, "br", Br) = 0 Then
                        Return "Job inward not found".PadRight(26) & CStr(Vn)
                    End If
                    Run(Cn, "delete from jobstomas where st_typ = 'JI' and st_vn = @vn and st_brcod = @br", "vn", Vn, "br", Br)
                    Run(Cn, "insert into jobstomas (st_cod, st_pmid, st_brcod, st_dt, st_vn, st_typ, st_sucod, st_qty, st_prt, st_purity) " &
                        "select jd_pmcod, jd_pmid, jd_brcod, coalesce(jh_bdt, @dt), jd_vn, 'JI', jh_sucod, jd_qty, jd_rate, jd_purity " &
                        "from jobinwarddet join jobinwardhead on jd_hid = jh_id where jd_vn = @vn and jd_brcod = @br", "dt", JobDate(Dt), "vn", Vn, "br", Br)
                    Tr.Commit()
                End Using
            End Using
            Return "Job inward updated".PadRight(26) & CStr(Vn)
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ' ---- job stock statement ----

    ''' <summary>
    ''' The job stock of each party and product of branch Brcod (every branch when empty): OpStock
    ''' before dtf, Inward and Outward from dtf to dtt, ClStock up to Dt (dates yyyy/MM/dd).
    ''' </summary>
    Public Function fvGetjobStockstatement(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String,
                                           ByVal wusr As String, ByVal wpwd As String) As DataSet
        Dim Sql As String = "select st_sucod as SuCode, max(ac_nm) as Party, st_cod as Code, max(pm_nm) as Product, " &
            "sum(case when st_dt < to_date(@dtf, 'YYYY/MM/DD') then st_qty else 0 end) as OpStock, " &
            "sum(case when st_dt >= to_date(@dtf, 'YYYY/MM/DD') and st_dt < to_date(@dtt, 'YYYY/MM/DD') + 1 and st_qty > 0 then st_qty else 0 end) as Inward, " &
            "sum(case when st_dt >= to_date(@dtf, 'YYYY/MM/DD') and st_dt < to_date(@dtt, 'YYYY/MM/DD') + 1 and st_qty < 0 then -st_qty else 0 end) as Outward, " &
            "sum(case when st_dt < to_date(@dt, 'YYYY/MM/DD') + 1 then st_qty else 0 end) as ClStock " &
            "from jobstomas left join acmas on st_sucod = ac_cod left join promas on st_cod = pm_cod " &
            "where (@br = '' or st_brcod = @br) group by st_sucod, st_cod order by 2, 4"
        Using Cn As NpgsqlConnection = Connect(Scon)
            Return Fill(Cn, Sql, Sql, New Object() {"dt", Trim(Dt), "dtf", Trim(dtf), "dtt", Trim(dtt), "br", Trim(Brcod)})
        End Using
    End Function

    ' ---- job outward ----

    ''' <summary>One above the highest number in column Vn of Table for the branch.</summary>
    Private Shared Function NextJobVou(ByVal Cn As NpgsqlConnection, ByVal Table As String, ByVal Prefix As String, ByVal Br As String) As Double
        Return CDbl(Scalar(Cn, "select (coalesce(max(" & Prefix & "_vn), 0) + 1)::float8 from " & Table & " where " & Prefix & "_brcod = @br", "br", Trim(Br)))
    End Function

    ''' <summary>The next job outward number of the branch.</summary>
    Public Function fDGetTJOUTWARDVou(ByVal sCons As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String) As Double
        Using Cn As NpgsqlConnection = Connect(sCons)
            Return NextJobVou(Cn, "joboutwardhead", "joh", BRCOD)
        End Using
    End Function

    ''' <summary>Saves the job outward of Ts (ClassGRct) with the JOD_* lines of Orddet, replacing one of that number; answers its number, 0 when nothing was saved.</summary>
    Public Function fbAddTjobOUTWARD(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As Double
        Try
            Dim X As New XmlData(Ts)
            Dim Br As String = X.Text("Trhbc")
            Dim Vn As Double = X.Num("Trhvn")
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    If Vn <= 0 Then Vn = NextJobVou(Cn, "joboutwardhead", "joh", Br)
                    Run(Cn, "delete from joboutwarddet where jod_vn = @vn and jod_brcod = @br", "vn", Vn, "br", Br)
                    Run(Cn, "delete from joboutwardhead where joh_vn = @vn and joh_brcod = @br", "vn", Vn, "br", Br)
                    Dim Hid As Object = Scalar(Cn, "insert into joboutwardhead (joh_vn, joh_brcod, joh_dt, joh_sucod, joh_tot) values (@vn, @br, @dt, @su, @tot) returning joh_id",
                        "vn", Vn, "br", Br, "dt", JobDate(Left(X.Text("Trhbilldt"), 10)), "su", X.Text("Trhsucod"), "tot", X.Num("TrhTot"))
                    For Each D As XmlData In TableRows(Orddet)
                        Run(Cn, "insert into joboutwarddet (jod_hid, jod_vn, jod_brcod, jod_sno, jod_pmcod, jod_pmid, jod_qty, jod_rate, jod_tot, jod_stid, jod_purity) " &
                            "values (@hid, @vn, @br, @sno, @pc, @pmid, @qty, @rate, @tot, @stid, @purity)",
                            "hid", Hid, "vn", Vn, "br", Br, "sno", D.Int("JOD_SNO"), "pc", D.Text("JOD_PMCOD"), "pmid", D.Num("JOD_PMID"), "qty", D.Num("JOD_QTY"),
                            "rate", D.Num("JOD_RATE"), "tot", D.Num("JOD_TOT"), "stid", D.Num("JOD_STID"), "purity", D.Num("JOD_PURITY"))
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return Vn
        Catch ex As Exception
            Console.Error.WriteLine("fbAddTjobOUTWARD: " & ex.Message)
            Return 0
        End Try
    End Function

    ''' <summary>The job outward of that number and branch (JOH_* and SU_NM), its lines (JOD_* with PM_NM) in RsDet.</summary>
    Public Function fvGetTjoboutward(ByVal sCons As String, ByVal DVn As Double, ByVal Brcod As String, ByRef RsDet As DataSet, ByVal wusr As String, ByVal wpwd As String) As DataSet
        RsDet = GetDataSet(sCons, "select JOD_SNO, JOD_PMCOD, PM_NM, JOD_QTY, JOD_RATE, JOD_TOT, JOD_PMID, JOD_STID, JOD_PURITY from joboutwarddet left join promas on jod_pmcod = pm_cod " &
            "where jod_vn = @vn and jod_brcod = @br order by jod_sno", "vn", DVn, "br", Trim(Brcod))
        Return GetDataSet(sCons, "select JOH_VN, JOH_BRCOD, JOH_DT, JOH_SUCOD, JOH_TOT, JOH_FLG, AC_NM as SU_NM from joboutwardhead left join acmas on joh_sucod = ac_cod " &
            "where joh_vn = @vn and joh_brcod = @br", "vn", DVn, "br", Trim(Brcod))
    End Function

    ''' <summary>
    ''' Takes the lines of the saved job outward (Trhvn of branch Trhbc in Ts; EDBILLNO, when
    ''' editing, is the number it was saved under before) out of the job stock, in place of what an
    ''' earlier update of it took out. Answers the outward number, which JOBOUTWARD shows and
    ''' prints, or "Error" and the message.
    ''' </summary>
    Public Function fsUpdateJOBOUTWARD(ByVal Ts As String, ByVal EDBILLNO As String, ByVal sCons As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String,
                                       ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim X As New XmlData(Ts)
            Dim Br As String = X.Text("Trhbc")
            Dim Vn As Double = X.Num("Trhvn")
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Old As Double
                    If Double.TryParse(Trim(EDBILLNO), Old) Then Run(Cn, "delete from jobstomas where st_typ = 'JO' and st_vn = @vn and st_brcod = @br", "vn", Old, "br", Br)
                    Run(Cn, "delete from jobstomas where st_typ = 'JO' and st_vn = @vn and st_brcod = @br", "vn", Vn, "br", Br)
                    If Run(Cn, "update joboutwardhead set joh_flg = 'U', joh_usr = @usr where joh_vn = @vn and joh_brcod = @br", "usr", Trim(Usr), "vn", Vn, "br", Br) = 0 Then
                        Return "Error job outward " & CStr(Vn) & " not found"
                    End If
                    Run(Cn, "insert into jobstomas (st_cod, st_pmid, st_brcod, st_dt, st_vn, st_typ, st_sucod, st_qty, st_prt, st_purity) " &
                        "select jod_pmcod, jod_pmid, jod_brcod, coalesce(joh_dt, @dt), jod_vn, 'JO', coalesce(s.st_sucod, joh_sucod), -jod_qty, jod_rate, jod_purity " &
                        "from joboutwarddet join joboutwardhead on jod_hid = joh_id left join jobstomas s on s.st_id = jod_stid where jod_vn = @vn and jod_brcod = @br",
                        "dt", JobDate(Dt), "vn", Vn, "br", Br)
                    Tr.Commit()
                End Using
            End Using
            Return CStr(Vn)
        Catch ex As Exception
            Return "Error " & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' The job stock of party Sucod in product code at the branch, row by row (each job inward or
    ''' production row, ST_ID), with what is left of it after the updated job outwards and
    ''' productions taken from it: ST_VN, ST_DT, ST_QTY, ST_RN (the inward's reference), ST_BDT.
    ''' Rows with nothing left are not shown, unless it is row id.
    ''' </summary>
    Public Function fvGetStockforProduction(ByVal sCons As String, ByVal code As String, ByVal Sucod As String, ByVal id As Double, ByVal brcod As String,
                                            ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select * from (select s.ST_VN, s.ST_DT, s.st_qty - coalesce((select sum(jod_qty) from joboutwarddet join joboutwardhead on jod_hid = joh_id " &
            "where jod_stid = s.st_id and joh_flg = 'U'), 0) - coalesce((select sum(jpd_qty) from jobproductiondet join jobproductionhead on jpd_hid = jph_id " &
            "where jpd_stid = s.st_id and jph_flg = 'U'), 0) as ST_QTY, jh_rn as ST_RN, jh_bdt as ST_BDT, s.ST_ID from jobstomas s " &
            "left join jobinwardhead on s.st_typ = 'JI' and jh_vn = s.st_vn and jh_brcod = s.st_brcod " &
            "where s.st_cod = @cod and s.st_sucod = @su and s.st_brcod = @br and s.st_typ in ('JI', 'JP')) x where ST_QTY > 0 or ST_ID = @id order by ST_DT, ST_ID",
            "cod", Trim(code), "su", Trim(Sucod), "br", Trim(brcod), "id", CLng(id))
    End Function

    ''' <summary>The job outward Billno of the branch for its print: the party, each line with its product, the branch.</summary>
    Public Function fvRptJOBOUTWARD(ByVal sConnStr As String, ByVal Billno As String, ByVal BRCOD As String) As DataSet
        Dim Vn As Double
        Double.TryParse(Trim(Billno), Vn)
        Return GetDataSet(sConnStr, "select BR_NM, JOH_VN, JOH_DT, JOH_SUCOD, AC_NM, JOD_SNO, JOD_PMCOD, PM_NM, JOD_QTY, JOD_RATE, JOD_TOT, JOD_PURITY, JOH_TOT " &
            "from joboutwardhead join joboutwarddet on jod_hid = joh_id left join acmas on joh_sucod = ac_cod left join promas on jod_pmcod = pm_cod " &
            "left join brmas on br_cod = joh_brcod where joh_vn = @vn and joh_brcod = @br order by jod_sno", "vn", Vn, "br", Trim(BRCOD))
    End Function

    ' ---- job production ----

    ''' <summary>The next job production number of the branch.</summary>
    Public Function fDGetTJPRODUCTIONVou(ByVal sCons As String, ByVal BRCOD As String, ByVal wusr As String, ByVal wpwd As String) As Double
        Using Cn As NpgsqlConnection = Connect(sCons)
            Return NextJobVou(Cn, "jobproductionhead", "jph", BRCOD)
        End Using
    End Function

    ''' <summary>Saves the job production of Ts (ClassGRct) making the JPD_* lines of Orddet out of the From product Pmcod (Pmid), replacing one of that number; answers its number, 0 when nothing was saved.</summary>
    Public Function fbAddTjobPRODUCION(ByVal Ts As String, ByVal sCons As String, ByVal Pmcod As String, ByVal Pmid As Double, ByVal Orddet As String,
                                       ByVal wusr As String, ByVal wpwd As String) As Double
        Try
            Dim X As New XmlData(Ts)
            Dim Br As String = X.Text("Trhbc")
            Dim Vn As Double = X.Num("Trhvn")
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    If Vn <= 0 Then Vn = NextJobVou(Cn, "jobproductionhead", "jph", Br)
                    Run(Cn, "delete from jobproductiondet where jpd_vn = @vn and jpd_brcod = @br", "vn", Vn, "br", Br)
                    Run(Cn, "delete from jobproductionhead where jph_vn = @vn and jph_brcod = @br", "vn", Vn, "br", Br)
                    Dim Hid As Object = Scalar(Cn, "insert into jobproductionhead (jph_vn, jph_brcod, jph_dt, jph_sucod, jph_pmcod, jph_pmid, jph_tot) " &
                        "values (@vn, @br, @dt, @su, @pmcod, @pmid, @tot) returning jph_id",
                        "vn", Vn, "br", Br, "dt", JobDate(Left(X.Text("Trhbilldt"), 10)), "su", X.Text("Trhsucod"), "pmcod", Trim(Pmcod), "pmid", Pmid, "tot", X.Num("TrhTot"))
                    For Each D As XmlData In TableRows(Orddet)
                        Run(Cn, "insert into jobproductiondet (jpd_hid, jpd_vn, jpd_brcod, jpd_sno, jpd_pmcod, jpd_pmid, jpd_qty, jpd_rate, jpd_tot, jpd_aqty, jpd_stid, jpd_purity) " &
                            "values (@hid, @vn, @br, @sno, @pc, @pmid, @qty, @rate, @tot, @aqty, @stid, @purity)",
                            "hid", Hid, "vn", Vn, "br", Br, "sno", D.Int("JPD_SNO"), "pc", D.Text("JPD_PMCOD"), "pmid", D.Num("JPD_PMID"), "qty", D.Num("JPD_QTY"),
                            "rate", D.Num("JPD_RATE"), "tot", D.Num("JPD_TOT"), "aqty", D.Num("JPD_AQTY"), "stid", D.Num("JPD_STID"), "purity", D.Num("JPD_PURITY"))
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return Vn
        Catch ex As Exception
            Console.Error.WriteLine("fbAddTjobPRODUCION: " & ex.Message)
            Return 0
        End Try
    End Function

    ''' <summary>The job production of that number and branch (JPH_*, SU_NM and the product's PM_NM), its lines (JPD_* with PM_NM) in RsDet.</summary>
    Public Function fvGetTjobPRODUCTION(ByVal sCons As String, ByVal DVn As Double, ByVal Brcod As String, ByRef RsDet As DataSet, ByVal wusr As String, ByVal wpwd As String) As DataSet
        RsDet = GetDataSet(sCons, "select JPD_SNO, JPD_PMCOD, PM_NM, JPD_QTY, JPD_RATE, JPD_TOT, JPD_PMID, JPD_AQTY, JPD_STID, JPD_PURITY from jobproductiondet " &
            "left join promas on jpd_pmcod = pm_cod where jpd_vn = @vn and jpd_brcod = @br order by jpd_sno", "vn", DVn, "br", Trim(Brcod))
        Return GetDataSet(sCons, "select JPH_VN, JPH_BRCOD, JPH_DT, JPH_SUCOD, JPH_PMCOD, JPH_PMID, JPH_TOT, JPH_FLG, AC_NM as SU_NM, PM_nm from jobproductionhead " &
            "left join acmas on jph_sucod = ac_cod left join promas on jph_pmcod = pm_cod where jph_vn = @vn and jph_brcod = @br", "vn", DVn, "br", Trim(Brcod))
    End Function

    ''' <summary>
    ''' Moves the saved job production (Trhvn of branch Trhbc in Ts) in the job stock, in place of
    ''' what an earlier update of it moved: for each line, its quantity (JPD_QTY) of the From
    ''' product PMCOD (PMID) goes out of the party's job stock row JPD_STID, and the line's product
    ''' comes in with its quantity and added quantity (JPD_QTY + JPD_AQTY). Answers the message, its
    ''' voucher number from the 27th character (JOBCONVERSION shows that part).
    ''' </summary>
    Public Function fsUpdateJOBPRODUCTION(ByVal Ts As String, ByVal sCons As String, ByVal PMCOD As String, ByVal PMID As Double, ByVal Usr As String, ByVal Decpos As Integer,
                                          ByVal Dt As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim X As New XmlData(Ts)
            Dim Br As String = X.Text("Trhbc")
            Dim Vn As Double = X.Num("Trhvn")
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    If Run(Cn, "update jobproductionhead set jph_flg = 'U', jph_usr = @usr where jph_vn = @vn and jph_brcod = @br", "usr", Trim(Usr), "vn", Vn, "br", Br) = 0 Then
                        Return "Job production not found".PadRight(26) & CStr(Vn)
                    End If
                    Run(Cn, "delete from jobstomas where st_typ = 'JP' and st_vn = @vn and st_brcod = @br", "vn", Vn, "br", Br)
                    Run(Cn, "insert into jobstomas (st_cod, st_pmid, st_brcod, st_dt, st_vn, st_typ, st_sucod, st_qty, st_prt, st_purity) " &
                        "select @pmcod, @pmid, jpd_brcod, coalesce(jph_dt, @dt), jpd_vn, 'JP', coalesce(s.st_sucod, jph_sucod), -jpd_qty, s.st_prt, s.st_purity " &
                        "from jobproductiondet join jobproductionhead on jpd_hid = jph_id left join jobstomas s on s.st_id = jpd_stid where jpd_vn = @vn and jpd_brcod = @br",
                        "pmcod", Trim(PMCOD), "pmid", PMID, "dt", JobDate(Dt), "vn", Vn, "br", Br)
                    Run(Cn, "insert into jobstomas (st_cod, st_pmid, st_brcod, st_dt, st_vn, st_typ, st_sucod, st_qty, st_prt, st_purity) " &
                        "select jpd_pmcod, jpd_pmid, jpd_brcod, coalesce(jph_dt, @dt), jpd_vn, 'JP', coalesce(s.st_sucod, jph_sucod), coalesce(jpd_qty, 0) + coalesce(jpd_aqty, 0), " &
                        "jpd_rate, jpd_purity from jobproductiondet join jobproductionhead on jpd_hid = jph_id left join jobstomas s on s.st_id = jpd_stid " &
                        "where jpd_vn = @vn and jpd_brcod = @br", "dt", JobDate(Dt), "vn", Vn, "br", Br)
                    Tr.Commit()
                End Using
            End Using
            Return "Job production updated".PadRight(26) & CStr(Vn)
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ' ---- rentals ----

    ''' <summary>Writes the rental order of Xs1 (ClassRental) and its lines (Orddet, CRD_* columns) as rental Rhid (0: a new one); answers its id.</summary>
    Private Function SaveRental(ByVal Cn As NpgsqlConnection, ByVal Xs1 As String, ByVal Orddet As String, ByVal Brcod As String, ByVal Rhid As Double,
                                ByVal Rhno As String, ByVal Locid As Double, ByVal Returned As Boolean) As Object
        Dim X As New XmlData(Xs1)
        Dim Id As Object = Nothing
        If Rhid > 0 Then Id = Scalar(Cn, "select rh_id from rentsalhead where rh_id = @id", "id", CLng(Rhid))
        If Id Is Nothing Then Id = Scalar(Cn, "select rh_id from rentsalhead where rh_no = @no and rh_brcod = @br", "no", Trim(Rhno), "br", Trim(Brcod))
        Dim Pars() As Object = {"br", Trim(Brcod), "brid", X.Num("CRH_BRID"), "no", Trim(Rhno), "dt", JobDate(X.Text("CRH_DT")), "name", X.Text("CRH_NAME"),
            "ad1", X.Text("CRH_AD1"), "ad2", X.Text("CRH_AD2"), "ad3", X.Text("CRH_AD3"), "mob", X.Text("CRH_MOB"), "adv", X.Num("CRH_ADV"), "typ", X.Int("CRH_TYP"),
            "dur", X.Int("CRH_DURATION"), "loc", Locid, "accod", X.Text("CRH_ACCOD"), "acid", X.Num("CRH_ACID"), "tot", X.Num("CRH_TOT"), "tax", X.Num("CRH_TAXAMT")}
        If Id Is Nothing Then
            Dim Vn As Object = Scalar(Cn, "select coalesce(max(rh_vn), 0) + 1 from rentsalhead where rh_brcod = @br", "br", Trim(Brcod))
            Id = Scalar(Cn, "insert into rentsalhead (rh_brcod, rh_brid, rh_vn, rh_no, rh_dt, rh_name, rh_ad1, rh_ad2, rh_ad3, rh_mob, rh_flg, rh_adv, rh_typ, rh_duration, " &
                "rh_locid, rh_accod, rh_acid, rh_tot, rh_taxamt) values (@br, @brid, " & CStr(Vn) & ", @no, @dt, @name, @ad1, @ad2, @ad3, @mob, 0, @adv, @typ, @dur, " &
                "@loc, @accod, @acid, @tot, @tax) returning rh_id", Pars)
        Else
            Run(Cn, "update rentsalhead set rh_name = @name, rh_ad1 = @ad1, rh_ad2 = @ad2, rh_ad3 = @ad3, rh_mob = @mob, rh_adv = @adv, rh_typ = @typ, " &
                "rh_duration = @dur, rh_locid = @loc, rh_accod = @accod, rh_acid = @acid, rh_tot = @tot, rh_taxamt = @tax" &
                If(Returned, "", ", rh_dt = @dt") & " where rh_id = " & CStr(CLng(Id)), Pars)
        End If
        Run(Cn, "delete from rentsaldet where rd_hid = @id", "id", CLng(Id))
        For Each D As XmlData In TableRows(Orddet)
            Run(Cn, "insert into rentsaldet (rd_hid, rd_brcod, rd_sno, rd_pmcod, rd_pmid, rd_qty, rd_bun, rd_rate, rd_tax, rd_tot, rd_stid, rd_inv, rd_taxamt, rd_des, rd_ocod) " &
                "values (@id, @br, @sno, @pc, @pmid, @qty, @bun, @rate, @tax, @tot, @stid, @inv, @taxamt, @des, @ocod)",
                "id", CLng(Id), "br", Trim(Brcod), "sno", D.Int("CRD_SNO"), "pc", D.Text("CRD_PMCOD"), "pmid", D.Num("CRD_PMID"), "qty", D.Num("CRD_QTY"),
                "bun", D.Num("CRD_BUN"), "rate", D.Num("CRD_RATE"), "tax", D.Num("CRD_TAX"), "tot", D.Num("CRD_TOT"), "stid", D.Num("CRD_STID"),
                "inv", D.Int("CRD_INV"), "taxamt", D.Num("CRD_TAXAMT"), "des", D.Text("CRD_DES"), "ocod", D.Text("CRD_OCOD"))
        Next
        Return Id
    End Function

    ''' <summary>Saves the rental issue Rhno of the branch (a new one, or the one being edited); answers its number, or the error.</summary>
    Public Function Add_Rental(ByVal Xs1 As String, ByVal xs2 As String, ByVal Brcod As String, ByVal Rhid As Double, ByVal Rhno As String, ByVal Rhvn As Double,
                               ByVal Locid As Double, ByVal Editdata As Integer, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String) As String
        Try
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    SaveRental(Cn, Xs1, xs2, Brcod, If(Editdata = 0, 0, Rhid), Rhno, Locid, False)
                    Tr.Commit()
                End Using
            End Using
            Return Trim(Rhno)
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>Saves the return of rental Rhno with the returned lines and closes it (RH_FLG 1, returned now); answers the bill number, the rental's number.</summary>
    Public Function UPD_Rental(ByVal Xs1 As String, ByVal xs2 As String, ByVal Brcod As String, ByVal Rhid As Double, ByVal Rhno As String, ByVal Rhvn As Double,
                               ByVal Locid As Double, ByVal Editdata As Integer, ByVal Wsname As String, ByVal Wpwd As String, ByVal sCons As String) As String
        Using Cn As NpgsqlConnection = Connect(sCons)
            Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                Dim Id As Object = SaveRental(Cn, Xs1, xs2, Brcod, Rhid, Rhno, Locid, True)
                Run(Cn, "update rentsalhead set rh_flg = 1, rh_rdt = localtimestamp(0), rh_billno = rh_no where rh_id = @id", "id", CLng(Id))
                Tr.Commit()
            End Using
        End Using
        Return Trim(Rhno)
    End Function

    ''' <summary>The rental of that number and branch, its columns under the CRH_ names ClassRentalFn reads, with the location's code and name.</summary>
    Public Function fvGetRenthead(ByVal sC As String, ByVal No As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(sC, "select rh_id as crh_id, rh_brcod as crh_brcod, rh_brid as crh_brid, rh_vn as crh_vn, rh_no as crh_no, rh_dt as crh_dt, rh_name as crh_name, " &
            "rh_ad1 as crh_ad1, rh_ad2 as crh_ad2, rh_ad3 as crh_ad3, rh_mob as crh_mob, rh_flg as crh_flg, rh_adv as crh_adv, rh_typ as crh_typ, " &
            "rh_duration as crh_duration, rh_rdt as crh_rdt, rh_locid as crh_locid, l_des as crh_locnm, l_no as crh_loccod, rh_accod as crh_accod, " &
            "rh_acid as crh_acid, rh_tot as crh_tot, rh_taxamt as crh_taxamt, rh_billno as crh_billno " &
            "from rentsalhead left join location on rh_locid = l_id where rh_no = @no and rh_brcod = @br", "no", Trim(No), "br", Trim(Brcod))
    End Function

    ''' <summary>The lines of rental Id (RD_* with the product's PM_NM, PM_UOM, PM_UN).</summary>
    Public Function fvGetRentdet(ByVal sC As String, ByVal Id As Double, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(sC, "select RD_SNO, RD_PMCOD, PM_NM, RD_QTY, PM_UOM, PM_UN, RD_RATE, RD_TOT, RD_STID, RD_PMID from rentsaldet left join promas on rd_pmcod = pm_cod " &
            "where rd_hid = @id order by rd_sno", "id", CLng(Id))
    End Function

    ''' <summary>The branch's rentals not yet returned.</summary>
    Public Function GetPENDINGRENTAL(ByVal TS As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(TS, "select RH_NO, RH_DT, RH_MOB, RH_NAME, RH_AD1, RH_AD2, RH_AD3, Rh_brcod, Rh_brid, Rh_id, Rh_vn from rentsalhead " &
            "where coalesce(rh_flg, 0) = 0 and (@br = '' or rh_brcod = @br) order by rh_dt, rh_id", "br", Trim(Brcod))
    End Function

    ''' <summary>Rental No of the branch for its prints: the order with its location and branch, and each line with its product.</summary>
    Private Function RentalPrint(ByVal sC As String, ByVal No As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(sC, "select BR_NM, RH_NO, RH_DT, RH_NAME, RH_AD1, RH_AD2, RH_AD3, RH_MOB, L_NO, L_DES, RH_ADV, RH_DURATION, RH_RDT, RH_BILLNO, RH_TOT, RH_TAXAMT, " &
            "RD_SNO, RD_PMCOD, PM_NM, RD_QTY, RD_RATE, RD_TAX, RD_TAXAMT, RD_TOT from rentsalhead join rentsaldet on rd_hid = rh_id left join promas on rd_pmcod = pm_cod " &
            "left join location on rh_locid = l_id left join brmas on br_cod = rh_brcod where rh_no = @no and rh_brcod = @br order by rd_sno", "no", Trim(No), "br", Trim(Brcod))
    End Function

    ''' <summary>The rental issue's print (RentIssue).</summary>
    Public Function fvGetRPT_RENTISSUE(ByVal sC As String, ByVal No As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return RentalPrint(sC, No, Brcod)
    End Function

    ''' <summary>The rental bill's print (RentReturn): the returned rental, billed under its number.</summary>
    Public Function RPT_RENTBILL(ByVal sC As String, ByVal No As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return RentalPrint(sC, No, Brcod)
    End Function

    ''' <summary>The documents listed for rental Code: the four columns the rental screens' document grid counts on
    ''' (DT_SLNO, DT_DES, DT_DT, DT_FILENAME; its picked path and name follow at 4 and 5, View and Browse at 6 and 7).</summary>
    Public Function fvGetRentDocuTrn(ByVal Code As String, ByVal TS As String) As DataSet
        Return GetDataSet(TS, "select DT_SLNO, DT_DES, DT_DT, DT_FILENAME from rentdocutrn where dt_rhno = @code order by dt_slno", "code", Trim(Code))
    End Function

    ''' <summary>Replaces rental Code's (id Id) document list with the rows of the grid's table that have a name.</summary>
    Public Function fbAddRentDocuTrn(ByVal Xs As String, ByVal Code As String, ByVal Id As Double, ByVal Ts As String) As Boolean
        Try
            Using Cn As NpgsqlConnection = Connect(Ts)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Run(Cn, "delete from rentdocutrn where dt_rhno = @code", "code", Trim(Code))
                    For Each X As XmlData In TableRows(Xs)
                        If X.Text("DT_DES") = "" Then Continue For
                        Run(Cn, "insert into rentdocutrn (dt_rhno, dt_rhid, dt_slno, dt_des, dt_dt, dt_edt, dt_filename) values (@code, @id, @slno, @des, @dt, @edt, @file)",
                            "code", Trim(Code), "id", Id, "slno", X.Int("DT_SLNO"), "des", X.Text("DT_DES"), "dt", JobDate(Left(X.Text("DT_DT"), 10)),
                            "edt", JobDate(Left(X.Text("DT_EDT"), 10)), "file", X.Text("DT_FILENAME"))
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAddRentDocuTrn: " & ex.Message)
            Return False
        End Try
    End Function

    ' ---- job billing ----

    ''' <summary>
    ''' Bills the jobs of the TRD_* lines of Orddet (TRD_JOBID: the job, TRD_SHID: its issue) as
    ''' UPD_JOBILLING does: Billtype 0 numbers the bill on BR_BILLNO (BR_EXPORT for export, Ftyp 2),
    ''' 1 on BR_TFRNO, else BR_DCNO, with the branch's prefix; SALHEAD/SALDET (type Billtype + 1)
    ''' take each line, and each job's issue lines (DCSALDET) as lines '55' of no value, releasing
    ''' their ST_DCQTY; the job is marked billed and its issue converted. A sales bill (0) also
    ''' gets its payments, add/less and ledger posting. Answers the bill number, or Error and the message.
    ''' </summary>
    Public Function fsUpdateJOBBill(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal acpro As String,
                                    ByVal acebasepro As String, ByVal Incl As Integer, ByVal Orddet As String, ByVal Paydet As String, ByVal Offerdet As String,
                                    ByVal AddlessDet As String, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim B As New XmlData(Ts)
            Dim Btyp As Integer = B.Int("Billtype")
            Dim Ftyp As Integer = B.Int("Ftyp")
            Dim Odis As Double = B.Num("Odis")
            Dim Br As String = B.Text("Brcod")
            Dim Bdt As Object = JobDate(DT)
            Dim Counter As String = If(Btyp = 0, If(Ftyp = 2, "br_export", "br_billno"), If(Btyp = 1, "br_tfrno", "br_dcno"))
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Brid As Object = Scalar(Cn, "select br_id from brmas where br_cod = @br", "br", Br)
                    If Brid Is Nothing Then Return "Error Branch " & Br & " not found"
                    Dim Billno As String = CStr(Scalar(Cn, "update brmas set " & Counter & " = coalesce(" & Counter & ", 0) + 1 where br_cod = @br " &
                        "returning trim(coalesce(br_prefix, '')) || (" & Counter & ")::bigint::text", "br", Br))
                    Dim Salid As Long = CLng(Scalar(Cn, "insert into salhead (sh_tc, sh_no, sh_dt, sh_amt, sh_disamt, sh_tax, sh_coi, sh_flg, sh_typ, sh_cashrcvd, sh_usr, sh_brcod, " &
                        "sh_cucod, sh_baltopay, sh_cramt, sh_srno, sh_sramt, sh_name, sh_rc, sh_ratetyp, sh_ship1, sh_ship2, sh_ship3, sh_ship4, sh_cess, sh_cess2, sh_offerdis, " &
                        "sh_ordno, sh_orddt, sh_ohid, sh_cuid, sh_brid, sh_add, sh_disper, sh_mobile, sh_rem, sh_jobid) values ('50', @no, @dt, @amt, @dis, @tax, @coi, '', @typ, " &
                        "@cash, @usr, @br, @cu, @bal, @cramt, @srno, @sramt, @name, @rc, @ratetyp, @s1, @s2, @s3, @s4, @cess, @cess2, @offerdis, @ordno, @orddt, @ohid, " &
                        "(select ac_id from acmas where ac_cod = @cu), @brid, @add, @odis, @mob, @rem, 1) returning sh_id",
                        "no", Billno, "dt", Bdt, "amt", B.Num("Tot"), "dis", B.Num("Tdisamt"), "tax", B.Num("Taxamt"), "coi", B.Num("Coiamt"), "typ", Btyp + 1,
                        "cash", B.Num("CashPaid"), "usr", Trim(Usr), "br", Br, "cu", B.Text("Crcode"), "bal", B.Num("Balancetopay"), "cramt", B.Num("Cramt"), "srno", B.Text("Srno"),
                        "sramt", B.Num("Sramt"), "name", B.Text("Cuname"), "rc", B.Text("Rc"), "ratetyp", B.Int("RateType"), "s1", B.Text("Ship1"), "s2", B.Text("Ship2"),
                        "s3", B.Text("Ship3"), "s4", B.Text("Ship4"), "cess", B.Num("Cess"), "cess2", B.Num("Cess2"), "offerdis", B.Num("Offerdis"), "ordno", B.Text("Orderno"),
                        "orddt", JobDate(B.Text("Orderdate")), "ohid", CLng(B.Num("Ohid")), "brid", Brid, "add", B.Num("Addless"), "odis", Odis, "mob", B.Text("MobileNo"), "rem", B.Text("Remark")))
                    Dim Post As New Dictionary(Of String, Double)(StringComparer.OrdinalIgnoreCase)
                    Dim Sl As Integer = 0
                    For Each L As XmlData In TableRows(Orddet)
                        Dim Pm As DataTable = Fill(Cn, "select pm_id, pm_cod, coalesce(nullif(pm_un, 0), 1) as pm_un, pm_srt, pm_crt, pm_wrt, pm_hsn, coalesce(pm_saaccod, '') as pm_saaccod " &
                            "from promas where pm_id = @id", "", New Object() {"id", CLng(L.Num("TRD_PMID"))}).Tables(0)
                        Dim Bun As Double = If(L.Num("TRD_BUN") = 0, 1, L.Num("TRD_BUN"))
                        If Pm.Rows.Count = 0 OrElse L.Num("TRD_QTY") + L.Num("TRD_FRQ") = 0 Then Continue For
                        Dim P As DataRow = Pm.Rows(0)
                        Dim Pmun As Double = CDbl(P("pm_un"))
                        Dim Qty As Double = L.Num("TRD_QTY") * Bun
                        Dim Tax As Double = L.Num("TRD_TAX")
                        Dim Srate As Double = L.Num("TRD_SRT") / Bun * Pmun
                        If Btyp = 0 AndAlso Incl = 1 Then Srate = Math.Round(Srate / (100 + Tax) * 100, 2)
                        Dim Totval As Double = Math.Round(Srate * Qty / Pmun, Decpos)
                        Dim Idis As Double = Math.Round(Totval * (L.Num("TRD_DIS") + Odis) / 100, Decpos)
                        Dim Itax As Double = Math.Round((Totval - Idis) * Tax / 100, Decpos)
                        Dim Cess As Double = Math.Round((Totval - Idis) * L.Num("TRD_CESS") / 100, Decpos)
                        Dim Cess2 As Double = Math.Round(L.Num("TRD_CESS2") * Qty, Decpos)
                        Dim Sgst As Double = Math.Round(Itax / 2, Decpos), Cgst As Double = Math.Round(Itax / 2, Decpos), Igst As Double = 0
                        Itax = Sgst + Cgst
                        If Ftyp = 2 Then Itax = 0 : Cess = 0 : Cess2 = 0 : Sgst = 0 : Cgst = 0
                        If Ftyp <> 0 Then Sgst = 0 : Cgst = 0 : Igst = Itax
                        Dim JobId As Long = CLng(L.Num("TRD_JOBID"))
                        Sl += 1
                        Run(Cn, "insert into saldet (sd_brcod, sd_tc, sd_no, sd_dt, sd_pc, sd_pn, sd_typ, sd_shid, sd_stid, sd_qty, sd_srt, sd_mrp, sd_amt, sd_disper, sd_disamt, " &
                            "sd_stper, sd_taxamt, sd_lcost, sd_un, sd_slno, sd_des, sd_uom, sd_frq, sd_retrate, sd_crt, sd_wrt, sd_hsn, sd_sgstamt, sd_cgstamt, sd_igstamt, sd_cess, " &
                            "sd_cess2, sd_cessamt, sd_cessamt2, sd_odis, sd_bun, sd_brid, sd_pmid, sd_dcsdid, sd_jobid) values (@br, '50', @no, @dt, @pc, @pn, @typ, @shid, 0, @qty, " &
                            "@srt, @mrp, @amt, @disper, @disamt, @stper, @tax, @lcost, @un, @sl, @des, @uom, @frq, @ret, @crt, @wrt, @hsn, @sgst, @cgst, @igst, @cess, @cess2, " &
                            "@cessamt, @cessamt2, @odis, @bun, @brid, @pmid, @sdid, @jobid)",
                            "br", Br, "no", Billno, "dt", Bdt, "pc", L.Text("TRD_PC"), "pn", L.Text("TRD_NM"), "typ", Btyp + 1, "shid", Salid, "qty", Qty, "srt", Srate,
                            "mrp", L.Num("TRD_MRP"), "amt", Totval, "disper", L.Num("TRD_DIS"), "disamt", Idis, "stper", Tax, "tax", Itax, "lcost", L.Num("TRD_NRT"), "un", Pmun,
                            "sl", Sl, "des", L.Text("TRD_DES"), "uom", L.Text("TRD_UOM"), "frq", L.Num("TRD_FRQ") * Bun, "ret", P("pm_srt"), "crt", P("pm_crt"), "wrt", P("pm_wrt"),
                            "hsn", P("pm_hsn"), "sgst", Sgst, "cgst", Cgst, "igst", Igst, "cess", L.Num("TRD_CESS"), "cess2", L.Num("TRD_CESS2"), "cessamt", Cess, "cessamt2", Cess2,
                            "odis", Odis, "bun", Bun, "brid", Brid, "pmid", P("pm_id"), "sdid", CLng(L.Num("TRD_SDID")), "jobid", JobId)
                        Run(Cn, "update stomas set st_dcqty = coalesce(st_dcqty, 0) - d.sd_qty from dcsaldet d where d.sd_jobid = @job and st_id = d.sd_stid and st_brcod = @br", "job", JobId, "br", Br)
                        Run(Cn, "insert into saldet (sd_brcod, sd_tc, sd_no, sd_dt, sd_pc, sd_pn, sd_typ, sd_shid, sd_stid, sd_qty, sd_srt, sd_mrp, sd_amt, sd_disper, sd_disamt, sd_stper, " &
                            "sd_taxamt, sd_lcost, sd_un, sd_slno, sd_bun, sd_brid, sd_pmid, sd_bn, sd_combopmid, sd_dcsdid, sd_uom, sd_jobid) select @br, '55', @no, @dt, sd_pc, pm_nm, " &
                            "@typ, @shid, sd_stid, sd_qty, sd_srt, 0, 0, 0, 0, 0, 0, sd_lcost, pm_un, @sl, sd_bun, @brid, pm_id, '', 0, sd_id, sd_uom, @job " &
                            "from dcsaldet join promas on sd_pmid = pm_id where sd_jobid = @job order by sd_id",
                            "br", Br, "no", Billno, "dt", Bdt, "typ", Btyp + 1, "shid", Salid, "sl", Sl, "brid", Brid, "job", JobId)
                        Run(Cn, "update jobmas set jm_billno = @no, jm_bdt = @dt, jm_flg = 'B' where jm_id = @job", "no", Billno, "dt", Bdt, "job", JobId)
                        If L.Num("TRD_SHID") <> 0 Then
                            Run(Cn, "update dcsalhead set sh_conflg = 1 where sh_id = @id", "id", CLng(L.Num("TRD_SHID")))
                            Run(Cn, "update dcsaldet set sd_conflg = 1 where sd_shid = @id", "id", CLng(L.Num("TRD_SHID")))
                        End If
                        Dim Acc As String = CStr(P("pm_saaccod"))
                        If Not Post.ContainsKey(Acc) Then Post(Acc) = 0
                        Post(Acc) += Totval - Idis + Itax
                    Next
                    If Sl = 0 Then Return "Error No items"
                    If Btyp = 0 Then SalesPost(Cn, B, Salid, Billno, Br, CLng(Brid), CDate(Bdt), Trim(Usr), Paydet, AddlessDet, Post)
                    Tr.Commit()
                    Return Billno
                End Using
            End Using
        Catch ex As Exception
            Return "Error " & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' The job bill Billno (type Typ) of the branch for its print, as RPT_JOBBILL gives it: its
    ''' head and billed lines with each line's job, the party and the branch; then the issue
    ''' lines of the jobs billed under that number, in packs.
    ''' </summary>
    Public Function fvRptJOBbill(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Dim Ds As DataSet = GetDataSet(sConnStr, "select BR_NM, BR_GSTN, SH_NO, SH_DT, SH_CUCOD, SH_NAME, AC_NM, AC_PL, SH_RC, RM_NM, SH_AMT, SH_DISAMT, SH_TAX, SH_COI, " &
            "coalesce(sh_amt, 0) - coalesce(sh_disamt, 0) + coalesce(sh_tax, 0) + coalesce(sh_coi, 0) as SH_NET, SD_SLNO, JM_NO, JM_DT, JM_LPO, SD_PC, PM_BARCODE, SD_PN, " &
            "SD_QTY / coalesce(nullif(SD_BUN, 0), 1) as SD_QTY, SD_SRT, SD_AMT, SD_DISAMT, SD_STPER, SD_TAXAMT, SD_HSN from salhead join brmas on br_id = sh_brid " &
            "join saldet on sd_shid = sh_id join jobmas on sd_jobid = jm_id join promas on sd_pmid = pm_id left join repmas on sh_rc = rm_cod left join acmas on sh_cuid = ac_id " &
            "where sh_no = @no and sh_typ = @typ and sh_tc = '50' and sd_tc = '50' and sh_brcod = @br order by sd_slno",
            "no", Trim(Billno), "typ", Typ, "br", Trim(Brcod))
        Dim Iss As DataSet = GetDataSet(sConnStr, "select JM_NO, JM_DT, JM_ID, JM_DES, JM_BILLNO, JM_BDT, AC_NM, JM_QTY, SD_PC, PM_BARCODE, SD_PN, SD_UOM, " &
            "SD_QTY / coalesce(nullif(SD_BUN, 0), 1) as SD_QTY, SD_BUN as PACK from jobmas join acmas on jm_acid = ac_id join dcsaldet on jm_id = sd_jobid " &
            "join promas on sd_pmid = pm_id where jm_billno = @no and jm_brcod = @br order by jm_dt, jm_no, jm_id, sd_id", "no", Trim(Billno), "br", Trim(Brcod))
        Dim T As DataTable = Iss.Tables(0)
        Iss.Tables.Remove(T)
        T.TableName = "Table1"
        Ds.Tables.Add(T)
        Return Ds
    End Function

    ' ---- delivery entry ----

    ''' <summary>
    ''' The sales bills of the branch dated dtf to dtt (yyyy-MM-dd) for Delivery Entry, with who
    ''' delivered them (DM_NM, SH_DMCOD) and when (SH_DISPDT): Opt 1 those not yet delivered, 2
    ''' those delivered, 0 all.
    ''' </summary>
    Public Function fvGetDispDet(ByVal sCons As String, ByVal dtf As String, ByVal dtt As String, ByVal brcod As String, ByVal Opt As Integer,
                                 ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select SH_DT, SH_NO, coalesce(nullif(sh_name, ''), ac_nm) as SH_NAME, " &
            "coalesce(sh_amt, 0) - coalesce(sh_disamt, 0) + coalesce(sh_tax, 0) + coalesce(sh_cess, 0) + coalesce(sh_coi, 0) as SH_TOT, SH_ID, DM_NM, SH_DMCOD, SH_DISPDT " &
            "from salhead left join acmas on sh_cuid = ac_id left join delmas on sh_dmid = dm_id " &
            "where sh_brcod = @br and sh_dt >= @dtf::date and sh_dt < @dtt::date + 1 and coalesce(sh_flg, '') <> 'C' " &
            "and (@opt = 0 or (@opt = 1) = (coalesce(sh_dmcod, '') = '')) order by sh_dt, sh_id",
            "br", Trim(brcod), "dtf", Trim(dtf), "dtt", Trim(dtt), "opt", Opt)
    End Function

    ''' <summary>The delivery men as Delivery Entry's Dispatched By box suggests them: "name|code".</summary>
    Public Function getDispData(ByVal S As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(S, "select dm_nm || '|' || dm_cod as dm from delmas order by dm_nm")
    End Function

    ''' <summary>Records that bill shid was delivered by Dmcod (Dmid), now; answers "1", or "0" when there is no such bill.</summary>
    Public Function UpdateDispdet(ByVal Scon As String, ByVal shid As Double, ByVal Dmcod As String, ByVal Dmid As Double, ByVal wusr As String, ByVal wpwd As String) As String
        Return If(Execute(Scon, "update salhead set sh_dmcod = @cod, sh_dmid = @dmid, sh_dispdt = localtimestamp(0) where sh_id = @id",
            "cod", Trim(Dmcod), "dmid", CLng(Dmid), "id", CLng(shid)) > 0, "1", "0")
    End Function

    ' ---- location issue and return ----

    ''' <summary>The highest location issue number of the branch (0 when none).</summary>
    Public Function fvGetLastlocissueVou(ByVal sCons As String, ByVal Brcod As String) As Double
        Using Cn As NpgsqlConnection = Connect(sCons)
            Return CDbl(Scalar(Cn, "select coalesce(max(lh_vn), 0)::float8 from locissuehead where lh_brcod = @br", "br", Trim(Brcod)))
        End Using
    End Function

    ''' <summary>
    ''' Saves location issue Vn of the branch (0, or a number already taken when not editing
    ''' (Edit 0): the next) to location Locno with rep Rc, dated Bdt, with the lines of Orddet
    ''' (Table rows LD_SNO, LD_PMCOD, LD_PMID, LD_QTY). One already updated is not changed. Answers its number, 0 when nothing was saved.
    ''' </summary>
    Public Function fbAddLOCISSUE(ByVal Vn As Double, ByVal sCons As String, ByVal Orddet As String, ByVal Locno As String, ByVal Rc As String, ByVal Bdt As String,
                                  ByVal Brcod As String, ByVal Edit As Integer, ByVal wusr As String, ByVal wpwd As String) As Double
        Try
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Br As String = Trim(Brcod)
                    Dim Old As Object = Scalar(Cn, "select lh_uflg from locissuehead where lh_vn = @vn and lh_brcod = @br", "vn", Vn, "br", Br)
                    If Vn <= 0 OrElse (Edit = 0 AndAlso Old IsNot Nothing) Then
                        Vn = CDbl(Scalar(Cn, "select (coalesce(max(lh_vn), 0) + 1)::float8 from locissuehead where lh_brcod = @br", "br", Br))
                    ElseIf Old IsNot Nothing AndAlso CInt(Old) <> 0 Then
                        Return 0
                    End If
                    Run(Cn, "delete from locissuedet where ld_hid in (select lh_id from locissuehead where lh_vn = @vn and lh_brcod = @br)", "vn", Vn, "br", Br)
                    Run(Cn, "delete from locissuehead where lh_vn = @vn and lh_brcod = @br", "vn", Vn, "br", Br)
                    Dim Hid As Object = Scalar(Cn, "insert into locissuehead (lh_vn, lh_brcod, lh_dt, lh_locno, lh_locid, lh_rc) select @vn, @br, @dt, @loc, " &
                        "(select l_id from location where l_no = @loc), @rc returning lh_id", "vn", Vn, "br", Br, "dt", JobDate(Bdt), "loc", Trim(Locno), "rc", Trim(Rc))
                    For Each D As XmlData In TableRows(Orddet)
                        If D.Text("LD_PMCOD") = "" OrElse D.Num("LD_QTY") = 0 Then Continue For
                        Run(Cn, "insert into locissuedet (ld_hid, ld_sno, ld_pmcod, ld_pmid, ld_qty) values (@hid, @sno, @pc, @pmid, @qty)",
                            "hid", Hid, "sno", D.Int("LD_SNO"), "pc", D.Text("LD_PMCOD"), "pmid", D.Num("LD_PMID"), "qty", D.Num("LD_QTY"))
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return Vn
        Catch ex As Exception
            Console.Error.WriteLine("fbAddLOCISSUE: " & ex.Message)
            Return 0
        End Try
    End Function

    ''' <summary>Location issue DVn of the branch (LH_* with the location's and the rep's names), its lines (LD_* with PM_NM) in RsDet.</summary>
    Public Function fvGetLOCISSUED(ByVal sCons As String, ByVal DVn As Double, ByVal BRCOD As String, ByRef RsDet As DataSet, ByVal wusr As String, ByVal wpwd As String) As DataSet
        RsDet = GetDataSet(sCons, "select LD_SNO, LD_PMCOD, PM_NM, LD_QTY, LD_PMID from locissuedet join locissuehead on ld_hid = lh_id left join promas on ld_pmcod = pm_cod " &
            "where lh_vn = @vn and lh_brcod = @br order by ld_sno", "vn", DVn, "br", Trim(BRCOD))
        Return GetDataSet(sCons, "select LH_VN, LH_BRCOD, LH_DT, LH_LOCNO, LH_LOCID, L_DES, LH_RC, RM_NM, LH_UFLG from locissuehead left join location on lh_locid = l_id " &
            "left join repmas on lh_rc = rm_cod where lh_vn = @vn and lh_brcod = @br", "vn", DVn, "br", Trim(BRCOD))
    End Function

    ''' <summary>
    ''' Updates saved location issue Vn of the branch: each line's quantity leaves the branch's own
    ''' stock (rows of no location, oldest first) and goes into a stock row of the location
    ''' (st_locid). Answers the message; nothing is moved when the stock is short.
    ''' </summary>
    Public Function fsUpdatelocissue(ByVal sCons As String, ByVal DT As String, ByVal brcod As String, ByVal Vn As Double, ByVal Usr As String,
                                     ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim Br As String = Trim(brcod)
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim H As DataTable = Fill(Cn, "select lh_id, lh_locid from locissuehead where lh_vn = @vn and lh_brcod = @br and coalesce(lh_uflg, 0) = 0", "",
                        New Object() {"vn", Vn, "br", Br}).Tables(0)
                    If H.Rows.Count = 0 Then Return "Location issue " & CStr(Vn) & " not found or already updated"
                    Dim Loc As Object = H.Rows(0)("lh_locid")
                    For Each L As DataRow In Fill(Cn, "select ld_pmcod, ld_qty from locissuedet where ld_hid = @id order by ld_sno", "", New Object() {"id", H.Rows(0)("lh_id")}).Tables(0).Rows
                        Dim Need As Double = CDbl(L("ld_qty"))
                        For Each S As DataRow In Fill(Cn, "select st_id, st_qty from stomas where st_cod = @pc and st_brcod = @br and coalesce(st_locid, 0) = 0 and st_qty > 0 order by st_dt, st_id",
                                "", New Object() {"pc", L("ld_pmcod"), "br", Br}).Tables(0).Rows
                            If Need <= 0 Then Exit For
                            Dim Q As Double = Math.Min(Need, CDbl(S("st_qty")))
                            Need -= Q
                            Run(Cn, "update stomas set st_qty = st_qty - @q where st_id = @id", "q", Q, "id", S("st_id"))
                            Run(Cn, "insert into stomas (st_cod, st_pmid, st_brcod, st_brid, st_qty, st_un, st_nrt, st_srt, st_mrp, st_dt, st_locid) " &
                                "select st_cod, st_pmid, st_brcod, st_brid, @q, st_un, st_nrt, st_srt, st_mrp, @dt, @loc from stomas where st_id = @id",
                                "q", Q, "dt", JobDate(DT), "loc", CInt(Loc), "id", S("st_id"))
                        Next
                        If Need > 0.0000001 Then
                            Tr.Rollback()
                            Return "Stock not available " & CStr(L("ld_pmcod"))
                        End If
                    Next
                    Run(Cn, "update locissuehead set lh_uflg = 1, lh_usr = @usr where lh_id = @id", "usr", Trim(Usr), "id", H.Rows(0)("lh_id"))
                    Tr.Commit()
                End Using
            End Using
            Return "Updated"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' What location Locid of the branch holds from its updated issues not yet returned, by
    ''' product: RCTQTY issued, STKQTY its stock rows still hold, SALEQTY the difference (sold from
    ''' there), with the issue's rep (RM_COD, RM_NM) and date (DT).
    ''' </summary>
    Public Function fvGetLOCRETURN(ByVal sCons As String, ByVal Locid As Double, ByVal sBrcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select RM_COD, RM_NM, DT, PM_COD, PM_NM, RCTQTY, RCTQTY - STKQTY as SALEQTY, STKQTY from (select max(lh_rc) as RM_COD, max(rm_nm) as RM_NM, " &
            "max(lh_dt) as DT, ld_pmcod as PM_COD, max(pm_nm) as PM_NM, sum(ld_qty) as RCTQTY, (select coalesce(sum(st_qty), 0) from stomas where st_cod = ld_pmcod " &
            "and st_brcod = @br and st_locid = @loc) as STKQTY from locissuehead join locissuedet on ld_hid = lh_id left join promas on ld_pmcod = pm_cod " &
            "left join repmas on lh_rc = rm_cod where lh_locid = @loc and lh_brcod = @br and lh_uflg = 1 group by ld_pmcod) x order by PM_COD",
            "loc", CLng(Locid), "br", Trim(sBrcod))
    End Function

    ''' <summary>
    ''' Closes the van of location Locid at the branch on Dt: what its stock rows still hold goes
    ''' back into the branch's own stock of each product, and its updated issues are marked returned.
    ''' Answers "OK", or the message.
    ''' </summary>
    Public Function fsUpdateVANBillALL(ByVal sCons As String, ByVal Dt As String, ByVal Brcod As String, ByVal Locid As Double, ByVal Acpupro As String,
                                       ByVal Acbasepro As String, ByVal decpos As Integer, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim Br As String = Trim(Brcod)
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    If Run(Cn, "update locissuehead set lh_uflg = 2, lh_rdt = @dt where lh_locid = @loc and lh_brcod = @br and lh_uflg = 1", "dt", JobDate(Dt), "loc", CLng(Locid), "br", Br) = 0 Then
                        Return "Nothing issued to this location"
                    End If
                    Run(Cn, "update stomas b set st_qty = b.st_qty + l.q from (select st_cod as pc, sum(st_qty) as q from stomas where st_brcod = @br and st_locid = @loc group by st_cod) l " &
                        "where b.st_id = (select min(st_id) from stomas where st_cod = l.pc and st_brcod = @br and coalesce(st_locid, 0) = 0)", "br", Br, "loc", CInt(Locid))
                    Run(Cn, "update stomas set st_qty = 0 where st_brcod = @br and st_locid = @loc", "br", Br, "loc", CInt(Locid))
                    Tr.Commit()
                End Using
            End Using
            Return "OK"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ' ---- job issue ----

    ''' <summary>
    ''' Issues stock to job JobNo (JobId) of branch Brcod from the serialised ClassBilling Ts with
    ''' the TRD_* lines of Orddet, as UPD_JOBISSUE does: the job's earlier issue (DCSALHEAD/DCSALDET
    ''' under the job number) is given back to stock first, then each line (TRD_QTY packs of
    ''' TRD_BUN) is taken from its stock row TRD_STID, or from the product's rows of the branch
    ''' oldest first, moving ST_QTY into ST_DCQTY, and written as the job's issue lines. Answers
    ''' the job number, or "Error" and the message (nothing is changed then).
    ''' </summary>
    Public Function fsUpdateJOBISSUE(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Incl As Integer,
                                     ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim X As New XmlData(Ts)
            Dim Br As String = X.Text("Brcod")
            Dim Job As String = X.Text("JobNo")
            Dim JobId As Long = CLng(X.Num("JobId"))
            If Job = "" Then Return "Error job number not given"
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Run(Cn, "update stomas set st_qty = coalesce(st_qty, 0) + d.q, st_dcqty = coalesce(st_dcqty, 0) - d.q from (select sd_stid, sum(sd_qty) as q from dcsaldet " &
                        "where sd_no = @no and sd_brcod = @br group by sd_stid) d where st_id = d.sd_stid", "no", Job, "br", Br)
                    Run(Cn, "delete from dcsaldet where sd_no = @no and sd_brcod = @br", "no", Job, "br", Br)
                    Run(Cn, "delete from dcsalhead where sh_no = @no and sh_brcod = @br", "no", Job, "br", Br)
                    Dim Brid As Object = Scalar(Cn, "select br_id from brmas where br_cod = @br", "br", Br)
                    Dim IssueDt As Object = JobDate(DT)
                    Dim Shid As Object = Scalar(Cn, "insert into dcsalhead (sh_no, sh_brcod, sh_brid, sh_dt, sh_tc, sh_cucod, sh_cuid, sh_rc, sh_usr, sh_amt, sh_disamt, sh_tax, " &
                        "sh_cess, sh_cess2, sh_rem, sh_jobid) values (@no, @br, @brid, @dt, 'JI', @cu, @cuid, @rc, @usr, @amt, @dis, @tax, @cess, @cess2, @rem, @jobid) returning sh_id",
                        "no", Job, "br", Br, "brid", Brid, "dt", IssueDt, "cu", X.Text("Crcode"), "cuid", CLng(X.Num("Cuid")), "rc", X.Text("Rc"), "usr", Trim(Usr),
                        "amt", X.Num("Tot"), "dis", X.Num("Tdisamt"), "tax", X.Num("Taxamt"), "cess", X.Num("Cess"), "cess2", X.Num("Cess2"), "rem", X.Text("Remark"), "jobid", JobId)
                    Dim Sl As Integer = 0
                    For Each L As XmlData In TableRows(Orddet)
                        If L.Text("TRD_PC") = "" Then Continue For
                        Dim Bun As Double = If(L.Num("TRD_BUN") = 0, 1, L.Num("TRD_BUN"))
                        Dim Need As Double = L.Num("TRD_QTY") * Bun
                        Dim Rows As New List(Of Object())
                        Using Cmd As NpgsqlCommand = Command(Cn, "select st_id, coalesce(st_qty, 0), coalesce(st_un, 1) from stomas where st_cod = @pc and st_brcod = @br " &
                                "and coalesce(st_qty, 0) > 0 and (@stid = 0 or st_id = @stid) order by case when st_id = @stid then 0 else 1 end, st_id",
                                New Object() {"pc", L.Text("TRD_PC"), "br", Br, "stid", CInt(L.Num("TRD_STID"))})
                            Using Rd As NpgsqlDataReader = Cmd.ExecuteReader()
                                While Rd.Read()
                                    Rows.Add(New Object() {Rd.GetInt32(0), Rd.GetDouble(1), Rd.GetDouble(2)})
                                End While
                            End Using
                        End Using
                        For Each S As Object() In Rows
                            If Need <= 0 Then Exit For
                            Dim Q As Double = Math.Min(Need, CDbl(S(1)))
                            Need -= Q
                            Sl += 1
                            Run(Cn, "update stomas set st_qty = coalesce(st_qty, 0) - @q, st_dcqty = coalesce(st_dcqty, 0) + @q where st_id = @id", "q", Q, "id", S(0))
                            Run(Cn, "insert into dcsaldet (sd_shid, sd_brcod, sd_brid, sd_tc, sd_no, sd_dt, sd_slno, sd_pc, sd_pmid, sd_pn, sd_des, sd_stid, sd_qty, sd_frq, sd_un, " &
                                "sd_bun, sd_uom, sd_srt, sd_mrp, sd_retrate, sd_amt, sd_disper, sd_disamt, sd_stper, sd_taxamt, sd_cess, sd_cess2, sd_cessamt, sd_jobid) values " &
                                "(@shid, @br, @brid, 'JI', @no, @dt, @sl, @pc, @pmid, @pn, @des, @stid, @qty, @frq, @un, @bun, @uom, @srt, @mrp, @ret, @amt, @disper, @disamt, " &
                                "@stper, @taxamt, @cess, @cess2, @cessamt, @jobid)",
                                "shid", Shid, "br", Br, "brid", Brid, "no", Job, "dt", IssueDt, "sl", Sl, "pc", L.Text("TRD_PC"), "pmid", CLng(L.Num("TRD_PMID")),
                                "pn", L.Text("PM_NM"), "des", L.Text("TRD_DES"), "stid", CLng(S(0)), "qty", Q, "frq", L.Num("TRD_FRQ"), "un", CDbl(S(2)), "bun", Bun,
                                "uom", L.Text("TRD_UOM"), "srt", L.Num("TRD_SRT") / Bun * CDbl(S(2)), "mrp", L.Num("TRD_MRP"), "ret", L.Num("TRD_ART"),
                                "amt", L.Num("TRD_TOT") * Q / (L.Num("TRD_QTY") * Bun), "disper", L.Num("TRD_DIS"), "disamt", L.Num("TRD_DISAMT"), "stper", L.Num("TRD_TAX"),
                                "taxamt", L.Num("TRD_TAXAMT"), "cess", L.Num("TRD_CESS"), "cess2", L.Num("TRD_CESS2"), "cessamt", L.Num("TRD_CESSAMT"), "jobid", JobId)
                        Next
                        If Need > 0.0000001 Then
                            Tr.Rollback()
                            Return "Error               Stock not available " & L.Text("TRD_PC") & " " & L.Text("PM_NM")
                        End If
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return Job
        Catch ex As Exception
            Return "Error" & Space(25) & ex.Message
        End Try
    End Function

    ''' <summary>The job issue of job Billno of the branch for its print (RPT_JOBISSUE's columns: the job, its party, each issue line in packs, the branch).</summary>
    Public Function fvRptJOBISSUE(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sConnStr, "select JM_NO, JM_DT, JM_LPO, JM_ID, JM_DES, JM_BILLNO, JM_RATE, JM_BDT, AC_NM, JM_QTY, SD_PC, PM_BARCODE, SD_PN, PM_LLNM, SD_UOM, " &
            "SD_QTY / coalesce(nullif(SD_BUN, 0), 1) as SD_QTY, SD_BUN as PACK, SD_SRT, SD_AMT, BR_NM from jobmas join dcsaldet on jm_id = sd_jobid " &
            "join promas on sd_pmid = pm_id join acmas on jm_acid = ac_id join brmas on br_cod = @br where jm_no = @no and jm_brcod = @br order by jm_dt, jm_no, jm_id, sd_id",
            "no", Trim(Billno), "br", Trim(Brcod))
    End Function
End Class
End Namespace
