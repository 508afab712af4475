' Stand-in for System.Data.OracleClient: no Oracle server or client can be had here.
' It hands the work to MySqlConnector and MariaDB. A connection runs in sql_mode=ORACLE, so
' NVL and DECODE run as written; Oracle's outer-join marker (+) becomes a LEFT JOIN; :NAME
' parameters become @NAME; and ExecuteReader reads the whole result at once, so that the
' connection is free for the next command (Oracle allows many open readers, MariaDB one).
Imports System.Text.RegularExpressions
Imports MySqlConnector

Namespace System.Data.OracleClient

    Public NotInheritable Class OracleConnection
        Friend mcnn As MySqlConnection

        Public Property ConnectionString As String = ""

        Public ReadOnly Property State As ConnectionState
            Get
                If mcnn Is Nothing Then Return ConnectionState.Closed
                Return mcnn.State
            End Get
        End Property

        Public Sub Open()
            mcnn = New MySqlConnection(ConnectionString)
            mcnn.Open()
            Using cmd As New MySqlCommand("SET sql_mode=ORACLE", mcnn)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Public Sub Close()
            If mcnn IsNot Nothing Then mcnn.Close()
        End Sub
    End Class

    Public NotInheritable Class OracleParameterCollection
        Friend ReadOnly mlstParams As New List(Of KeyValuePair(Of String, Object))

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            mlstParams.Add(New KeyValuePair(Of String, Object)(parameterName.TrimStart(":"c), value))
        End Sub
    End Class

    Public NotInheritable Class OracleCommand
        ' " AND A.MAKER = B.CD(+)": the condition of an outer join on the table of alias B.
        Private Shared ReadOnly OuterJoin As New Regex("\s+AND\s+([\w.]+)\s*=\s*(\w+)(\.\w+)\s*\(\+\)", RegexOptions.IgnoreCase)

        Public Property CommandText As String
        Public Property Connection As OracleConnection
        Public ReadOnly Property Parameters As New OracleParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As OracleConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Function ExecuteReader() As OracleDataReader
            Using dr As MySqlDataReader = ToMySql().ExecuteReader()
                Return New OracleDataReader(dr)
            End Using
        End Function

        Friend Function ToMySql() As MySqlCommand
            Dim strSQL As String = ToMariaDB(CommandText)
            Dim cmd As New MySqlCommand With {.Connection = Connection.mcnn}
            For Each p In Parameters.mlstParams
                strSQL = Regex.Replace(strSQL, ":" & p.Key & "\b", "@" & p.Key)
                cmd.Parameters.AddWithValue("@" & p.Key, p.Value)
            Next
            cmd.CommandText = strSQL
            Return cmd
        End Function

        ''' <summary>
        ''' "FROM SYOHN A ,MAKER B WHERE … AND A.KAISYA = B.KAISYA(+) AND A.MAKER = B.CD(+)" becomes
        ''' "FROM SYOHN A LEFT JOIN MAKER B ON A.KAISYA = B.KAISYA AND A.MAKER = B.CD WHERE …".
        ''' </summary>
        Private Shared Function ToMariaDB(ByVal strSQL As String) As String
            Dim dicOn As New Dictionary(Of String, List(Of String))
            strSQL = OuterJoin.Replace(strSQL,
                Function(m)
                    Dim strAlias As String = m.Groups(2).Value
                    If Not dicOn.ContainsKey(strAlias) Then dicOn(strAlias) = New List(Of String)
                    dicOn(strAlias).Add(m.Groups(1).Value & " = " & strAlias & m.Groups(3).Value)
                    Return " "
                End Function)
            Dim intFrom As Integer = strSQL.ToUpperInvariant().IndexOf(" FROM ")
            For Each kv In dicOn
                Dim rgxTable As New Regex("\s*,\s*(\w+)\s+" & kv.Key & "\b", RegexOptions.IgnoreCase)
                strSQL = rgxTable.Replace(strSQL, " LEFT JOIN $1 " & kv.Key & " ON " & String.Join(" AND ", kv.Value) & " ", 1, intFrom)
            Next
            Return strSQL
        End Function
    End Class

    Public NotInheritable Class OracleDataReader
        Private ReadOnly mlstRows As New List(Of Object())
        Private mintRow As Integer = -1

        Friend Sub New(ByVal dr As MySqlDataReader)
            While dr.Read()
                Dim objValues(dr.FieldCount - 1) As Object
                dr.GetValues(objValues)
                mlstRows.Add(objValues)
            End While
        End Sub

        Public Function Read() As Boolean
            mintRow += 1
            Return mintRow < mlstRows.Count
        End Function

        Default Public ReadOnly Property Item(ByVal i As Integer) As Object
            Get
                Return mlstRows(mintRow)(i)
            End Get
        End Property

        Public Sub Close()
            mlstRows.Clear()
        End Sub
    End Class

    Public NotInheritable Class OracleDataAdapter
        Private ReadOnly mcmd As OracleCommand

        Public Sub New(ByVal selectCommand As OracleCommand)
            mcmd = selectCommand
        End Sub

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Using da As New MySqlDataAdapter(mcmd.ToMySql())
                Return da.Fill(dataTable)
            End Using
        End Function
    End Class

End Namespace
