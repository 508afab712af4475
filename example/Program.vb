Imports frmMT2_SYOHN_SELECT

''' <summary>
''' An example caller of the 商品選択 dialog, as another program of the system uses it:
''' example.exe [--multi] [--initial] [--commdb]
''' --multi picks several products, --initial searches at once where SNAME 999/26 says so, and
''' --commdb opens this program's own connection and hands it in; without it the dialog opens
''' the database itself. What was picked is printed to standard output.
''' </summary>
Module Program

    Function Main(ByVal args As String()) As Integer
        Console.OutputEncoding = New Text.UTF8Encoding(False)
        Dim frm As New mFrmMT2_SYOHN_SELECT
        frm.mblnMultiSelect = args.Contains("--multi")
        frm.mbln初期表示 = args.Contains("--initial")

        Dim objCommDB As clsCommDB.mclsCommDB = Nothing
        If args.Contains("--commdb") Then
            objCommDB = New clsCommDB.mclsCommDB With {.mstrPATH = Application.StartupPath}
            If Not objCommDB.pfc共通開始(Nothing) OrElse Not objCommDB.pfcDBOpen() Then
                Console.WriteLine("The database could not be opened.")
                Return 1
            End If
            frm.mintInKaisya = CInt(objCommDB.Xml初期設定.Xml会社)
            frm.mintInTENPO = CInt(objCommDB.Xml初期設定.Xml処理店舗)
            frm.CommDB = objCommDB
        End If

        frm.ShowDialog()

        Console.WriteLine("mblnOutFlag = " & frm.mblnOutFlag)
        If frm.mblnOutFlag Then
            ' A single pick is returned in mudtOutSYOHN(0); mintOutSYOHN_Max counts multiple picks.
            For i As Integer = 0 To If(frm.mblnMultiSelect, frm.mintOutSYOHN_Max, 1) - 1
                With frm.mudtOutSYOHN(i)
                    Console.WriteLine(String.Join(vbTab, .lngCD, .strSYOHNNM, .strHINBAN, "部門 " & .intBUMON, "メーカー " & .intMAKER,
                                                  "原単価 " & .decDKIN, "売単価 " & .decUKIN, "定価 " & .decTEIKA, "店舗 " & .intTENPO & " " & .strTenpo))
                End With
            Next
        End If
        If objCommDB IsNot Nothing Then
            Console.WriteLine("caller's connection: " & objCommDB.mcnnMate.State.ToString())
            objCommDB.mcnnMate.Close()
        End If
        Return 0
    End Function

End Module
