' Stand-in for the DBService web service: the web methods of the sales screens (POSNEW's counters:
' CounterOpen, CounterClose).
Imports System.Globalization
Imports System.Xml
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    ''' <summary>Opens a counter for USR on computer COMP with the opening cash AMT (CounterOpen).</summary>
    Public Function fbOPEN_COUNTERS(ByVal USR As String, ByVal COMP As String, ByVal AMT As Double, ByVal sCons As String) As Boolean
        Try
            Return Execute(sCons, "insert into counters (ct_usr, ct_comp, ct_amt) values (@usr, @comp, @amt)",
                "usr", Trim(USR), "comp", COMP, "amt", AMT) > 0
        Catch ex As Exception
            Console.Error.WriteLine("fbOPEN_COUNTERS: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>The user's open counter, latest first (POSNEW and CounterClose read ct_id and ct_amt).</summary>
    Public Function fvGetCounterOpen(ByVal sConnStr As String, ByVal USR As String) As DataSet
        Return GetDataSet(sConnStr, "select ct_id, ct_usr, ct_comp, ct_amt, ct_dt from counters where ct_usr = @usr and ct_closed = 0 order by ct_id desc",
            "usr", Trim(USR))
    End Function

    ''' <summary>
    ''' Closes counter COUID of USR on DT with the cash counted (XS: CounterClose's grid as
    ''' DataTable.WriteXml, Table rows of D_DES, D_DENOM, D_QTY, D_AMT); False when no such open counter.
    ''' </summary>
    Public Function fbCLOSE_COUNTERS(ByVal USR As String, ByVal DT As String, ByVal COUID As Double, ByVal XS As String, ByVal sCons As String) As Boolean
        Try
            Dim Doc As New XmlDocument
            Doc.LoadXml(XS)
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Tot As Double = 0
                    Dim Sl As Integer = 0
                    For Each R As XmlNode In Doc.DocumentElement.ChildNodes
                        If Not TypeOf R Is XmlElement Then Continue For
                        Dim Qty As Double = SalesNum(R, "D_QTY")
                        If Qty = 0 Then Continue For
                        Dim Denom As Double = SalesNum(R, "D_DENOM")
                        Sl += 1
                        Run(Cn, "insert into counterdet (cd_ctid, cd_sl, cd_des, cd_denom, cd_qty, cd_amt) values (@id, @sl, @des, @denom, @qty, @amt)",
                            "id", CLng(COUID), "sl", Sl, "des", SalesTxt(R, "D_DES"), "denom", Denom, "qty", Qty, "amt", Qty * Denom)
                        Tot += Qty * Denom
                    Next
                    If Run(Cn, "update counters set ct_closed = 1, ct_cldt = @dt, ct_clamt = @tot where ct_id = @id and ct_usr = @usr and ct_closed = 0",
                           "dt", Date.ParseExact(DT, "yyyy-MM-dd", CultureInfo.InvariantCulture), "tot", Tot, "id", CLng(COUID), "usr", Trim(USR)) = 0 Then
                        Tr.Rollback()
                        Return False
                    End If
                    Tr.Commit()
                End Using
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbCLOSE_COUNTERS: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>The cash counted at the close of counter couid of USR, by denomination (CounterClose's print).</summary>
    Public Function fvGetCounterSummary(ByVal sConnStr As String, ByVal USR As String, ByVal couid As Double) As DataSet
        Return GetDataSet(sConnStr, "select cd_des as D_DES, cd_qty as D_QTY, cd_amt as D_AMT from counterdet join counters on ct_id = cd_ctid " &
            "where ct_id = @id and ct_usr = @usr order by cd_sl", "id", CLng(couid), "usr", Trim(USR))
    End Function

    Private Shared Function SalesTxt(ByVal Row As XmlNode, ByVal Name As String) As String
        For Each C As XmlNode In Row.ChildNodes
            If String.Equals(C.LocalName, Name, StringComparison.OrdinalIgnoreCase) Then Return Trim(C.InnerText)
        Next
        Return ""
    End Function

    Private Shared Function SalesNum(ByVal Row As XmlNode, ByVal Name As String) As Double
        Dim V As Double
        Double.TryParse(SalesTxt(Row, Name), NumberStyles.Float, CultureInfo.InvariantCulture, V)
        Return V
    End Function

End Class
End Namespace
