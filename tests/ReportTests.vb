'*************************************************************************************************
'　RptSK0710_Out through the start routine (fnc帳票出力), on the sample data in PostgreSQL. The
'　tests share the program's globals, so they live in one class and run one after another.
'*************************************************************************************************
Public Class ReportTests

    ''' <summary>
    ''' Builds the settings from the config file beside the test binaries, lets a test change them,
    ''' then runs the whole start routine with the space-separated arguments.
    ''' </summary>
    Private Shared Function Print(ByVal args As String, Optional ByVal change As Action(Of NameValueCollection) = Nothing) As DataDynamics.ActiveReports.Document.Document
        Dim settings As New NameValueCollection
        For Each add In XDocument.Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SK0710.exe.config"))...<appSettings>.<add>
            settings(add.@key) = add.@value
        Next
        If change IsNot Nothing Then change(settings)
        Return fnc帳票出力(settings, args.Split(" "c)).Document
    End Function

    ''' <summary>
    ''' Flattens all pages into one list of lines, for checks that do not care about paging.
    ''' </summary>
    Private Shared Function Lines(ByVal doc As DataDynamics.ActiveReports.Document.Document) As List(Of String)
        Return doc.Pages.SelectMany(Function(p) p).ToList
    End Function

    ' Points the program at a scratch schema whose empty table hides the sample one of that name.
    Private Shared Function Empty(ByVal table As String) As Action(Of NameValueCollection)
        ' Uses one schema per table name, dropped and recreated on every call so that repeated
        ' runs start empty.
        Dim schema = "sk0710_empty_" & table
        Return Sub(settings)
                   Using con As New NpgsqlConnection(settings("ConnectionString"))
                       con.Open()
                       Using cmd As New NpgsqlCommand("DROP SCHEMA IF EXISTS " & schema & " CASCADE; CREATE SCHEMA " & schema & "; " &
                                                     "CREATE TABLE " & schema & "." & table & " (LIKE public." & table & ")", con)
                           cmd.ExecuteNonQuery()
                       End Using
                   End Using
                   ' The search path puts the scratch schema first. Unqualified names then resolve
                   ' to the empty table, while every other table falls through to public.
                   settings("ConnectionString") &= ";Search Path=" & schema & ",public"
               End Sub
    End Function

    <Fact>
    Public Sub DetailLineShowsProductDataAndDifferences()
        Dim all = Lines(Print("1"))
        ' The shading prefix is removed because only alternate lines carry it; after that, the
        ' whole row must match field by field.
        Assert.Contains("4901234567894 | ウールセーター | 9,800 | 1 | 4,900 | 10 | 3 | -1 | 2 | 10 | 8 | -2 | -9,800 | 10 | 501 | 0 | WS-100 | 黒, | M, | 秋冬", all.Select(Function(l) l.Replace("[Gainsboro] ", "")))
    End Sub

    <Fact>
    Public Sub SubtotalsFollowTheRadioChoiceAndStoresStartNewPages()
        ' choice, subtotal caption, subtotal of the first group of store 1, groups in store 1
        For Each c In {({"1", "部門計", "部門計 | -9,800 | 1,210 | 303 | -1 | 268 | 1,244 | 1,242 | -2", "3"}),
                       ({"2", "仕入先計", "仕入先計 | -6,850 | 15 | 5 | 0 | 6 | 14 | 13 | -1", "3"}),
                       ({"3", "棚番計", "棚番計 | 2,950 | 1,205 | 302 | 1 | 270 | 1,238 | 1,239 | 1", "2"})}
            ' Each choice reruns the report, which works because fnc帳票出力 rebuilds the globals and
            ' opens a new connection on every call.
            Dim doc = Print(c(0))
            Dim page1 = doc.Pages(0).Select(Function(l) l.Replace("[Gainsboro] ", "")).ToList
            Assert.Equal(c(2), page1.First(Function(l) l.StartsWith(c(1))))
            Assert.Equal(CInt(c(3)), page1.Where(Function(l) l.StartsWith(c(1))).Count)
            ' Page 1 ends with the store total and page 2 opens with store 2, so each store starts
            ' a new page.
            Assert.Equal("-7,600 | 1,255 | 店舗計 | 325 | 0 | 304 | 1,276 | 1,272 | -4", page1.Last)
            Assert.Equal(3, doc.Pages.Count)
            Assert.Contains("店舗 | 2 | 駅前店", doc.Pages(1)(0))
        Next
    End Sub

    <Fact>
    Public Sub HeadingShowsCaptionsConditionsAndRadioCaption()
        ' Gives item 1 a date range, item 2 a single time and item 6 a numeric range; item 3 gets
        ' no condition, so its supplier caption must not appear.
        Dim doc = Print("1 1=20261201-20261231 2=930 6=10-20",
                        Sub(s)
                            For n = 1 To 30
                                ' The trailing # keeps C1 from matching inside C10 and similar
                                ' captions.
                                s("H" & n) = "C" & n & "#"
                            Next
                        End Sub)
        Dim heading = doc.Pages(0)(0)
        For n = 1 To 30
            Assert.Contains("C" & n & "#", heading)
        Next
        Assert.Contains(" 棚卸日: |  時刻: |  部門: | ～ | ～ | 2026/12/01 | 2026/12/31 | 09:30 | 10 | 20 |", heading)
        Assert.DoesNotContain("仕入先:", heading)
        Assert.EndsWith("| 集計単位  部門", heading)
    End Sub

    <Fact>
    Public Sub SettingsChangePagingCostDisplayAndNameSources()
        ' With TotalPage set to 1, page 3's heading drops the per-store page caption "頁(店舗)".
        Dim doc = Print("1", Sub(s) s("TotalPage") = "1")
        Assert.Contains("| 0 | 3 | 頁 | 店舗 | 3 | マスタ未登録 |", doc.Pages(2)(0))
        Assert.DoesNotContain("頁(店舗)", doc.Pages(2)(0))

        ' With CostDisplay set to 0, the cost (下代) and difference-amount columns disappear from
        ' the heading, the rows and the totals.
        doc = Print("1", Sub(s) s("CostDisplay") = "0")
        Assert.DoesNotContain("下代", doc.Pages(0)(0))
        Assert.DoesNotContain("差異金額", doc.Pages(0)(0))
        Assert.Contains("ウールセーター | 9,800 | 1 | 10 | 3 | -1 | 2 | 10 | 8 | -2 | 10 |", String.Join(vbLf, Lines(doc)))
        Assert.Equal("1,255 | 店舗計 | 325 | 0 | 304 | 1,276 | 1,272 | -4", doc.Pages(0).Last)

        ' With both set to 1, the row shows ブラック and ミディアム where the default run shows 黒 and M.
        doc = Print("1", Sub(s)
                             s("ColorSelect") = "1"
                             s("SizeSelect") = "1"
                         End Sub)
        Assert.Contains("| WS-100 | ブラック, | ミディアム, | 秋冬", String.Join(vbLf, Lines(doc)))
    End Sub

    <Fact>
    Public Sub MissingMastersAndEmptyStockAreHarmless()
        ' The product missing from the master prints blank values, with or without message 87.
        Const unknownProduct = "9999999999999 | 0 | 2 | 0 | 0 | 5 | 0 | 2 | 3 | 3 | 0 | 0 | 20 | 0 | 0"
        Dim doc = Print("1")
        Assert.Contains("店舗 | 3 | マスタ未登録", doc.Pages(2)(0))
        Assert.Contains(unknownProduct, String.Join(vbLf, Lines(doc)))

        ' With an empty message table, the unregistered store shows the caption 部門 instead, and
        ' the unknown product's row still prints.
        doc = Print("1", Empty("M_MSG"))
        Assert.Contains("店舗 | 3 | 部門", doc.Pages(2)(0))
        Assert.Contains(unknownProduct, String.Join(vbLf, Lines(doc)))

        ' With no stock rows, the first fetch hits EOF, so no line prints and no bookmark is
        ' added.
        doc = Print("1", Empty("T_ZAIKO"))
        Assert.Empty(Lines(doc))
        Assert.Empty(doc.Bookmarks)
    End Sub

    <Fact>
    Public Sub RowsAndSubtotalsAlternateShading()
        ' Skip(1) drops page 2's heading line, leaving the body lines in order.
        Dim shaded = Print("1").Pages(1).Skip(1).Select(Function(l) l.StartsWith("[Gainsboro]")).ToList
        ' store 2: detail, 部門計, detail, detail, 部門計, 店舗計
        Assert.Equal({False, True, False, True, False, True}, shaded)
    End Sub

    <Fact>
    Public Sub BookmarksAndProgressCoverEveryRow()
        Dim doc = Print("1")
        ' There is one bookmark per stock row, and the progress counters end with both the total
        ' and the processed count at 8.
        Assert.Equal(8, doc.Bookmarks.Count)
        Assert.Equal(("(店舗：2)駅前店\(商品コード：4909876543217)デニムパンツ", 2), doc.Bookmarks(5))
        Assert.Equal(8, gcntFP.mcntFPintPbar(1))
        Assert.Equal(8, gcntFP.mcntFPintPbar(0))
    End Sub

End Class
