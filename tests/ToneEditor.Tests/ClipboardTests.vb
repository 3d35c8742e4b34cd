''' <summary>Edit > Copy puts the tone on the clipboard as five CSV lines; Edit > Paste reads them back.</summary>
Public Class ClipboardTests
    <Fact>
    Public Sub CopyThenPasteBringsTheFieldsBack()
        Using r As New Running()
            r.Form.txtOP4MUL.Text = "9"
            r.Form.コピーCToolStripMenuItem.PerformClick()
            ' Each of the five lines ends in CRLF, so the split gives six parts, the last one
            ' empty; s(4) is OP4's line, carrying the 9 just typed.
            Dim s() As String = Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.None)
            Assert.Equal(6, s.Length)
            Assert.Equal("31,0,0,15,0,0,0,9,0,0,0", s(4))
            r.Form.txtCON.Text = "5"
            r.Form.txtOP4MUL.Text = "3"
            ' Fields changed after Copy are overwritten: CON goes from 5 back to 1 and MUL from 3
            ' back to 9.
            r.Form.貼り付けPToolStripMenuItem.PerformClick()
            Assert.Equal("1", r.Form.txtCON.Text)
            Assert.Equal("9", r.Form.txtOP4MUL.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PasteFillsOnlyTheRowsAndValuesTheTextHas()
        Using r As New Running()
            ' One LF-ended line of three values fills only CON, FB and OM; WF and OP1AR keep their
            ' 0 and 31.
            Clipboard.SetText("4,2,9" & vbLf)
            r.Form.貼り付けPToolStripMenuItem.PerformClick()
            Assert.Equal("4", r.Form.txtCON.Text)
            Assert.Equal("2", r.Form.txtFB.Text)
            Assert.Equal("9", r.Form.txtOM.Text)
            Assert.Equal("0", r.Form.txtWF.Text)
            Assert.Equal("31", r.Form.txtOP1AR.Text)
        End Using
    End Sub
End Class
