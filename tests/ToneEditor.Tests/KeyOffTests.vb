''' <summary>Key off with pseudo-SR on: each operator's stored pSR goes into its own RR, and no dialog opens.</summary>
Public Class KeyOffTests
    Private Const OPL_OP As String = "15,0,0,15,2,0,2,1,0,0,0" ' KSR field 2 sets the EG type bit

    <Fact>
    Public Sub Opl3WritesEachOperatorsOwnPseudoSR()
        Using r As New Running("OPL3(4OP)")
            For Each n In {1, 2, 3, 4}
                ' The third value becomes n for operator n, so each key-off write can be matched
                ' to its operator: &H21 at &H080 for OP1 through &H24 at &H08B for OP4.
                r.Fill("txtOP" & n & "s", OPL_OP.Replace("15,0,0,", "15,0," & n & ","))
            Next
            For Each c In {r.Form.chkOP1pSR, r.Form.chkOP2pSR, r.Form.chkOP3pSR, r.Form.chkOP4pSR}
                c.Checked = True
            Next
            r.Form.btnSetToneFMChip.PerformClick()
            r.Printed()
            ' Z is a note key, so pressing and releasing it on a field plays a note and then keys
            ' it off; the Printed call above drops the tone-send writes, leaving only these.
            Running.Press(r.Form.txtCON, Keys.Z)
            Dim s As String = r.Printed()
            Assert.Contains("out &H080 &H21", s)
            Assert.Contains("out &H083 &H22", s)
            Assert.Contains("out &H088 &H23", s)
            Assert.Contains("out &H08B &H24", s)
        End Using
        ' In 2OP mode channel 3's operators sit at slots 8 and 11, not at channel 0's.
        Using r As New Running("OPL3(2OP)")
            ' Only OP1 has pSR checked here, with third value 5, so key off gives a single &H25
            ' write at OP1's slot for channel 3 and nothing at channel 0's &H083.
            r.Fill("txtOP1s", OPL_OP.Replace("15,0,0,", "15,0,5,"))
            r.Fill("txtOP2s", OPL_OP)
            r.Form.chkOP1pSR.Checked = True
            r.Form.txtChannel.Text = "3"
            r.Form.btnSetToneFMChip.PerformClick()
            r.Printed()
            Running.Press(r.Form.txtCON, Keys.Z)
            Dim s As String = r.Printed()
            Assert.Contains("out &H088 &H25", s)
            Assert.DoesNotContain("out &H083", s)
        End Using
    End Sub

    <Fact>
    Public Sub OpllWritesThePseudoSRFromTheRegisterMirrorWithoutADialog()
        Using r As New Running("OPLL")
            Dim bDialog As Boolean = False
            ' Any window that opens sets bDialog and is closed, so the test still ends if one
            ' appears.
            r.OnModal(Sub(f)
                          bDialog = True
                          f.Close()
                      End Sub)
            r.Fill("txtCOMs", "0,0")
            r.Fill("txtOP1s", "15,0,6,15,2,0,2,1,0,0,0")
            r.Fill("txtOP2s", "15,0,7,15,3,9,2,1,0,0,0")
            r.Form.chkOP1pSR.Checked = True
            r.Form.chkOP2pSR.Checked = True
            r.Form.btnSetToneFMChip.PerformClick()
            r.Printed()
            Running.Press(r.Form.txtCON, Keys.Z)
            Dim s As String = r.Printed()
            Assert.False(bDialog)
            ' The high nibble follows each row's fifth value (2 and 3) and the low nibble its
            ' third (6 and 7), giving &H26 in register 6 for OP1 and &H37 in register 7 for OP2.
            Assert.Contains("YM2413 out &H006 &H26", s)
            Assert.Contains("YM2413 out &H007 &H37", s)
        End Using
    End Sub
End Class
