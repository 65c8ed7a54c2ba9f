'*************************************************************************************************
'　処理名　：共通DBクラス(接続・メッセージ取得)
'*************************************************************************************************
Public Class clsCommDB
    ''' <summary>
    ''' Opened in the constructor and shared by the whole program through gobjCommDB; fnc帳票出力 closes
    ''' it after the report has run.
    ''' </summary>
    Public mcon As NpgsqlConnection
    Public mstrMsg_1 As String
    Public mintPrintSEQ_999 As Integer

    ''' <summary>
    ''' Opens at once, so a bad connection string or an unreachable server fails here, before any
    ''' query runs.
    ''' </summary>
    Public Sub New(ByVal strConnect As String)
        mcon = New NpgsqlConnection(strConnect)
        mcon.Open()
    End Sub

    '------------------------------------------
    '　メッセージマスタから番号intFrom～intToの最初のメッセージを取得
    '------------------------------------------
    Public Function FncGET_MSG(ByVal intFrom As Integer, ByVal intTo As Integer) As Boolean
        ' Takes the lowest code in the range. With no row, ExecuteScalar gives Nothing and
        ' mstrMsg_1 keeps its old value. A NULL MSG comes back as DBNull and is stored as an empty
        ' string.
        Using cmd As New NpgsqlCommand("SELECT MSG FROM M_MSG WHERE CD BETWEEN @from AND @to ORDER BY CD LIMIT 1", mcon)
            cmd.Parameters.AddWithValue("from", intFrom)
            cmd.Parameters.AddWithValue("to", intTo)
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing Then Return False
            mstrMsg_1 = obj.ToString
            Return True
        End Using
    End Function

    '------------------------------------------
    '　SQLの結果をDataTableに取得
    '------------------------------------------
    Public Function FncGET_Table(ByVal strSQL As String) As DataTable
        Dim dtb As New DataTable
        Using da As New NpgsqlDataAdapter(strSQL, mcon)
            da.Fill(dtb)
        End Using
        Return dtb
    End Function
End Class
