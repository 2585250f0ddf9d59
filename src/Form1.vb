' Lets the user pick an input data file, copies it into a relative "dat" folder, runs e3.exe on
' that copy with a calculation number taken from a radio-button group, and waits for it to finish.
' Button1_Click must run first: it fills the filename box and enables Button2, whose handler reads
' that path. When calculation 5 is chosen, e3_draw.exe is then run on a .gchi file picked by a
' second radio group. Afterwards, files in dat whose names start with the input's base name are
' moved beside the original, unless the original already is the dat copy.
Imports System.IO
Public Class Form1
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' ダイアログボックスを表示し、入力ファイルを選択させる
        Me.OpenFileDialog1.InitialDirectory = "C:\"
        Me.OpenFileDialog1.Filter = _
            "テキストファイル(*.dat;*.txt)|*.dat;*.txt|すべてのファイル(*.*)|*.*"
        Me.OpenFileDialog1.FilterIndex = 0
        ' タイトル設定
        Me.OpenFileDialog1.Title = "入力ファイルを選択してください"
        ' ダイアログボックスを閉じる前に現在のディレクトリを復元
        Me.OpenFileDialog1.RestoreDirectory = True
        'OKボタンがクリックされたとき、選択されたファイル名を表示
        If Me.OpenFileDialog1.ShowDialog() = _
            Windows.Forms.DialogResult.OK Then
            ' Button2 is enabled here once a file has been chosen, so the path in the filename box
            ' is the one Button2_Click works on.
            Button2.Enabled = True
            ' Get it from the dialog
            filename.Text = Me.OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim execcode As String
        Dim infile As String
        Dim execfile As String
        Dim dir1 As String
        Dim dir2 As String
        Dim pattern As String
        Dim i As Integer
        Dim datetime1 As DateTime
        Dim datetime2 As DateTime
        Dim files() As String
        Dim dirvar As String
        Dim lastindex As Integer
        Dim fullinfile As String
        Dim item As String

        item = 1
        infile = ""
        execcode = ""
        dir1 = ""
        dir2 = ""
        fullinfile = ""

        If Len(Me.filename.Text) > 0 Then
            ' GetLastWriteTime does not throw for a missing file, so reading the copy's time
            ' before the Exists check below does no harm.
            datetime2 = System.IO.File.GetLastWriteTime(Me.filename.Text)



            ' This relative path resolves against the process's working directory, not the folder
            ' of the chosen file.
            infile = System.IO.Path.Combine("dat", System.IO.Path.GetFileName(Me.filename.Text))
            datetime1 = System.IO.File.GetLastWriteTime(infile)


            If System.IO.File.Exists(infile) Then
                ' The copy is refreshed whenever the two write times differ in either direction,
                ' for example when the original was edited after the last copy. Equal times mean
                ' the copy is current and is left alone.
                Select Case datetime2
                    Case Is > datetime1
                        Microsoft.VisualBasic.FileCopy(Me.filename.Text, infile)
                    Case Is < datetime1
                        Microsoft.VisualBasic.FileCopy(Me.filename.Text, infile)
                    Case datetime1

                End Select

            Else
                Microsoft.VisualBasic.FileCopy(Me.filename.Text, infile)

            End If

            Select Case True
                Case Me.RadioButton1.Checked
                    item = 1
                Case Me.RadioButton2.Checked
                    item = 2
                Case Me.RadioButton3.Checked
                    item = 3
                Case Me.RadioButton4.Checked
                    item = 4
                Case Me.RadioButton5.Checked
                    item = 5
            End Select
            ' For example, "dat\case 1.dat" 3, quotes included, so that a name with spaces stays
            ' one argument. If no calculation button is checked, the default of 1 is used.
            execcode = """" & infile & """ " & item
            ' WaitForExit blocks the form until e3.exe ends, so its result files exist before they
            ' are collected below.
            Dim p1 As System.Diagnostics.Process = _
                System.Diagnostics.Process.Start("e3.exe", execcode)
            p1.WaitForExit()
            p1.Dispose()

            '測定項目が形態係数確認の時は形態図を起動する
            If item = 5 Then
                execfile = ""
                Select Case True
                    Case Me.RadioButton6.Checked
                        ' For an input "case1.dat" with RadioButton7 checked, this gives
                        ' "dat\case1_placeLP.gchi". If none of 6 to 8 is checked, execfile stays
                        ' empty and e3_draw.exe gets an empty quoted argument.
                        execfile = System.IO.Path.Combine("dat", System.IO.Path.GetFileNameWithoutExtension(Me.filename.Text) + "_placeALL.gchi")
                    Case Me.RadioButton7.Checked
                        execfile = System.IO.Path.Combine("dat", System.IO.Path.GetFileNameWithoutExtension(Me.filename.Text) + "_placeLP.gchi")
                    Case Me.RadioButton8.Checked
                        execfile = System.IO.Path.Combine("dat", System.IO.Path.GetFileNameWithoutExtension(Me.filename.Text) + "_placeOP.gchi")
                End Select
                Dim p2 As System.Diagnostics.Process = _
                    System.Diagnostics.Process.Start("e3_draw.exe", """" & execfile & """")
                p2.WaitForExit()
                p2.Dispose()

            End If

            '結果ファイルをオリジナルファイルのディレクトリにコピー

            dir1 = System.IO.Path.GetDirectoryName(infile) + "\"
            dir2 = System.IO.Path.GetDirectoryName(Me.filename.Text) + "\"
            ' For "case1.dat", the pattern is "dat\case1*.*". It matches the copied input, the
            ' results and also any other file whose name merely begins with "case1".
            pattern = System.IO.Path.GetDirectoryName(infile) + "\" + System.IO.Path.GetFileNameWithoutExtension(Me.filename.Text) + "*.*"
            lastindex = -1
            ' Dir with a pattern returns the first match, and each Dir() with no arguments returns
            ' the next, until an empty string. The array grows one slot per match, and lastindex
            ' stays -1 when nothing matches, so the move loop does nothing.
            dirvar = Dir(pattern, vbNormal)
            If dirvar <> "" Then
                lastindex = 0
                ReDim files(lastindex)
                files(lastindex) = dirvar
            End If
            While dirvar <> ""
                dirvar = Dir()
                If dirvar <> "" Then
                    lastindex = lastindex + 1
                    ReDim Preserve files(lastindex)
                    files(lastindex) = dirvar
                End If

            End While
            i = 0
            fullinfile = Path.GetFullPath(infile)
            ' When the chosen file already is the dat copy, source and destination would be the
            ' same, so nothing is moved. This is a plain string comparison of the two paths.
            If fullinfile = Me.filename.Text Then

            Else
                While i <= lastindex
                    ' Overwrite is True, so same-named files beside the original are replaced. The
                    ' copied input is moved too, so the next run copies it into dat again.
                    My.Computer.FileSystem.MoveFile(dir1 & files(i), dir2 & files(i), True)
                    i = i + 1
                End While
            End If

            MsgBox("終了")
        Else
            MsgBox("ファイルを指定してください")
        End If

    End Sub


    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        Dim kakunin As Long


        kakunin = _
        MsgBox("KAGE-SUNを終了しますか？", MsgBoxStyle.YesNo, "KAGE-SUN for Windows ver 1.0.0")
        ' Choosing No only returns and leaves the form open.
        Select Case kakunin
            Case MsgBoxResult.Yes

                System.Windows.Forms.Application.Exit()
            Case MsgBoxResult.No
                Exit Sub
        End Select
    End Sub

    Private Sub バージョン情報AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報AToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    Private Sub マニュアルToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles マニュアルToolStripMenuItem.Click

        ' The manual is opened through its file association, relative to the working directory.
        System.Diagnostics.Process.Start("manual.pdf")

        Exit Sub

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
