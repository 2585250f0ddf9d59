''' <summary>
''' Drives Form1's Run button end to end against the e3 and e3_draw stub programs. It checks where
''' result files end up relative to the input file and the dat work folder. Each test starts from an
''' empty dat folder, fills the file box, picks options, arms an answer for the message box shown at
''' the end, and clicks Run. The libc declarations let one test redirect the process's file
''' descriptor 1, so the child drawing program's output lands in a file.
''' </summary>
Public Class RunTests

    ''' <summary>
    ''' These are POSIX calls, so the tests using them need a loadable libc.
    ''' </summary>
    Private Declare Function dup Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function dup2 Lib "libc" (ByVal fd As Integer, ByVal fd2 As Integer) As Integer
    Private Declare Function open Lib "libc" (ByVal path As String, ByVal flags As Integer, ByVal mode As Integer) As Integer
    Private Declare Function close Lib "libc" (ByVal fd As Integer) As Integer

    ' 計算項目 1-4: e3.exe の結果が入力ファイルの横に戻り、dat は空になる（名前に空白があっても）
    <Theory>
    <InlineData("case1")>
    <InlineData("case 1")>
    Public Sub CalculationBringsResultBesideInputAndEmptiesDat(ByVal name As String)
        StartFolder()
        Dim input As String = WriteInput(name & ".dat", "a", "b")
        Using f As New Form1
            f.Show()
            Choose(f, input)
            ' The stub writes the item number it receives, so the "計算項目 3" assertion below shows
            ' this button passes item 3.
            f.RadioButton3.Checked = True
            Dim message As Func(Of String) = AnswerMessage(DialogResult.OK)
            f.Button2.PerformClick()
            Assert.Equal("終了", message())
        End Using
        Dim result As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(input), name & "_result.txt"))
        Assert.Contains("計算項目 3", result)
        ' The input was written with two lines, "a" and "b", and the stub reports the line count,
        ' giving "2 行".
        Assert.Contains("2 行", result)
        Assert.True(File.Exists(input))
        Assert.Empty(Directory.GetFileSystemEntries("dat"))
    End Sub

    ' 入力ファイルの確認で LP: e3_draw.exe が LP の形態図ファイルを受け取り、.gchi ファイルは入力の横に戻る
    <Theory>
    <InlineData("case2")>
    <InlineData("case 2")>
    Public Sub CheckWithLpDrawsLpFileAndBringsGchiBack(ByVal name As String)
        StartFolder()
        Dim input As String = WriteInput(name & ".dat", "wall")
        Dim output As String = Path.GetTempFileName()
        Using f As New Form1
            f.Show()
            Choose(f, input)
            ' The stub writes .gchi files only for item 5, so without this choice the File.Exists
            ' checks at the end would fail.
            f.RadioButton5.Checked = True
            f.RadioButton7.Checked = True
            AnswerMessage(DialogResult.OK)
            ' 子プログラムの標準出力をファイルに受けます
            Console.Out.Flush()
            ' Keeps a copy of the original stdout so it can be restored afterwards.
            Dim saved As Integer = dup(1)
            Dim fd As Integer = open(output, 577, 420)
            ' Descriptor 1 is swapped at the OS level because a child process inherits the real
            ' descriptor, not Console's managed writer.
            dup2(fd, 1)
            Try
                f.Button2.PerformClick()
            Finally
                ' Restored in Finally so that a failing click does not leave later output going
                ' into the file.
                dup2(saved, 1)
                close(fd)
                close(saved)
            End Try
        End Using
        Dim drawn As String = File.ReadAllText(output)
        ' The stub prints the path it was given, so this checks that e3_draw received the LP file
        ' by its relative dat path.
        Assert.Contains("形態図 " & Path.Combine("dat", name & "_placeLP.gchi"), drawn)
        ' vbLf matches the stub, which joins lines with vbLf on every platform.
        Assert.Contains("面 LP" & vbLf & "wall", drawn)
        For Each place As String In New String() {"ALL", "LP", "OP"}
            Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(input), name & "_place" & place & ".gchi")))
        Next
    End Sub

    ' ファイル欄が空のまま実行: ファイルを指定するよう言い、何も始めない
    <Fact>
    Public Sub EmptyFileBoxAsksForFileAndStartsNothing()
        StartFolder()
        Using f As New Form1
            f.Show()
            Choose(f, "")
            Dim message As Func(Of String) = AnswerMessage(DialogResult.OK)
            f.Button2.PerformClick()
            Assert.Equal("ファイルを指定してください", message())
        End Using
        ' An empty dat shows that no file was copied there and nothing was run.
        Assert.Empty(Directory.GetFileSystemEntries("dat"))
    End Sub

    ' dat の中の入力を選んだとき: 結果は dat に残る
    <Fact>
    Public Sub InputInsideDatKeepsResultsInDat()
        ' StartFolder returns the base folder, so the input is placed inside dat itself.
        Dim input As String = Path.Combine(StartFolder(), "dat", "case3.dat")
        File.WriteAllLines(input, New String() {"a"})
        Using f As New Form1
            f.Show()
            Choose(f, input)
            Dim message As Func(Of String) = AnswerMessage(DialogResult.OK)
            f.Button2.PerformClick()
            Assert.Equal("終了", message())
        End Using
        ' No option button is set in this test, so the "計算項目 1" result shows that item 1 is the
        ' form's default.
        Assert.Contains("計算項目 1", File.ReadAllText(Path.Combine("dat", "case3_result.txt")))
        Assert.True(File.Exists(input))
    End Sub
End Class
