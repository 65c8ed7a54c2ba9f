'*************************************************************************************************
'　処理名　：起動処理(入力画面の代わりに設定ファイルとコマンドラインから条件を受け取る)
'　　　　　　SK0710.exe 集計区分(1:部門 2:仕入先 3:棚番) [項目番号=From[-To] ...]
'*************************************************************************************************
Public Module modMain

    ''' <summary>
    ''' Writes each page of the text report to standard output under a numbered separator, then
    ''' writes each bookmark with its page number.
    ''' </summary>
    Public Sub Main(ByVal args() As String)
        Dim rpt As RptSK0710_Out = fnc帳票出力(Configuration.ConfigurationManager.AppSettings, args)

        For intPage As Integer = 1 To rpt.Document.Pages.Count
            Console.WriteLine("---------- " & intPage & " ----------")
            For Each strLine As String In rpt.Document.Pages(intPage - 1)
                Console.WriteLine(strLine)
            Next
        Next
        Console.WriteLine("---------- しおり ----------")
        For Each bm In rpt.Document.Bookmarks
            Console.WriteLine(bm.Page & " " & bm.Text)
        Next
    End Sub

    '------------------------------------------
    '　設定と条件をグローバルに設定し、データを読み込んで帳票を作成する
    '------------------------------------------
    Public Function fnc帳票出力(ByVal settings As Collections.Specialized.NameValueCollection, ByVal args() As String) As RptSK0710_Out
        Dim strItem() As String

        gstrPGMID = "SK0710"
        gstrVER = GetType(modMain).Assembly.GetName.Version.ToString
        gintIni会社 = CInt(settings("Company"))
        gintIniTotalPage = CInt(settings("TotalPage"))
        gintIni下代表示 = CInt(settings("CostDisplay"))
        gintColor_Select = CInt(settings("ColorSelect"))
        gintSize_Select = CInt(settings("SizeSelect"))
        gHeaderTitle = settings("Title")

        '帳票ヘッダー項目(H1～H30)
        Dim objHeader As ValueType = New typ帳票ヘッダー項目
        For intNo As Integer = 1 To 30
            GetType(typ帳票ヘッダー項目).GetField("mstrHeaderNm" & intNo).SetValue(objHeader, settings("H" & intNo))
        Next
        gudt帳票ヘッダー項目Data(1) = CType(objHeader, typ帳票ヘッダー項目)

        '検索条件項目(Item番号 = 見出し位置,名称)
        For intNo As Integer = 1 To 30
            ' The added comma guarantees a second element. For example, "3" splits to {"3",""},
            ' and a missing setting splits to {"",""}, giving index 0 and an empty name instead of
            ' an index error.
            strItem = (settings("Item" & intNo) & ",").Split(","c)
            gudt項目Data(intNo) = New typ項目 With {.mintIndex = Val(strItem(0)), .mintKey = intNo, .mstrName = strItem(1)}
            ' Both arrays are rebuilt here, so conditions left by an earlier call in the same
            ' process are cleared before the command line is applied.
            gPara基本(intNo) = New typPara基本
        Next

        'ラジオボタン項目(Radio番号 = 名称,集計フィールド)
        With gudtラジオボタン項目Data(1)
            .mintFlag = If(settings("RadioGroup") Is Nothing, 0, 1)
            .mstrGbxNm = settings("RadioGroup")
            ' Radio1 to Radio3 get no padding comma, so each must exist and contain a comma, or
            ' the Split or the index fails.
            strItem = settings("Radio1").Split(","c)
            .mstrRbnNm1 = strItem(0)
            .mstrSumNm1 = strItem(1)
            strItem = settings("Radio2").Split(","c)
            .mstrRbnNm2 = strItem(0)
            .mstrSumNm2 = strItem(1)
            strItem = settings("Radio3").Split(","c)
            .mstrRbnNm3 = strItem(0)
            .mstrSumNm3 = strItem(1)
        End With

        'コマンドライン：集計区分と条件(項目番号=From または 項目番号=From-To)
        gintRbnFlag = CInt(args(0))
        For Each strArg As String In args.Skip(1)
            ' Each further argument is key=From or key=From-To, with a key from 1 to 30. For
            ' example, "6=10-20" sets both flags on item 6, with From 10 and To 20.
            Dim intKey As Integer = CInt(strArg.Split("="c)(0))
            strItem = strArg.Split("="c)(1).Split("-"c)
            gudt項目Data(intKey).mintFlag = 1
            gPara基本(intKey).lngFrom = CLng(strItem(0))
            If strItem.Length > 1 Then
                gudt項目Data(intKey).mintToTxtFlag = 1
                gPara基本(intKey).lngTo = CLng(strItem(1))
            End If
        Next

        gobjCommDB = New clsCommDB(settings("ConnectionString"))
        gobjSyohn = New clsSyohn
        gcntFP = New cntFP
        Try
            ' Keying the table on CD lets store names be found by store code.
            gdtbTenpo = gobjCommDB.FncGET_Table("SELECT CD, NM FROM M_TENPO")
            gdtbTenpo.PrimaryKey = {gdtbTenpo.Columns("CD")}

            ' The rows are sorted by store, then by the chosen summary column, then by product, so
            ' rows sharing a group key arrive next to each other.
            Dim strSum As String = Choose(gintRbnFlag, gudtラジオボタン項目Data(1).mstrSumNm1,
                                          gudtラジオボタン項目Data(1).mstrSumNm2, gudtラジオボタン項目Data(1).mstrSumNm3)
            gDBTableM = gobjCommDB.FncGET_Table("SELECT * FROM T_ZAIKO ORDER BY GTENPO, G" & strSum & ", GSYOHN")

            ' The report reads the globals set above. It runs inside the Try, so any queries it
            ' makes during Run still find the connection open.
            Dim rpt As New RptSK0710_Out
            rpt.Run()
            Return rpt
        Finally
            ' The connection is closed even when a query or Run throws; each call of this function
            ' opens a new one through clsCommDB.
            gobjCommDB.mcon.Close()
        End Try
    End Function

End Module
