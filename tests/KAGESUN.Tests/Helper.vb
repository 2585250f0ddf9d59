''' <summary>
''' Shared helpers for the Form1 UI tests. They set the working folder with an empty dat folder,
''' write input files, fill the file box as a dialog choice would, and answer forms that Form1
''' opens. A click that opens a modal form blocks until that form closes, so Answer must be called
''' before the click. Its timer then fires inside the modal form's message loop and finds the new
''' form. Only one pending timer is kept at a time.
''' </summary>
Module Helper

    ''' <summary>
    ''' The single unanswered timer. The next Answer call stops it, so a handler left from one test
    ''' cannot answer a later test's form.
    ''' </summary>
    Private pending As Timer

    ' 出力フォルダーを起動フォルダーにし、空の dat フォルダーを置きます。
    Function StartFolder() As String
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        ' Relative paths such as "dat" now resolve beside the built program and its stub programs.
        Directory.SetCurrentDirectory(dir)
        ' Recursive delete, so files left by an earlier test cannot make a later Assert.Empty on
        ' dat fail.
        If Directory.Exists("dat") Then Directory.Delete("dat", True)
        Directory.CreateDirectory("dat")
        Return dir
    End Function

    ' 入力ファイル選択で path を選んだときと同じく、ファイル欄に入れて実行を押せるようにします。
    Sub Choose(ByVal f As Form1, ByVal path As String)
        f.filename.Text = path
        f.Button2.Enabled = True
    End Sub

    ' 入力ファイルを新しい一時フォルダーに書きます。
    Function WriteInput(ByVal name As String, ByVal ParamArray lines() As String) As String
        ' A random folder name keeps tests apart even when they use the same input name, since
        ' result files are written beside the input.
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        File.WriteAllLines(Path.Combine(dir, name), lines)
        Return Path.Combine(dir, name)
    End Function

    ' Form1 の次に開くフォーム（メッセージ ボックスやファイル ダイアログ）を、開いたところで handler に渡します。
    ' 前のテストで答えずに残ったタイマーは止めます。
    Sub Answer(ByVal handler As Action(Of Form))
        If pending IsNot Nothing Then pending.Stop()
        Dim t As New Timer With {.Interval = 300}
        pending = t
        AddHandler t.Tick, Sub()
                               Dim found As Form = Nothing
                               For Each f As Form In Application.OpenForms
                                   ' If several forms other than Form1 are open, the last one
                                   ' listed in OpenForms is picked.
                                   If Not TypeOf f Is Form1 Then found = f
                               Next
                               If found IsNot Nothing Then
                                   ' The timer is stopped before the handler runs, so the handler
                                   ' runs once even if the form takes longer than one 300 ms tick
                                   ' to close.
                                   t.Stop()
                                   handler(found)
                               End If
                           End Sub
        t.Start()
    End Sub

    ' メッセージ ボックスの文を読み、ボタン result で閉じます。
    Function AnswerMessage(ByVal result As DialogResult) As Func(Of String)
        Dim text As String = Nothing
        Answer(Sub(f)
                   ' Reads the form's private instance field msgbox_text by reflection, so this
                   ' helper only works on forms that declare that field.
                   text = CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                   ' Setting DialogResult on a modal form closes it, and ShowDialog returns this
                   ' value to the code that opened it.
                   f.DialogResult = result
               End Sub)
        ' Returns a function rather than the text, because the text is only set once the timer
        ' fires. Call it after the click has returned.
        Return Function() text
    End Function
End Module
