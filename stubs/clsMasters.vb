' Stand-ins for the system's master classes clsSYOHN, clsTENPO, clsBUMON, clsMAKER, clsCLASS,
' clsSIIRE and clsSNAME, which can't be had here: each reads its MariaDB table through the
' OracleClient stand-in, with parameters, and logs errors through mobjcommDB.
Imports System.Data.OracleClient

Namespace clsCommDB

    ''' <summary>What the master classes share: the connection, the log object and their reads.</summary>
    Public MustInherit Class mclsMaster
        Public mcnnMate As OracleConnection
        Public mobjcommDB As mclsCommDB

        ''' <summary>Runs strSQL with the parameters given as name, value, …; Nothing after an error, which is logged.</summary>
        Protected Function fncSelect(ByVal strSQL As String, ByVal ParamArray objParams() As Object) As OracleDataReader
            Return mobjcommDB.fncSelect(mcnnMate, Me.GetType().Name, strSQL, objParams)
        End Function
    End Class

    ''' <summary>A master of codes and names, with its list for the drop-downs.</summary>
    Public MustInherit Class mclsCodeMaster
        Inherits mclsMaster

        Public mintKAISYA As Integer
        Protected ReadOnly mstrTable As String

        Protected Sub New(ByVal strTable As String)
            mstrTable = strTable
        End Sub

        ''' <summary>The row keyed by company and code, read; Nothing when there is none.</summary>
        Protected Function fncRow_Get(ByVal strColumns As String, ByVal intKaisya As Integer, ByVal lngCD As Long) As OracleDataReader
            Dim dr As OracleDataReader = fncSelect("SELECT " & strColumns & " FROM " & mstrTable & " WHERE KAISYA = :KAISYA AND CD = :CD", "KAISYA", intKaisya, "CD", lngCD)
            If dr Is Nothing OrElse Not dr.Read() Then Return Nothing
            Return dr
        End Function

        ''' <summary>The name of udt, keyed by its company and code; False when there is none.</summary>
        Protected Function fncName_Get(ByRef udt As CodeName_Data) As Boolean
            Dim dr As OracleDataReader = fncRow_Get("NM", udt.mintKAISYA, udt.mintCD)
            If dr Is Nothing Then Return False
            udt.mstrNM = CStr(dr(0))
            Return True
        End Function

        ''' <summary>Every CD and NM of the company mintKAISYA into dt, in code order.</summary>
        Public Function fncSQL_DataTable_Index_Get(ByVal dt As DataTable) As Boolean
            Dim dr As OracleDataReader = fncSelect("SELECT CD, NM FROM " & mstrTable & " WHERE KAISYA = :KAISYA ORDER BY CD", "KAISYA", mintKAISYA)
            If dr Is Nothing Then Return False
            While dr.Read()
                dt.Rows.Add(dr(0), dr(1))
            End While
            Return True
        End Function
    End Class

    ''' <summary>A master record: company and code are the key, the name is read.</summary>
    Public Structure CodeName_Data
        Public mintKAISYA As Integer
        Public mintCD As Integer
        Public mstrNM As String
    End Structure

End Namespace

Namespace clsSYOHN
    Public Class mclsSYOHN
        Inherits clsCommDB.mclsMaster

        Public mDBTable As DataTable

        ''' <summary>Fills a new mDBTable from strSQL; False after an error, which is logged.</summary>
        Public Function fncSQL_DataTable_EXEC(ByVal strSQL As String) As Boolean
            mDBTable = New DataTable
            Try
                Call New OracleDataAdapter(New OracleCommand(strSQL, mcnnMate)).Fill(mDBTable)
                Return True
            Catch ex As Exception
                mobjcommDB.psbログ出力ERR("clsSYOHN", strSQL, ex)
                Return False
            End Try
        End Function
    End Class
End Namespace

Namespace clsTENPO
    Public Class mclsTENPO
        Inherits clsCommDB.mclsCodeMaster

        Public mudtTENPO() As clsCommDB.CodeName_Data

        Public Sub New()
            MyBase.New("TENPO")
        End Sub

        Public Function fnc店舗_get() As Boolean
            Return fncName_Get(mudtTENPO(0))
        End Function
    End Class
End Namespace

Namespace clsBUMON
    Public Structure BUMON_Data
        Public mintKAISYA As Integer
        Public mintCD As Integer
        Public mstrNM As String
        Public mintURITAX As Integer
        Public mintSIRTAX As Integer
    End Structure

    Public Class mclsBUMON
        Inherits clsCommDB.mclsCodeMaster

        Public mudtBUMON() As BUMON_Data

        Public Sub New()
            MyBase.New("BUMON")
        End Sub

        Public Function fnc部門_get() As Boolean
            Dim dr As OracleDataReader = fncRow_Get("NM, URITAX, SIRTAX", mudtBUMON(0).mintKAISYA, mudtBUMON(0).mintCD)
            If dr Is Nothing Then Return False
            mudtBUMON(0).mstrNM = CStr(dr(0))
            mudtBUMON(0).mintURITAX = CInt(dr(1))
            mudtBUMON(0).mintSIRTAX = CInt(dr(2))
            Return True
        End Function
    End Class
End Namespace

Namespace clsMAKER
    Public Class mclsMAKER
        Inherits clsCommDB.mclsCodeMaster

        Public mudtMAKER() As clsCommDB.CodeName_Data

        Public Sub New()
            MyBase.New("MAKER")
        End Sub

        Public Function fncメーカ_get() As Boolean
            Return fncName_Get(mudtMAKER(0))
        End Function
    End Class
End Namespace

Namespace clsCLASS
    Public Class mclsCLASS
        Inherits clsCommDB.mclsCodeMaster

        Public mudtCLASS() As clsCommDB.CodeName_Data

        Public Sub New()
            MyBase.New("CLASS")
        End Sub

        Public Function fncクラス_get() As Boolean
            Return fncName_Get(mudtCLASS(0))
        End Function
    End Class
End Namespace

Namespace clsSIIRE
    Public Class mclsSIIRE
        Inherits clsCommDB.mclsCodeMaster

        Public mudtSIIRE() As clsCommDB.CodeName_Data

        Public Sub New()
            MyBase.New("SIIRE")
        End Sub

        Public Function fnc仕入先_get() As Boolean
            Return fncName_Get(mudtSIIRE(0))
        End Function
    End Class
End Namespace

Namespace clsSNAME
    Public Structure SNAME_Data
        Public mintKAISYA As Integer
        Public mintMAIN As Integer
        Public mlngSUB As Long
        Public mstrNM As String
        Public mdecVALUE1 As Decimal
    End Structure

    Public Class mclsSNAME
        Inherits clsCommDB.mclsMaster

        Public mudtSNAME(0) As SNAME_Data

        ''' <summary>Name and value of SNAME keyed by company, MAIN and SUB; False when there is none.</summary>
        Public Function fncその他名_get() As Boolean
            With mudtSNAME(0)
                Dim dr As OracleDataReader = fncSelect("SELECT NM, VALUE1 FROM SNAME WHERE KAISYA = :KAISYA AND MAIN = :MAIN AND SUB = :SUB",
                                                       "KAISYA", .mintKAISYA, "MAIN", .mintMAIN, "SUB", .mlngSUB)
                If dr Is Nothing OrElse Not dr.Read() Then Return False
                .mstrNM = CStr(dr(0))
                .mdecVALUE1 = CDec(dr(1))
            End With
            Return True
        End Function
    End Class
End Namespace
