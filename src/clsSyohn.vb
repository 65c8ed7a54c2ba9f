'*************************************************************************************************
'　処理名　：商品マスタ取得クラス
'*************************************************************************************************
Public Class clsSyohn

    ''' <summary>
    ''' Holds one product. The caller sets the first three fields as the lookup key, and fnc商品_get
    ''' fills the rest.
    ''' </summary>
    Public Structure typ商品
        Dim mintKAISYA As Integer
        Dim mintTENPO As Integer
        Dim mlngCD As Long
        Dim mstrNM As String
        Dim mintMAKER As Integer
        Dim mintITAK As Integer
        Dim mdecUKIN As Decimal
        Dim mdecDKIN As Decimal
        Dim mintCOLONO As Integer
        Dim mintSIZENO As Integer
        Dim mstrCOLOR As String
        Dim mstrSSIZE As String
        Dim mstrHINBAN As String
        Dim mintKISETU As Integer
    End Structure

    ''' <summary>
    ''' The caller sizes this array and sets each element's key before calling fnc商品_get. If the
    ''' array is still Nothing, the loop fails on Length.
    ''' </summary>
    Public mudtSYOHN() As typ商品

    '------------------------------------------
    '　mudtSYOHNの会社・店舗・商品コードで商品マスタを検索し、全件あればTrue
    '------------------------------------------
    Public Function fnc商品_get() As Boolean
        Const SQL As String = "SELECT NM, MAKER, ITAK, UKIN, DKIN, COLONO, SIZENO, COLOR, SSIZE, HINBAN, KISETU " &
                              "FROM M_SYOHN WHERE KAISYA = @kaisya AND TENPO = @tenpo AND CD = @cd"
        ' Runs one query per element on the shared connection from gobjCommDB, which must still be
        ' open.
        For i As Integer = 0 To mudtSYOHN.Length - 1
            Using cmd As New NpgsqlCommand(SQL, gobjCommDB.mcon)
                cmd.Parameters.AddWithValue("kaisya", mudtSYOHN(i).mintKAISYA)
                cmd.Parameters.AddWithValue("tenpo", mudtSYOHN(i).mintTENPO)
                cmd.Parameters.AddWithValue("cd", mudtSYOHN(i).mlngCD)
                Using dr As NpgsqlDataReader = cmd.ExecuteReader()
                    ' Stops at the first key with no master row. Earlier elements are already
                    ' filled, and later ones keep whatever they held.
                    If Not dr.Read() Then Return False
                    mudtSYOHN(i).mstrNM = dr("NM").ToString
                    ' Integer and Decimal columns are assigned straight from the reader, so a NULL
                    ' in them fails the conversion. Text columns turn NULL into an empty string
                    ' through DBNull.ToString.
                    mudtSYOHN(i).mintMAKER = dr("MAKER")
                    mudtSYOHN(i).mintITAK = dr("ITAK")
                    mudtSYOHN(i).mdecUKIN = dr("UKIN")
                    mudtSYOHN(i).mdecDKIN = dr("DKIN")
                    mudtSYOHN(i).mintCOLONO = dr("COLONO")
                    mudtSYOHN(i).mintSIZENO = dr("SIZENO")
                    mudtSYOHN(i).mstrCOLOR = dr("COLOR").ToString
                    mudtSYOHN(i).mstrSSIZE = dr("SSIZE").ToString
                    mudtSYOHN(i).mstrHINBAN = dr("HINBAN").ToString
                    mudtSYOHN(i).mintKISETU = dr("KISETU")
                End Using
            End Using
        Next
        Return True
    End Function
End Class
