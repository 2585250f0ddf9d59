' e3.exe（計算プログラム）の代わりのスタブです。計算はしません。
' 引数: 入力ファイル 計算項目（1 形態係数, 2 日影, 3 形態係数と日影, 4 日射と長波長放射, 5 入力ファイルの確認）
' 入力ファイルの横に <入力名>_result.txt を書き、計算項目 5 では形態図用の .gchi ファイルも三つ書きます。
Module e3

    Function Main(ByVal args() As String) As Integer
        If args.Length = 0 OrElse Not System.IO.File.Exists(args(0)) Then
            Console.Error.WriteLine("入力ファイルがありません: " & String.Join(" ", args))
            Return 1
        End If
        Dim lines() As String = System.IO.File.ReadAllLines(args(0))
        Dim base As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(args(0)), _
            System.IO.Path.GetFileNameWithoutExtension(args(0)))
        System.IO.File.WriteAllText(base & "_result.txt", _
            "計算項目 " & args(1) & vbLf & "入力 " & args(0) & " " & lines.Length & " 行" & vbLf)
        If args(1) = "5" Then
            '面ごとの形態図ファイル: ALL は LP と OP の両方
            For Each place As String In New String() {"ALL", "LP", "OP"}
                System.IO.File.WriteAllText(base & "_place" & place & ".gchi", _
                    "面 " & If(place = "ALL", "LP OP", place) & vbLf & String.Join(vbLf, lines) & vbLf)
            Next
        End If
        Return 0
    End Function
End Module
