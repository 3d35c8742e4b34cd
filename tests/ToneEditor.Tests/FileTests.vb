''' <summary>Saving and opening a tone as a 55-byte .FTN file.</summary>
Public Class FileTests
    <Fact>
    Public Sub SavedToneOpensBackIntoTheFieldsAndPseudoSRBoxes()
        Using r As New Running("OPL3(4OP)")
            Dim f As TE = r.Form
            ' The .FTN name gets its extension appended to a fresh temp path; Running.Choose types
            ' the path into the save dialog.
            Dim sPath As String = Path.GetTempFileName() & ".FTN"
            f.txtCON.Text = "3"
            f.txtOP4AME.Text = "1"
            f.chkOP2pSR.Checked = True
            r.OnModal(Sub(d) Running.Choose(d, sPath))
            f.名前を付けて保存AToolStripMenuItem.PerformClick()
            Dim b() As Byte = File.ReadAllBytes(sPath)
            ' 55 bytes in all: b(0) is CON's 3, b(11) holds 31, which the fields start with, and
            ' the last byte b(54) is OP4's AME.
            Assert.Equal(55, b.Length)
            Assert.Equal(3, b(0))
            Assert.Equal(2, b(4)) ' SYC 0 with OP2's pseudo-SR flag
            Assert.Equal(31, b(11))
            Assert.Equal(1, b(54))

            ' Every field is changed after saving, so the open must restore each one; OP1's box is
            ' checked to show that a flag clear in the file also clears its box.
            f.txtCON.Text = "0"
            f.txtOP4AME.Text = "0"
            f.chkOP2pSR.Checked = False
            f.chkOP1pSR.Checked = True ' its bit is clear in the file
            r.OnModal(Sub(d) Running.Choose(d, sPath))
            f.開くOToolStripMenuItem.PerformClick()
            Assert.Equal("3", f.txtCON.Text)
            Assert.Equal("1", f.txtOP4AME.Text)
            Assert.True(f.chkOP2pSR.Checked)
            Assert.False(f.chkOP1pSR.Checked)
            ' SYC shows the whole stored byte, 2, pseudo-SR flag included, not the 0 typed
            ' earlier.
            Assert.Equal("2", f.txtSYC.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AToneWithAnEmptyFieldIsNotSavedAndTheFailureIsShown()
        Using r As New Running()
            Dim sMessage As String = Nothing
            ' An empty TL makes the save fail, and the failure is shown in a message box.
            r.Form.txtOP1TL.Text = ""
            r.OnModal(Sub(m) sMessage = Running.Answer(m))
            r.Form.名前を付けて保存AToolStripMenuItem.PerformClick()
            Assert.StartsWith("保存に失敗しました", sMessage)
        End Using
    End Sub

    <Fact>
    Public Sub AFileThatCannotBeReadShowsTheFailure()
        Using r As New Running()
            Dim sPath As String = Path.GetTempFileName()
            Dim sMessage As String = Nothing
            ' FileShare.None keeps the program from reading the file while this stream is open, so
            ' the open must happen inside this Using.
            Using locked As New FileStream(sPath, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                ' The message-box handler is registered only once the file dialog is answered, so
                ' it catches the box that follows the dialog and not the dialog itself.
                r.OnModal(Sub(d)
                              r.OnModal(Sub(m) sMessage = Running.Answer(m))
                              Running.Choose(d, sPath)
                          End Sub)
                r.Form.開くOToolStripMenuItem.PerformClick()
            End Using
            Assert.StartsWith("読み込みに失敗しました", sMessage)
            ' The failed read leaves the fields as they were: CON keeps its starting 1.
            Assert.Equal("1", r.Form.txtCON.Text)
        End Using
    End Sub
End Class
