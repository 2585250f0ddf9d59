''' <summary>
''' Starts the built program as its own mono process and checks that it stays alive with its titled
''' window. It also opens the About box through the Help menu and closes it with OK.
''' </summary>
Public Class StartTests

    ' README のとおり起動したプログラムは、閉じるまでウィンドウを出したまま動き続ける
    <Fact>
    Public Sub ProgramKeepsRunningWithItsWindow()
        StartFolder()
        Dim info As New ProcessStartInfo("mono", "KAGESUN.exe") With {.UseShellExecute = False}
        ' Asks Mono to match file paths without regard to case.
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p As Process = Process.Start(info)
            Dim windows As String = ""
            ' Polls up to 40 times with 500 ms waits, about 20 seconds plus xwininfo time. It
            ' stops early if the program exits or once the title shows up.
            For i As Integer = 1 To 40
                If p.WaitForExit(500) Then Exit For
                ' xwininfo -root -tree lists every X window with its title, and the loop searches
                ' that output for the program's window.
                windows = Process.Start(New ProcessStartInfo("xwininfo", "-root -tree") With {
                    .UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
                If windows.Contains("KAGE-SUN for Windows ver1.0.0") Then Exit For
            Next
            ' If the process is still running two seconds after its window appeared, it did not
            ' quit right after showing the window.
            Assert.False(p.WaitForExit(2000))
            Assert.Contains("KAGE-SUN for Windows ver1.0.0", windows)
            ' Killed so the program does not outlive the test.
            p.Kill()
            Assert.True(p.WaitForExit(5000))
        End Using
    End Sub

    ' ヘルプ→バージョン情報は名前と版を示す AboutBox1 を開き、OK で閉じる
    <Fact>
    Public Sub VersionMenuShowsAboutBoxAndOkClosesIt()
        Using f As New Form1
            f.Show()
            f.バージョン情報AToolStripMenuItem.PerformClick()
            Dim about As AboutBox1 = Application.OpenForms.OfType(Of AboutBox1)().Single()
            Assert.True(about.Visible)
            Assert.Equal("KAGE-SUN for Windows ver 1.0.0", about.Label1.Text)
            about.OKButton.PerformClick()
            Assert.True(about.IsDisposed)
        End Using
    End Sub
End Class
