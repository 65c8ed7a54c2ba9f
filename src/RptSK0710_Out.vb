' Builds a per-store, per-product quantity listing with ActiveReports in unbound mode.
' DataInitialize runs once: it prints the search conditions and the 30 column captions, picks the
' subtotal grouping field and caption from the selected radio option, declares every data field
' and resets the counters. FetchData then runs once per record, reading row mintI of gDBTableM,
' looking up the store and product names and computing summed and difference quantities.
' Detail_Format runs for each printed row: it adds a two-level bookmark, where the backslash nests
' the product entry under the store entry, and counts the row. subChangeColor and GrpFSUB_Format
' share the Detail and footer BackColor values to keep one alternating stripe running across
' detail rows and footers. The field names declared in DataInitialize must match the names
' FetchData assigns.
Imports System.Drawing.Printing
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

'*************************************************************************************************
'　処理名　：帳票出力プログラム
'*************************************************************************************************
Public Class RptSK0710_Out

    '------------------------------------------
    '　Detailイベント
    '------------------------------------------
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        '-----------------------------------------------------------------------------------------
        'インデントマップ表示のブックマーク設定
        '-----------------------------------------------------------------------------------------
        Detail.AddBookmark("(店舗：" & lblTENPO.Text & ")" &
                           lblTENPONM.Text & "\" &
                           "(商品コード：" & lblJAN.Text & ")" &
                           lblSYOHNNM.Text)
        '----------------------------------------
        '処理件数カウント
        '----------------------------------------
        mint処理件数 = mint処理件数 + 1

        '------------------------------------------
        'データ1行おきに背景色を変える
        '------------------------------------------
        Call subChangeColor()
    End Sub

    '------------------------------------------
    'データ1行おきに背景色を変える
    '------------------------------------------
    Private Sub subChangeColor()
        ' Flips the stripe. Detail's current colour is read as the colour of the previously
        ' printed band, so after a grey band this row goes plain, and after a plain one it goes
        ' grey. The subtotal footer gets the opposite colour so that, if it prints next, it takes
        ' the following slot in the alternation. This runs from Detail_Format before the row
        ' renders, so the colour set here is the one the row prints with.
        If Detail.BackColor = Color.Gainsboro Then
            ' Assigning Nothing to the Color structure gives Color.Empty, meaning no fill. That no
            ' longer equals Gainsboro, which is what the test above checks on the next row.
            Detail.BackColor = Nothing
            GrpFSUB.BackColor = Color.Gainsboro
        Else
            ' Any colour other than Gainsboro, including none, counts as plain, so this row turns
            ' grey and the footer is left unfilled.
            Detail.BackColor = Color.Gainsboro
            GrpFSUB.BackColor = Nothing
        End If
    End Sub

    '------------------------------------------
    '　帳票ヘッダー項目設定処理
    '------------------------------------------
    Private Sub subヘッダー項目設定処理()
        ' Only entry 1 of gudt帳票ヘッダー項目Data is read, and its 30 caption strings go one-for-one to
        ' lblH1 through lblH30, so that entry must be filled before DataInitialize runs.
        Dim mintRow As Integer = 1

        lblH1.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm1
        lblH2.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm2
        lblH3.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm3
        lblH4.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm4
        lblH5.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm5
        lblH6.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm6
        lblH7.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm7
        lblH8.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm8
        lblH9.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm9
        lblH10.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm10
        lblH11.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm11
        lblH12.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm12
        lblH13.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm13
        lblH14.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm14
        lblH15.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm15
        lblH16.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm16
        lblH17.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm17
        lblH18.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm18
        lblH19.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm19
        lblH20.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm20
        lblH21.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm21
        lblH22.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm22
        lblH23.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm23
        lblH24.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm24
        lblH25.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm25
        lblH26.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm26
        lblH27.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm27
        lblH28.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm28
        lblH29.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm29
        lblH30.Text = gudt帳票ヘッダー項目Data(mintRow).mstrHeaderNm30
    End Sub

    '------------------------------------------
    '　検索条件設定処理
    '------------------------------------------
    Private Sub sub検索条件設定処理()
        Dim mintRow As Integer

        ' Walks the 30 condition entries. mintIndex chooses which of the ten printed condition
        ' slots an entry goes to: 1 goes to slot 1, 3 to slot 2, and so on up to 19 for slot 10.
        ' Any other mintIndex leaves the entry unprinted.
        For mintRow = 1 To 30
            ' mintKey is a second index: it picks the entry of gudt項目Data whose mintFlag,
            ' mintToTxtFlag and mstrName are used, and the same number picks the From and To
            ' values in gPara基本.
            Select Case gudt項目Data(mintRow).mintIndex
                Case 1
                    ' Nothing is printed for the slot unless the referenced entry has mintFlag 1;
                    ' otherwise the slot's labels keep the visibility set in the designer.
                    If gudt項目Data(gudt項目Data(mintRow).mintKey).mintFlag = 1 Then

                        '範囲指定の場合の処理
                        If gudt項目Data(gudt項目Data(mintRow).mintKey).mintToTxtFlag = 1 Then
                            ' mintToTxtFlag 1 marks a range, so the separator label and the upper
                            ' bound are shown in addition to the lower bound set below.
                            lbl1Kara.Visible = True
                            lbl1To.Visible = True
                            ' Key 1 values are split with slashes as four, two and two digits
                            ' (12345678 prints as 1234/56/78). Key 2 values print as a time (930
                            ' prints as 09:30). Any other key prints the raw number.
                            If gudt項目Data(mintRow).mintKey = 1 Then
                                lbl1To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "0000/00/00")
                            ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                                lbl1To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "00:00")
                            Else
                                ' The Long is converted to text implicitly, so no padding or
                                ' grouping is added; 42 prints as 42.
                                lbl1To.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngTo
                            End If
                        End If
                        '単一指定、範囲指定両対応の処理
                        lbl1.Visible = True
                        ' The name label and the lower bound are shown for single values and
                        ' ranges alike.
                        lbl1From.Visible = True
                        ' "*" is replaced with a space here, keeping the text width, unlike the
                        ' subtotal caption set in DataInitialize, where it is removed.
                        lbl1.Text = Replace(gudt項目Data(gudt項目Data(mintRow).mintKey).mstrName, "*", " ")
                        ' The lower bound uses the same three-way choice on mintKey as the upper
                        ' bound, so a change to one should be made to both.
                        If gudt項目Data(mintRow).mintKey = 1 Then
                            lbl1From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "0000/00/00")
                        ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                            lbl1From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "00:00")
                        Else
                            lbl1From.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngFrom
                        End If
                    End If

                ' Slot 2 repeats the slot 1 logic on its own lbl2, lbl2From, lbl2To and lbl2Kara
                ' labels. Each later case does the same for its slot number, so a formatting
                ' change has to be made in every branch.
                Case 3
                    If gudt項目Data(gudt項目Data(mintRow).mintKey).mintFlag = 1 Then

                        '範囲指定の場合の処理
                        If gudt項目Data(gudt項目Data(mintRow).mintKey).mintToTxtFlag = 1 Then
                            lbl2Kara.Visible = True
                            lbl2To.Visible = True
                            If gudt項目Data(mintRow).mintKey = 1 Then
                                lbl2To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "0000/00/00")
                            ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                                lbl2To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "00:00")
                            Else
                                lbl2To.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngTo
                            End If
                        End If
                        '単一指定、範囲指定両対応の処理
                        lbl2.Visible = True
                        lbl2From.Visible = True
                        lbl2.Text = Replace(gudt項目Data(gudt項目Data(mintRow).mintKey).mstrName, "*", " ")
                        If gudt項目Data(mintRow).mintKey = 1 Then
                            lbl2From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "0000/00/00")
                        ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                            lbl2From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "00:00")
                        Else
                            lbl2From.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngFrom
                        End If
                    End If

                ' Slot 3, same rules as slot 1.
                Case 5
                    If gudt項目Data(gudt項目Data(mintRow).mintKey).mintFlag = 1 Then

                        '範囲指定の場合の処理
                        If gudt項目Data(gudt項目Data(mintRow).mintKey).mintToTxtFlag = 1 Then
                            lbl3Kara.Visible = True
                            lbl3To.Visible = True
                            If gudt項目Data(mintRow).mintKey = 1 Then
                                lbl3To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "0000/00/00")
                            ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                                lbl3To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "00:00")
                            Else
                                lbl3To.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngTo
                            End If
                        End If
                        '単一指定、範囲指定両対応の処理
                        lbl3.Visible = True
                        lbl3From.Visible = True
                        lbl3.Text = Replace(gudt項目Data(gudt項目Data(mintRow).mintKey).mstrName, "*", " ")
                        If gudt項目Data(mintRow).mintKey = 1 Then
                            lbl3From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "0000/00/00")
                        ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                            lbl3From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "00:00")
                        Else
                            lbl3From.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngFrom
                        End If
                    End If

                Case 7
                    If gudt項目Data(gudt項目Data(mintRow).mintKey).mintFlag = 1 Then

                        '範囲指定の場合の処理
                        If gudt項目Data(gudt項目Data(mintRow).mintKey).mintToTxtFlag = 1 Then
                            lbl4Kara.Visible = True
                            lbl4To.Visible = True
                            If gudt項目Data(mintRow).mintKey = 1 Then
                                lbl4To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "0000/00/00")
                            ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                                lbl4To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "00:00")
                            Else
                                lbl4To.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngTo
                            End If
                        End If
                        '単一指定、範囲指定両対応の処理
                        lbl4.Visible = True
                        lbl4From.Visible = True
                        lbl4.Text = Replace(gudt項目Data(gudt項目Data(mintRow).mintKey).mstrName, "*", " ")
                        If gudt項目Data(mintRow).mintKey = 1 Then
                            lbl4From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "0000/00/00")
                        ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                            lbl4From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "00:00")
                        Else
                            lbl4From.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngFrom
                        End If
                    End If

                ' Slot 5, same rules as slot 1.
                Case 9
                    If gudt項目Data(gudt項目Data(mintRow).mintKey).mintFlag = 1 Then

                        '範囲指定の場合の処理
                        If gudt項目Data(gudt項目Data(mintRow).mintKey).mintToTxtFlag = 1 Then
                            lbl5Kara.Visible = True
                            lbl5To.Visible = True
                            If gudt項目Data(mintRow).mintKey = 1 Then
                                lbl5To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "0000/00/00")
                            ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                                lbl5To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "00:00")
                            Else
                                lbl5To.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngTo
                            End If
                        End If
                        '単一指定、範囲指定両対応の処理
                        lbl5.Visible = True
                        lbl5From.Visible = True
                        lbl5.Text = Replace(gudt項目Data(gudt項目Data(mintRow).mintKey).mstrName, "*", " ")
                        If gudt項目Data(mintRow).mintKey = 1 Then
                            lbl5From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "0000/00/00")
                        ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                            lbl5From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "00:00")
                        Else
                            lbl5From.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngFrom
                        End If
                    End If

                Case 11
                    If gudt項目Data(gudt項目Data(mintRow).mintKey).mintFlag = 1 Then

                        '範囲指定の場合の処理
                        If gudt項目Data(gudt項目Data(mintRow).mintKey).mintToTxtFlag = 1 Then
                            lbl6Kara.Visible = True
                            lbl6To.Visible = True
                            If gudt項目Data(mintRow).mintKey = 1 Then
                                lbl6To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "0000/00/00")
                            ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                                lbl6To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "00:00")
                            Else
                                lbl6To.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngTo
                            End If
                        End If
                        '単一指定、範囲指定両対応の処理
                        lbl6.Visible = True
                        lbl6From.Visible = True
                        lbl6.Text = Replace(gudt項目Data(gudt項目Data(mintRow).mintKey).mstrName, "*", " ")
                        If gudt項目Data(mintRow).mintKey = 1 Then
                            lbl6From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "0000/00/00")
                        ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                            lbl6From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "00:00")
                        Else
                            lbl6From.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngFrom
                        End If
                    End If

                ' Slot 7, same rules as slot 1.
                Case 13
                    If gudt項目Data(gudt項目Data(mintRow).mintKey).mintFlag = 1 Then

                        '範囲指定の場合の処理
                        If gudt項目Data(gudt項目Data(mintRow).mintKey).mintToTxtFlag = 1 Then
                            lbl7Kara.Visible = True
                            lbl7To.Visible = True
                            If gudt項目Data(mintRow).mintKey = 1 Then
                                lbl7To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "0000/00/00")
                            ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                                lbl7To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "00:00")
                            Else
                                lbl7To.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngTo
                            End If
                        End If
                        '単一指定、範囲指定両対応の処理
                        lbl7.Visible = True
                        lbl7From.Visible = True
                        lbl7.Text = Replace(gudt項目Data(gudt項目Data(mintRow).mintKey).mstrName, "*", " ")
                        If gudt項目Data(mintRow).mintKey = 1 Then
                            lbl7From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "0000/00/00")
                        ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                            lbl7From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "00:00")
                        Else
                            lbl7From.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngFrom
                        End If
                    End If

                Case 15
                    If gudt項目Data(gudt項目Data(mintRow).mintKey).mintFlag = 1 Then

                        '範囲指定の場合の処理
                        If gudt項目Data(gudt項目Data(mintRow).mintKey).mintToTxtFlag = 1 Then
                            lbl8Kara.Visible = True
                            lbl8To.Visible = True
                            If gudt項目Data(mintRow).mintKey = 1 Then
                                lbl8To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "0000/00/00")
                            ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                                lbl8To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "00:00")
                            Else
                                lbl8To.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngTo
                            End If
                        End If
                        '単一指定、範囲指定両対応の処理
                        lbl8.Visible = True
                        lbl8From.Visible = True
                        lbl8.Text = Replace(gudt項目Data(gudt項目Data(mintRow).mintKey).mstrName, "*", " ")
                        If gudt項目Data(mintRow).mintKey = 1 Then
                            lbl8From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "0000/00/00")
                        ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                            lbl8From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "00:00")
                        Else
                            lbl8From.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngFrom
                        End If
                    End If

                ' Slot 9, same rules as slot 1.
                Case 17
                    If gudt項目Data(gudt項目Data(mintRow).mintKey).mintFlag = 1 Then

                        '範囲指定の場合の処理
                        If gudt項目Data(gudt項目Data(mintRow).mintKey).mintToTxtFlag = 1 Then
                            lbl9Kara.Visible = True
                            lbl9To.Visible = True
                            If gudt項目Data(mintRow).mintKey = 1 Then
                                lbl9To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "0000/00/00")
                            ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                                lbl9To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "00:00")
                            Else
                                lbl9To.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngTo
                            End If
                        End If
                        '単一指定、範囲指定両対応の処理
                        lbl9.Visible = True
                        lbl9From.Visible = True
                        lbl9.Text = Replace(gudt項目Data(gudt項目Data(mintRow).mintKey).mstrName, "*", " ")
                        If gudt項目Data(mintRow).mintKey = 1 Then
                            lbl9From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "0000/00/00")
                        ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                            lbl9From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "00:00")
                        Else
                            lbl9From.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngFrom
                        End If
                    End If

                ' Slot 10 is the last one: a mintIndex above 19 has no slot and is ignored.
                Case 19
                    If gudt項目Data(gudt項目Data(mintRow).mintKey).mintFlag = 1 Then

                        '範囲指定の場合の処理
                        If gudt項目Data(gudt項目Data(mintRow).mintKey).mintToTxtFlag = 1 Then
                            lbl10Kara.Visible = True
                            lbl10To.Visible = True
                            If gudt項目Data(mintRow).mintKey = 1 Then
                                lbl10To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "0000/00/00")
                            ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                                lbl10To.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngTo, "00:00")
                            Else
                                lbl10To.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngTo
                            End If
                        End If
                        '単一指定、範囲指定両対応の処理
                        lbl10.Visible = True
                        lbl10From.Visible = True
                        lbl10.Text = Replace(gudt項目Data(gudt項目Data(mintRow).mintKey).mstrName, "*", " ")
                        If gudt項目Data(mintRow).mintKey = 1 Then
                            lbl10From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "0000/00/00")
                        ElseIf gudt項目Data(mintRow).mintKey = 2 Then
                            lbl10From.Text = Format(gPara基本(gudt項目Data(mintRow).mintKey).lngFrom, "00:00")
                        Else
                            lbl10From.Text = gPara基本(gudt項目Data(mintRow).mintKey).lngFrom
                        End If
                    End If
            End Select
        Next

        'ラジオボタン
        For mintRow = 1 To 2
            ' Only the first radio group is handled. The branch for mintRow 2 is empty, so a
            ' second group prints nothing and changes no grouping.
            If mintRow = 1 Then
                ' The group is printed and used for grouping only when its mintFlag is 1.
                ' Otherwise lbl11 stays hidden and GrpHSUB keeps its designer DataField.
                Select Case gudtラジオボタン項目Data(mintRow).mintFlag
                    Case 1
                        lbl11.Visible = True
                        ' gintRbnFlag selects option 1, 2 or 3. Any other value leaves lbl11
                        ' visible with its designer text and GrpHSUB.DataField unchanged.
                        Select Case gintRbnFlag
                            Case 1
                                ' The chosen radio option decides which data field breaks the
                                ' subtotal group. This must be set here in DataInitialize, before
                                ' any record is fetched. It must also stay in step with the
                                ' subtotal caption and with the grouping field that FetchData fills.
                                GrpHSUB.DataField = gudtラジオボタン項目Data(mintRow).mstrSumNm1
                                ' The caption is the group box name, two spaces, then the chosen
                                ' option name; a box named A with option B prints as "A  B".
                                lbl11.Text = gudtラジオボタン項目Data(mintRow).mstrGbxNm & Space(2) & gudtラジオボタン項目Data(mintRow).mstrRbnNm1
                            Case 2
                                GrpHSUB.DataField = gudtラジオボタン項目Data(mintRow).mstrSumNm2
                                lbl11.Text = gudtラジオボタン項目Data(mintRow).mstrGbxNm & Space(2) & gudtラジオボタン項目Data(mintRow).mstrRbnNm2
                            Case 3
                                GrpHSUB.DataField = gudtラジオボタン項目Data(mintRow).mstrSumNm3
                                lbl11.Text = gudtラジオボタン項目Data(mintRow).mstrGbxNm & Space(2) & gudtラジオボタン項目Data(mintRow).mstrRbnNm3
                        End Select
                End Select
            ElseIf mintRow = 2 Then
            End If
        Next
    End Sub

    '------------------------------------------
    'メイン処理
    '------------------------------------------
    Private Sub RptSK0710_Out_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        ' Holds the caption text between the colon removal and the asterisk removal.
        Dim mstratmp As String

        ' When gintIniTotalPage is 1, only the total-page box is shown. Label6 moves to a left
        ' position of 9.66 report units, txtTotalPage becomes a running summary over the whole
        ' report, and the separate page number and its label are hidden.
        If gintIniTotalPage = 1 Then
            Label6.Left = 9.66
            txtTotalPage.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
            txtPage.Visible = False
            Label5.Visible = False
        End If

        '検索条件設定処理
        Call sub検索条件設定処理()
        'ヘッダー設定処理
        Call subヘッダー項目設定処理()

        '現在のradiobuttonの項目をヘッダー小計項目に
        Select Case gintRbnFlag
            ' The subtotal caption follows the same radio option that chose GrpHSUB.DataField:
            ' option 1 takes the name of condition entry 6, option 2 entry 7, and option 3 entry
            ' 16. After trimming, colons and asterisks are removed and 計 is appended, so "*ABC:"
            ' becomes "ABC計". Any other option keeps the designer caption.
            Case 1
                mstratmp = Replace(gudt項目Data(6).mstrName.Trim, ":", "")
                lblSUB_TOTAL.Text = Replace(mstratmp, "*", "") & "計"
            Case 2
                mstratmp = Replace(gudt項目Data(7).mstrName.Trim, ":", "")
                lblSUB_TOTAL.Text = Replace(mstratmp, "*", "") & "計"
            Case 3
                mstratmp = Replace(gudt項目Data(16).mstrName.Trim, ":", "")
                lblSUB_TOTAL.Text = Replace(mstratmp, "*", "") & "計"
        End Select

        ' Both footers are made visible on every run, whatever the designer setting is.
        GrpFSUB.Visible = True
        GrpFTENPO.Visible = True

        ' With gintIni下代表示 at 0, the H10 and H19 captions, the DKIN and SAI_DKIN labels and the
        ' two SAI_DKIN total boxes are hidden. FetchData still fills the DKIN and SAI_DKIN fields
        ' whatever this flag holds.
        If gintIni下代表示 = 0 Then
            lblH10.Visible = False
            lblH19.Visible = False

            lblDKIN.Visible = False
            lblSAI_DKIN.Visible = False


            txtSAI_DKIN_A.Visible = False
            txtSAI_DKIN_T.Visible = False
        End If

        'データフィールドに設定
        Me.Fields.Add("PGMID")
        ' Together with PGMID on the line above, every field that FetchData assigns is declared
        ' here once, before the first record is fetched. Any name set in FetchData or in the fixed
        ' header values below must appear in this list.
        Me.Fields.Add("VER")
        Me.Fields.Add("SEQ")
        Me.Fields.Add("DATE")
        Me.Fields.Add("TITLE")
        Me.Fields.Add("TENPO")
        Me.Fields.Add("SIIRE")
        Me.Fields.Add("TANA")
        Me.Fields.Add("TENPOCD")
        Me.Fields.Add("TENPONM")
        Me.Fields.Add("JAN")
        Me.Fields.Add("SYOHNNM")
        Me.Fields.Add("BUMON")
        Me.Fields.Add("MAKER")
        Me.Fields.Add("ITAK")
        Me.Fields.Add("UKIN")
        Me.Fields.Add("DKIN")
        Me.Fields.Add("HINBAN_NM")
        Me.Fields.Add("COLO_NM")
        Me.Fields.Add("SIZE_NM")
        Me.Fields.Add("KISETU_NM")
        Me.Fields.Add("ZEN_TANA_KOSU")
        Me.Fields.Add("SIIRE_KOSU")
        Me.Fields.Add("FURI_KOSU")
        Me.Fields.Add("URI_KOSU")
        Me.Fields.Add("TYU_KOSU")
        Me.Fields.Add("TANA_KOSU")
        Me.Fields.Add("SAI_KOSU")
        Me.Fields.Add("SAI_DKIN")

        ' mint処理件数 counts detail rows since the last subtotal footer: Detail_Format adds one per
        ' row and GrpFSUB_Format clears it. The other three counters get their starting values
        ' here.
        mint処理件数 = 0
        mintPage = 0
        mintGyo = 0
        mbln1LinePrint = True

        'ヘッダー項目に値を設定
        Me.Fields("PGMID").Value = gstrPGMID
        ' The header fields are set once here and FetchData never reassigns them, so every record
        ' carries the same program id, version, sequence and print time.
        Me.Fields("VER").Value = gstrVER
        ' "#######0" prints the sequence with no grouping and shows 0, not an empty string, when
        ' it is zero.
        Me.Fields("SEQ").Value = Format(gobjCommDB.mintPrintSEQ_999, "#######0")
        ' Now is read only once, so every page shows the same print time. In the pattern the
        ' colons are time-separator specifiers, and the Japanese characters pass through as
        ' literal text.
        Me.Fields("DATE").Value = Format(Now, "印字日時 : yyyy年MM月dd日 HH:mm:ss")

        ' Slot 0 of the progress display holds the total row count; FetchData writes the number of
        ' rows fetched so far into slot 1.
        gcntFP.mcntFPintPbar(0) = mintDitailMax

    End Sub

    ''' <summary>
    ''' Called by ActiveReports once per record. Each call reads row mintI of gDBTableM, fills every
    ''' per-record field, advances mintI and reports EOF False, until mintI reaches mintDitailMax.
    ''' With mintDitailMax 3, rows 0, 1 and 2 are fetched and the fourth call sets EOF; with 0, the
    ''' report ends at once with no detail rows. mintI is not reset in DataInitialize, so it must
    ''' already point at the first row when the report starts.
    ''' </summary>
    Private Sub RptSK0710_Out_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData

        Dim mdr As DataRow
        ' A one-element key array for DataRowCollection.Find, which takes one value per
        ' primary-key column of gdtbTenpo.
        Dim mObjArry(0) As Object

        Dim mblnExist As Boolean

        Dim mdrTenpo As DataRow
        Dim mstrHINBAN As String
        Dim mintKISETU As Integer

        'データフィールドに設定
        If mintI > mintDitailMax - 1 Then
            eArgs.EOF = True
            Exit Sub
        End If

        ' Cleared first, so a store that is missing from gdtbTenpo, when message 87 also cannot be
        ' read, shows blank instead of the previous record's name.
        Me.Fields("TENPONM").Value = ""

        mdr = gDBTableM.Rows(mintI)
        Me.Fields("TITLE").Value = gHeaderTitle
        Me.Fields("TENPO").Value = mdr.Item("GTENPO")

        ' Only the field belonging to the selected radio option is filled on each record; the
        ' other two of BUMON, SIIRE and TANA keep their last value.
        If gintRbnFlag = 1 Then
            Me.Fields("BUMON").Value = Format(mdr.Item("GBUMON"), "###0")
        ElseIf gintRbnFlag = 2 Then
            Me.Fields("SIIRE").Value = Format(mdr.Item("GSIIRE"), "#####0")
        ElseIf gintRbnFlag = 3 Then
            Me.Fields("TANA").Value = Format(mdr.Item("GTANA"), "###0")
        End If
        ' TENPOCD is a formatted copy of the same store code that TENPO holds raw.
        Me.Fields("TENPOCD").Value = Format(mdr.Item("GTENPO"), "####0")

        ' The store code is converted to Integer before the lookup. Find returns Nothing when no
        ' row has that key.
        mObjArry(0) = CInt(mdr.Item("GTENPO"))

        mdrTenpo = gdtbTenpo.Rows.Find(mObjArry)
        If mdrTenpo Is Nothing Then
            With gobjCommDB
                ' For a missing store, the text of message 87 is used as the name; if that message
                ' cannot be read, the name stays blank from the clear above.
                If .FncGET_MSG(87, 87) = True Then
                    Me.Fields("TENPONM").Value = .mstrMsg_1
                End If
            End With
        Else
            Me.Fields("TENPONM").Value = mdrTenpo.Item("NM").ToString
        End If

        ' A 13-position pattern with no separators, so codes print as plain digits and a zero code
        ' prints as 0.
        Me.Fields("JAN").Value = Format(mdr.Item("GSYOHN"), "############0")

        ' Defaults for the product-not-found path, so the part-number and season fields never
        ' carry over from the previous record.
        mstrHINBAN = ""
        mintKISETU = 0

        '現在単価取得
        With gobjSyohn
            ' The lookup works on a one-element array inside gobjSyohn. Company, store and product
            ' code are written in as keys, fnc商品_get returns True when the product exists, and the
            ' results are then read back from the same element.
            ReDim .mudtSYOHN(0)

            .mudtSYOHN(0).mintKAISYA = gintIni会社
            .mudtSYOHN(0).mintTENPO = mdr.Item("GTENPO")
            .mudtSYOHN(0).mlngCD = mdr.Item("GSYOHN")

            mblnExist = .fnc商品_get()

            If mblnExist Then
                Me.Fields("SYOHNNM").Value = .mudtSYOHN(0).mstrNM
                Me.Fields("MAKER").Value = Format(.mudtSYOHN(0).mintMAKER, "########0")
                Me.Fields("ITAK").Value = .mudtSYOHN(0).mintITAK
                ' "###,##0" groups thousands, so 1234567 prints as 1,234,567.
                Me.Fields("UKIN").Value = Format(.mudtSYOHN(0).mdecUKIN, "###,##0")
                Me.Fields("DKIN").Value = Format(.mudtSYOHN(0).mdecDKIN, "###,##0")

                ' Colour and size names come from gfncその他名取得 (first argument 8 for colour, 6 for
                ' size) when their select flag is 0, and otherwise from the product's own text. A
                ' comma is appended in both cases.
                If gintColor_Select = 0 Then
                    Me.Fields("COLO_NM").Value = gfncその他名取得(8, .mudtSYOHN(0).mintCOLONO) & ","
                Else
                    Me.Fields("COLO_NM").Value = .mudtSYOHN(0).mstrCOLOR & ","
                End If
                If gintSize_Select = 0 Then
                    Me.Fields("SIZE_NM").Value = gfncその他名取得(6, .mudtSYOHN(0).mintSIZENO) & ","
                Else
                    Me.Fields("SIZE_NM").Value = .mudtSYOHN(0).mstrSSIZE & ","
                End If

                mstrHINBAN = .mudtSYOHN(0).mstrHINBAN
                mintKISETU = .mudtSYOHN(0).mintKISETU
            Else
                With gobjCommDB
                    ' The product fields are cleared whether or not message 87 is found.
                    .FncGET_MSG(87, 87)
                    ' On this path the numeric product fields hold the number 0, while the found
                    ' path stores formatted text.
                    Me.Fields("SYOHNNM").Value = ""
                    Me.Fields("MAKER").Value = 0
                    Me.Fields("ITAK").Value = 0
                    Me.Fields("UKIN").Value = 0
                    Me.Fields("DKIN").Value = 0
                    Me.Fields("COLO_NM").Value = ""
                    Me.Fields("SIZE_NM").Value = ""

                    mstrHINBAN = ""
                    mintKISETU = 0
                End With
            End If
        End With

        Me.Fields("HINBAN_NM").Value = mstrHINBAN
        ' The season name is looked up even when the product was not found, with code 0.
        Me.Fields("KISETU_NM").Value = gfncその他名取得(3, mintKISETU)

        ' "####,##0" groups thousands and shows 0 for zero, so 12345 prints as 12,345.
        Me.Fields("ZEN_TANA_KOSU").Value = Format(mdr.Item("SZAI_TA_KOSU"), "####,##0")
        ' SIIRE_KOSU is the sum of three columns, so 10, 2 and -1 give 11. CDec throws if a column
        ' holds DBNull, so every quantity column used from here on must hold a number.
        Me.Fields("SIIRE_KOSU").Value = Format(CDec(mdr.Item("SSIR_KOSU")) + CDec(mdr.Item("SSIR_B_KOSU")) + CDec(mdr.Item("SSIR_N_KOSU")), "####,##0")
        Me.Fields("FURI_KOSU").Value = Format(mdr.Item("SIDO_KOSU"), "####,##0")
        ' URI_KOSU adds two columns, so 7 and 3 give 10.
        Me.Fields("URI_KOSU").Value = Format(CDec(mdr.Item("SURI_KOSU")) + CDec(mdr.Item("SURI_N_KOSU")), "####,##0")
        Me.Fields("TYU_KOSU").Value = Format(mdr.Item("EZAI_TY_KOSU"), "####,##0")
        Me.Fields("TANA_KOSU").Value = Format(mdr.Item("EZAI_TA_KOSU"), "####,##0")

        ' SAI_KOSU is the EZAI_TA column minus the EZAI_TY column, and it goes negative when the
        ' second is larger: 8 - 10 gives -2.
        Me.Fields("SAI_KOSU").Value = Format(CDec(mdr.Item("EZAI_TA_KOSU")) - CDec(mdr.Item("EZAI_TY_KOSU")), "####,##0")

        ' The same subtraction on the DKEI columns. The pattern has no decimal places, so a result
        ' such as 1234.6 prints as 1,235.
        Me.Fields("SAI_DKIN").Value = Format(CDec(mdr.Item("EZAI_TA_DKEI")) - CDec(mdr.Item("EZAI_TY_DKEI")), "####,##0")

        ' The cursor moves once per fetched record, and the new count is pushed into progress slot
        ' 1 before the display refresh below.
        mintI += 1

        gcntFP.mcntFPintPbar(1) = mintI
        gcntFP.cntsubFP_Disp(6)
        ' EOF False tells the engine that a record is ready in Fields.
        eArgs.EOF = False
    End Sub

    '------------------------------------------
    '　小計処理(Footer)イベント
    '------------------------------------------
    Private Sub GrpFSUB_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrpFSUB.Format
        ' Restarts the row count at each subtotal footer, so it counts the rows of one group.
        mint処理件数 = 0

        ' The footer's colour was set by subChangeColor on the last detail row. Setting Detail to
        ' the same colour makes the next detail row flip to the opposite one. The store footer
        ' gets the opposite of this footer so that, if it prints next, the stripe carries on; a
        ' grey footer is therefore followed by a plain store footer or a plain detail row.
        If GrpFSUB.BackColor = Color.Gainsboro Then
            Detail.BackColor = Color.Gainsboro
            GrpFTENPO.BackColor = Nothing
        Else
            Detail.BackColor = Nothing
            GrpFTENPO.BackColor = Color.Gainsboro
        End If

    End Sub

End Class
