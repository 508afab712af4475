' Stand-in for the system's shared DB class clsCommDB, which can't be had here: the startup
' settings file INI\初期設定.xml, the database connection, the server's date, the message
' master, the error log and CSV output, on MariaDB through the OracleClient stand-in.
Imports System.IO
Imports System.Data.OracleClient
Imports System.Xml.Serialization

Namespace clsCommDB

    ''' <summary>The startup settings file, one text element for each setting.</summary>
    Public Structure XmlIniData
        Public Xml会社 As String
        Public Xml店舗 As String
        Public Xml名称 As String
        Public Xml端末 As String
        Public Xml端末名称 As String
        Public Xml担当者 As String
        Public Xml複数起動 As String
        ''' <summary>The connection string of the database.</summary>
        Public Xmlオラクル As String
        Public XmlCSV_READ_PATH As String
        Public XmlCSV_READ_PATHLast As String
        Public XmlCSV_READ_Last As String
        Public XmlCSV_WRITE_PATH As String
        Public XmlCSV_WRITE_PATHLast As String
        Public XmlCSV_WRITE_Last As String
        Public XmlEXCEL_PATH As String
        Public XmlPDF_PATH As String
        Public XmlLOG_PATH As String
        Public XmlLOG As String
        Public Xml端末Level As String
        Public Xml担当Level As String
        Public XmlメンテMode As String
        Public Xml実行チェック As String
        Public XmlSuperPassWord As String
        Public XmlPrintNo As String
        Public Xml検索 As String
        Public Xml処理店舗 As String
    End Structure

    Public Class mclsCommDB
        Private Shared ReadOnly Shift_JIS As Text.Encoding = Text.Encoding.GetEncoding("Shift_JIS")

        Public mcnnMate As New OracleConnection
        Public mstrPATH As String
        Public mstrLOG_Path As String
        Public mstrMs_Log As String
        Public Xml初期設定 As XmlIniData
        Public mintSYSDATE As Integer
        Public mintSYSDATE_Time As Integer
        Public mstrMsg_1 As String

        Public mstrCSV_Write_Title As String
        Public mstrCSV_Write_Path As String
        Public mstrCSV_Write_Name As String
        Public mstrCSV_Write_File_Name As String
        Public mintCSV_Write_Status As Integer

        ''' <summary>Reads mstrPATH\INI\初期設定.xml; False when it can't be read.</summary>
        Public Function pfc共通開始(ByVal objForm As Object) As Boolean
            Try
                Using sr As New StreamReader(Path.Combine(mstrPATH, "INI", "初期設定.xml"), Shift_JIS)
                    Xml初期設定 = CType(New XmlSerializer(GetType(XmlIniData)).Deserialize(sr), XmlIniData)
                End Using
            Catch ex As Exception
                Return False
            End Try
            mstrLOG_Path = Path.Combine(mstrPATH, Xml初期設定.XmlLOG_PATH)
            mstrMs_Log = Xml初期設定.XmlLOG
            Return True
        End Function

        ''' <summary>Opens mcnnMate with the connection setting; False when the server refuses.</summary>
        Public Function pfcDBOpen() As Boolean
            Try
                mcnnMate.ConnectionString = Xml初期設定.Xmlオラクル
                mcnnMate.Open()
                Return True
            Catch ex As Exception
                psbログ出力ERR("pfcDBOpen", "", ex)
                Return False
            End Try
        End Function

        ''' <summary>The server's date (yyyymmdd) and time (hhmmss).</summary>
        Public Function pfcGetSysdate() As Boolean
            Dim dr As OracleDataReader = fncSelect(mcnnMate, "pfcGetSysdate", "SELECT DATE_FORMAT(NOW(), '%Y%m%d'), DATE_FORMAT(NOW(), '%H%i%s') FROM DUAL")
            If dr Is Nothing OrElse Not dr.Read() Then Return False
            mintSYSDATE = CInt(dr(0))
            mintSYSDATE_Time = CInt(dr(1))
            Return True
        End Function

        ''' <summary>Ends the database session; the connection may already be closed.</summary>
        Public Sub psb共通終了()
            If mcnnMate.State <> ConnectionState.Closed Then mcnnMate.Close()
        End Sub

        ''' <summary>Message intNo/intSub of the message master into mstrMsg_1; False when there is none.</summary>
        Public Function FncGET_MSG(ByVal intNo As Integer, ByVal intSub As Integer) As Boolean
            Dim dr As OracleDataReader = fncSelect(mcnnMate, "FncGET_MSG", "SELECT MSG1 FROM MSG WHERE CD = :CD AND SUB = :SUB", "CD", intNo, "SUB", intSub)
            If dr Is Nothing OrElse Not dr.Read() Then Return False
            mstrMsg_1 = CStr(dr(0))
            Return True
        End Function

        ''' <summary>
        ''' Runs strSQL on cnn with the parameters given as name, value, name, value …; Nothing after
        ''' an error, which is logged under strPGMID.
        ''' </summary>
        Friend Function fncSelect(ByVal cnn As OracleConnection, ByVal strPGMID As String, ByVal strSQL As String, ByVal ParamArray objParams() As Object) As OracleDataReader
            Try
                Dim cmd As New OracleCommand(strSQL, cnn)
                For i As Integer = 0 To objParams.Length - 2 Step 2
                    cmd.Parameters.AddWithValue(CStr(objParams(i)), objParams(i + 1))
                Next
                Return cmd.ExecuteReader()
            Catch ex As Exception
                psbログ出力ERR(strPGMID, strSQL, ex)
                Return Nothing
            End Try
        End Function

        ''' <summary>Appends the time, the program id, the SQL and the error to the log file.</summary>
        Public Sub psbログ出力ERR(ByVal strPGMID As String, ByVal strSQL As String, ByVal objErr As Object)
            Directory.CreateDirectory(mstrLOG_Path)
            File.AppendAllText(Path.Combine(mstrLOG_Path, mstrMs_Log),
                               Now.ToString("yyyy/MM/dd HH:mm:ss") & " " & strPGMID & " " & strSQL & " " & Convert.ToString(objErr) & vbCrLf, Shift_JIS)
        End Sub

        ''' <summary>The CSV file is mstrCSV_Write_Name in mstrCSV_Write_Path: status 0, or 9 when the folder is missing.</summary>
        Public Function pfcCSV_Write_Main() As Boolean
            mstrCSV_Write_File_Name = Path.Combine(mstrCSV_Write_Path, mstrCSV_Write_Name)
            mintCSV_Write_Status = If(Directory.Exists(mstrCSV_Write_Path), 0, 9)
            Return mintCSV_Write_Status = 0
        End Function

        ''' <summary>False starts the file with strLine as it is; True appends strLine as a line.</summary>
        Public Function pfcCSV_Write_Item(ByVal strPGMID As String, ByVal blnAppend As Boolean, ByVal strLine As String) As Boolean
            Try
                If blnAppend Then
                    File.AppendAllText(mstrCSV_Write_File_Name, strLine & vbCrLf, Shift_JIS)
                Else
                    File.WriteAllText(mstrCSV_Write_File_Name, strLine, Shift_JIS)
                End If
                Return True
            Catch ex As Exception
                psbログ出力ERR(strPGMID, mstrCSV_Write_File_Name, ex)
                Return False
            End Try
        End Function
    End Class

End Namespace
