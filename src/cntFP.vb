'*************************************************************************************************
'　処理名　：進捗表示(コンソール起動のため標準エラーに件数を表示)
'*************************************************************************************************
Public Class cntFP
    '(0):最大件数 (1):処理件数
    Public mcntFPintPbar(1) As Integer

    ''' <summary>
    ''' Ignores intKbn. It writes to standard error so that standard output carries only the report.
    ''' </summary>
    Public Sub cntsubFP_Disp(ByVal intKbn As Integer)
        Console.Error.WriteLine("処理中 " & mcntFPintPbar(1) & " / " & mcntFPintPbar(0))
    End Sub
End Class
