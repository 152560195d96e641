' Stand-in for the DBService web service: the web methods of the account master (ClassAcmasFn) and
' the group master (ClassGrmasFn); the lookup of an account by its phone (mobile) number.
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    Private Const AcmasColumns As String = "ac_id, ac_cod, ac_nm, ac_pl, ac_gc, ac_grid, ac_typ, ac_untyp, ac_maingc, ac_seq, ac_vat, " &
        "ac_gstper, ac_cgstac, ac_sgstac, ac_igstac, ad_ad1, ad_ad2, ad_ad3, ad_bank, ad_branch, ad_stno, ad_cstno, ad_rc, ad_crllimit, " &
        "ad_crp, ad_ph, ad_mail, ad_dis, ad_ftyp, ad_deatyp, ad_state"

    ''' <summary>The account of that code with its address; an empty table when there is none.</summary>
    Public Function fvGetAcmas(ByVal sConnStr As String, ByVal sCode As String) As DataSet
        Return GetDataSet(sConnStr, "select " & AcmasColumns & " from acmas left join acaddress on ad_acid = ac_id where ac_cod = @code",
            "code", Trim(sCode))
    End Function

    ''' <summary>
    ''' Adds or (when the code exists) updates an account and its address from a serialised
    ''' ClassAcmas.
    ''' </summary>
    Public Function fbAddAcmas(ByVal sCons As String, ByVal Xsl As String) As Boolean
        Try
            Dim X As New XmlData(Xsl)
            If X.Text("Accod") = "" Then Return False
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Acid As Object = Scalar(Cn, "select ac_id from acmas where ac_cod = @cod", "cod", X.Text("Accod"))
                    Dim Pars() As Object = {"cod", X.Text("Accod"), "nm", X.Text("Acnm"), "pl", X.Text("Acpl"), "gc", X.Text("AcGc"),
                        "grid", X.Int("Acgrid"), "typ", X.Int("Actyp"), "untyp", X.Text("AcUntyp"), "maingc", X.Text("AcMainGc"),
                        "seq", X.Int("Acseq"), "vat", X.Num("AcVat"), "gstper", X.Num("Acgstper"), "cgstac", X.Text("ACCgstac"),
                        "sgstac", X.Text("Acsgstac"), "igstac", X.Text("AcIgstac")}
                    If Acid Is Nothing Then
                        Acid = Command(Cn, "insert into acmas (ac_cod, ac_nm, ac_pl, ac_gc, ac_grid, ac_typ, ac_untyp, ac_maingc, ac_seq, ac_vat, " &
                            "ac_gstper, ac_cgstac, ac_sgstac, ac_igstac) values (@cod, @nm, @pl, @gc, @grid, @typ, @untyp, @maingc, @seq, @vat, " &
                            "@gstper, @cgstac, @sgstac, @igstac) returning ac_id", Pars).ExecuteScalar()
                    Else
                        Run(Cn, "update acmas set ac_nm = @nm, ac_pl = @pl, ac_gc = @gc, ac_grid = @grid, ac_typ = @typ, ac_untyp = @untyp, " &
                            "ac_maingc = @maingc, ac_seq = @seq, ac_vat = @vat, ac_gstper = @gstper, ac_cgstac = @cgstac, ac_sgstac = @sgstac, " &
                            "ac_igstac = @igstac where ac_cod = @cod", Pars)
                    End If
                    Run(Cn, "delete from acaddress where ad_acid = @id", "id", Acid)
                    Run(Cn, "insert into acaddress (ad_acid, ad_ad1, ad_ad2, ad_ad3, ad_bank, ad_branch, ad_stno, ad_cstno, ad_rc, ad_crllimit, " &
                        "ad_crp, ad_ph, ad_mail, ad_dis, ad_ftyp, ad_deatyp, ad_state) values (@id, @ad1, @ad2, @ad3, @bank, @branch, @stno, " &
                        "@cstno, @rc, @crllimit, @crp, @ph, @mail, @dis, @ftyp, @deatyp, @state)",
                        "id", Acid, "ad1", X.Text("Adad1"), "ad2", X.Text("Adad2"), "ad3", X.Text("Adad3"), "bank", X.Text("AdBank"),
                        "branch", X.Text("AdBranch"), "stno", X.Text("Adstno"), "cstno", X.Text("Adcstno"), "rc", X.Text("Adrc"),
                        "crllimit", X.Num("Adcrllimit"), "crp", X.Num("Adcrp"), "ph", X.Text("AdPh"), "mail", X.Text("Admail"),
                        "dis", X.Num("AdDis"), "ftyp", X.Int("Adftyp"), "deatyp", X.Int("AdDeatyp"), "state", X.Text("AdState"))
                    Tr.Commit()
                End Using
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAddAcmas: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Deletes the account of that code unless ledger lines name it; 1 when they do (AccMas then says "Transaction Exist"), else 0.</summary>
    Public Function fiDeleteAcmas(ByVal sCons As String, ByVal sCode As String) As Short
        Using Cn As NpgsqlConnection = Connect(sCons)
            If Used(Cn, "ledger", "le_cod", Trim(sCode)) Then Return 1
            Run(Cn, "delete from acmas where ac_cod = @code", "code", Trim(sCode))
            Return 0
        End Using
    End Function

    ''' <summary>The group of that code; an empty table when there is none.</summary>
    Public Function fvGetGrmas(ByVal sConnStr As String, ByVal sCode As String) As DataSet
        Return GetDataSet(sConnStr, "select gr_id, gr_cod, gr_nm, gr_sn, gr_sf, gr_und, gr_typ from groupmas where gr_cod = @code",
            "code", Trim(sCode))
    End Function

    ''' <summary>Every group (BalanceTransfer's group list reads GR_NM and GR_COD).</summary>
    Public Function fvGetgroupall(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select GR_ID, GR_COD, GR_NM, GR_SN, GR_SF, GR_UND, GR_TYP from groupmas order by gr_nm")
    End Function

    ''' <summary>Adds or (when the code exists) updates a group from a serialised ClassGrmas.</summary>
    Public Function fbAddGroupmas(ByVal Ts As String, ByVal sCons As String) As Boolean
        Try
            Dim X As New XmlData(Ts)
            If X.Text("Grcod") = "" Then Return False
            Dim Pars() As Object = {"cod", X.Text("Grcod"), "nm", X.Text("Grnm"), "sn", X.Int("Grsn"), "sf", X.Text("Grsf"),
                "und", X.Text("Grund"), "typ", X.Int("Grtyp")}
            Using Cn As NpgsqlConnection = Connect(sCons)
                If Run(Cn, "update groupmas set gr_nm = @nm, gr_sn = @sn, gr_sf = @sf, gr_und = @und, gr_typ = @typ where gr_cod = @cod", Pars) = 0 Then
                    Run(Cn, "insert into groupmas (gr_cod, gr_nm, gr_sn, gr_sf, gr_und, gr_typ) values (@cod, @nm, @sn, @sf, @und, @typ)", Pars)
                End If
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAddGroupmas: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>The account whose address has that phone (mobile) number, with its address; an empty table when there is none.</summary>
    Public Function fvGetAcMOBILE(ByVal sConnStr As String, ByVal sCode As String) As DataSet
        Return GetDataSet(sConnStr, "select " & AcmasColumns & " from acmas join acaddress on ad_acid = ac_id where ad_ph = @mob and @mob <> '' order by ac_id limit 1",
            "mob", Trim(sCode))
    End Function

End Class
End Namespace
