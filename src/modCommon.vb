'*************************************************************************************************
'　処理名　：共通変数・共通関数
'*************************************************************************************************
Public Module modCommon

    '帳票ヘッダー項目(見出し30項目)
    Public Structure typ帳票ヘッダー項目
        ''' <summary>
        ''' fnc帳票出力 fills these by reflection from settings H1 to H30, using the name "mstrHeaderNm"
        ''' plus the number, so renaming a field breaks that lookup.
        ''' </summary>
        Dim mstrHeaderNm1 As String
        Dim mstrHeaderNm2 As String
        Dim mstrHeaderNm3 As String
        Dim mstrHeaderNm4 As String
        Dim mstrHeaderNm5 As String
        Dim mstrHeaderNm6 As String
        Dim mstrHeaderNm7 As String
        Dim mstrHeaderNm8 As String
        Dim mstrHeaderNm9 As String
        Dim mstrHeaderNm10 As String
        Dim mstrHeaderNm11 As String
        Dim mstrHeaderNm12 As String
        Dim mstrHeaderNm13 As String
        Dim mstrHeaderNm14 As String
        Dim mstrHeaderNm15 As String
        Dim mstrHeaderNm16 As String
        Dim mstrHeaderNm17 As String
        Dim mstrHeaderNm18 As String
        Dim mstrHeaderNm19 As String
        Dim mstrHeaderNm20 As String
        Dim mstrHeaderNm21 As String
        Dim mstrHeaderNm22 As String
        Dim mstrHeaderNm23 As String
        Dim mstrHeaderNm24 As String
        Dim mstrHeaderNm25 As String
        Dim mstrHeaderNm26 As String
        Dim mstrHeaderNm27 As String
        Dim mstrHeaderNm28 As String
        Dim mstrHeaderNm29 As String
        Dim mstrHeaderNm30 As String
    End Structure

    '検索条件項目(mintIndex:見出しの位置、mintKey:条件の項目番号)
    Public Structure typ項目
        ''' <summary>
        ''' mintIndex is the number before the comma in setting ItemN; Val gives 0 when that setting
        ''' is absent. mintKey is N itself.
        ''' </summary>
        Dim mintIndex As Integer
        Dim mintKey As Integer
        ''' <summary>
        ''' fnc帳票出力 sets mintFlag to 1 when the command line gives a condition for this item, and
        ''' sets mintToTxtFlag to 1 when the condition also has an upper bound.
        ''' </summary>
        Dim mintFlag As Integer
        Dim mintToTxtFlag As Integer
        Dim mstrName As String
    End Structure

    '検索条件の値
    Public Structure typPara基本
        ''' <summary>
        ''' These are a condition's bounds; lngTo stays 0 when only From is given.
        ''' </summary>
        Dim lngFrom As Long
        Dim lngTo As Long
    End Structure

    'ラジオボタン項目(集計単位)
    Public Structure typラジオボタン項目
        ''' <summary>
        ''' mintFlag is 1 when setting RadioGroup exists, else 0. gintRbnFlag picks one of
        ''' mstrSumNm1 to 3, which, prefixed with G, becomes the middle sort column of the stock
        ''' query.
        ''' </summary>
        Dim mintFlag As Integer
        Dim mstrGbxNm As String
        Dim mstrRbnNm1 As String
        Dim mstrRbnNm2 As String
        Dim mstrRbnNm3 As String
        Dim mstrSumNm1 As String
        Dim mstrSumNm2 As String
        Dim mstrSumNm3 As String
    End Structure

    Public gDBTableM As DataTable
    Public gdtbTenpo As DataTable
    ''' <summary>
    ''' fnc帳票出力 fills only element 1 of the header and radio arrays, and elements 1 to 30 of the
    ''' condition arrays, indexed by item number.
    ''' </summary>
    Public gudt帳票ヘッダー項目Data(1) As typ帳票ヘッダー項目
    Public gudt項目Data(30) As typ項目
    Public gPara基本(30) As typPara基本
    Public gudtラジオボタン項目Data(2) As typラジオボタン項目

    Public gintRbnFlag As Integer
    Public gintIniTotalPage As Integer
    Public gintIni下代表示 As Integer
    Public gintIni会社 As Integer
    Public gintColor_Select As Integer
    Public gintSize_Select As Integer
    Public gstrPGMID As String
    Public gstrVER As String
    Public gHeaderTitle As String

    ''' <summary>
    ''' Created by fnc帳票出力. gfncその他名取得 and clsSyohn query through this object's connection, so they
    ''' work only while it is open.
    ''' </summary>
    Public gobjCommDB As clsCommDB
    Public gobjSyohn As clsSyohn
    Public gcntFP As cntFP

    '------------------------------------------
    '　その他名称マスタから名称を取得(8:カラー 6:サイズ 3:季節)
    '------------------------------------------
    Public Function gfncその他名取得(ByVal intGrp As Integer, ByVal intCd As Integer) As String
        ' Returns an empty string when no row matches. A NULL name also becomes empty through
        ' DBNull.ToString.
        Using cmd As New NpgsqlCommand("SELECT NM FROM M_SONOTA WHERE GRP = @grp AND CD = @cd", gobjCommDB.mcon)
            cmd.Parameters.AddWithValue("grp", intGrp)
            cmd.Parameters.AddWithValue("cd", intCd)
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing Then Return ""
            Return obj.ToString
        End Using
    End Function

End Module
