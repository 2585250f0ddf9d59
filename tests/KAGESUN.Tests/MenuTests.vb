''' <summary>
''' Checks Form1's menus and file choice. One test picks an input through the real open-file dialog,
''' one answers the closing prompt with No and then Yes, and one checks that the manual beside the
''' program is a PDF. Each dialog is answered through Answer, which is armed before the click that
''' opens it.
''' </summary>
Public Class MenuTests

    ' 入力ファイル選択: ダイアログで選んだファイルがファイル欄に入り、実行が押せるようになる
    <Fact>
    Public Sub ChoosingInputFillsFileBoxAndEnablesRun()
        Dim input As String = WriteInput("case4.dat", "a")
        Using f As New Form1
            f.Show()
            ' ダイアログが覚えているフォルダーが消えていると、フルパスを入れても開けないので、先に入力のフォルダーへ移ります
            Answer(Sub(dialog)
                       ' Finds the file-name box as the dialog's only editable drop-down combo
                       ' box. Single throws if the dialog has none or several.
                       Dim name As ComboBox = dialog.Controls.OfType(Of ComboBox)().Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                       Dim open As Button = dialog.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Open")
                       name.Text = Path.GetDirectoryName(input)
                       open.PerformClick()
                       name.Text = input
                       open.PerformClick()
                   End Sub)
            ' This click blocks while the dialog is open. The handler set up above runs during
            ' that time and closes the dialog.
            f.Button1.PerformClick()
            Assert.Equal(input, f.filename.Text)
            Assert.True(f.Button2.Enabled)
        End Using
    End Sub

    ' ファイル→閉じる: いいえなら残り、はいなら終わる
    <Fact>
    Public Sub CloseAsksAndEndsOnlyOnYes()
        Using f As New Form1
            f.Show()
            Dim message As Func(Of String) = AnswerMessage(DialogResult.No)
            f.終了ToolStripMenuItem.PerformClick()
            Assert.Equal("KAGE-SUNを終了しますか？", message())
            Assert.False(f.IsDisposed)
            ' The returned text is not read here. Only the Yes answer matters, and it should let
            ' the form close.
            AnswerMessage(DialogResult.Yes)
            f.終了ToolStripMenuItem.PerformClick()
            Assert.True(f.IsDisposed)
        End Using
    End Sub

    ' ヘルプ→マニュアルが開く manual.pdf は、ビルドしたプログラムの横にある PDF
    <Fact>
    Public Sub ManualStandsBesideProgramAsPdf()
        Dim manual As String = Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "manual.pdf")
        ' Only the ASCII header is compared, so decoding the binary file as text is enough for the
        ' check.
        Assert.StartsWith("%PDF-", File.ReadAllText(manual))
    End Sub
End Class
