''' <summary>Start, About and Exit.</summary>
Public Class AppTests
    <Fact>
    Public Sub MainFormLoadsWithOpnaChosenAndTheChipInTheTitle()
        Dim out As New StringWriter()
        Console.SetOut(out)
        Using f As New TE()
            f.Show()
            Assert.Equal("OPNA", f.cbChipType.Text)
            Assert.Equal("Tone Editor(仮) NetGSELF stand-in(YMF288:8000000)", f.Text)
            Assert.Contains("YMF288 out &H029 &H9F", out.ToString())
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndOkClosesIt()
        Using r As New Running()
            Dim about As dlgHelpAbout = Nothing
            r.OnModal(Sub(f)
                          about = f
                          Assert.StartsWith("Version 0.0b 2015/6/28.", about.txtVersion.Text)
                          about.OK_Button.PerformClick()
                      End Sub)
            r.Form.ToneEditor仮についてToolStripMenuItem.PerformClick()
            Assert.Equal(DialogResult.OK, about.DialogResult)
            Assert.False(about.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub FileExitEndsTheProgram()
        ' Lets the windows that this test process closed go first, so that only the program's has the title.
        Application.DoEvents()
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ToneEditor.exe") & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(psi)
            Try
                ' The title gains its space once TE_Load has run; then File > Exit from the keyboard.
                Process.Start("xdotool", "search --sync --onlyvisible --name ""Tone Editor"" windowfocus --sync sleep 1 key --delay 500 alt+f x").WaitForExit(30000)
                Assert.True(p.WaitForExit(10000))
                Assert.Equal(0, p.ExitCode)
            Finally
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
    End Sub
End Class
