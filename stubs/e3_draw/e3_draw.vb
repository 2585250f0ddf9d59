' e3_draw.exe（形態図の描画プログラム）の代わりのスタブです。図は描きません。
' 引数の .gchi ファイルを読み、描くはずのもの（ファイル名と中身）を標準出力に書きます。
Module e3_draw

    ''' <summary>
    ''' Writes the given file's path and text to standard output, or returns 1 when the file is
    ''' absent.
    ''' </summary>
    Function Main(ByVal args() As String) As Integer
        If args.Length = 0 OrElse Not System.IO.File.Exists(args(0)) Then
            Console.Error.WriteLine("形態図ファイルがありません: " & String.Join(" ", args))
            Return 1
        End If
        Console.WriteLine("形態図 " & args(0))
        Console.Write(System.IO.File.ReadAllText(args(0)))
        Return 0
    End Function
End Module
