''' <summary>Sending the tone: the fields are checked, packed into the chip's registers and written.</summary>
Public Class SetToneTests
    <Fact>
    Public Sub OpnaPacksTheFieldsIntoTheSecondBankForChannelFour()
        Using r As New Running()
            Dim f As TE = r.Form
            r.Fill("txtCOMs", "3,5,15,0,0,9,0,0,3,2")
            r.Fill("txtOP1s", "20,5,7,4,3,99,2,6,5,0,1")
            f.txtChannel.Text = "4"
            f.btnSetToneFMChip.PerformClick()
            Dim s As String = r.Printed()
            ' With feedback 5 and algorithm 3 from txtCOMs, 5 shifted left by 3 gives &H28, and
            ' adding 3 gives &H2B; channel 4 lands in the second bank (&H1xx) at offset 4-3=1.
            Assert.Contains("out &H1B1 &H2B", s) ' FB/CON
            Assert.Contains("out &H022 &H09", s) ' LFO
            Assert.Contains("out &H1B5 &HE3", s) ' L/R, AMS, PMS
            ' Operator 1 has AR 20 (&H14) and KS 2 (2 shifted left by 6 is &H80), giving &H94.
            Assert.Contains("out &H151 &H94", s) ' KS/AR
            Assert.Contains("out &H161 &H85", s) ' AM/DR
            Assert.Contains("out &H171 &H07", s) ' SR
            Assert.Contains("out &H181 &H34", s) ' SL/RR
            ' DT 5 goes in the high nibble and MUL 6 in the low nibble, and TL 99 is &H63 on the
            ' next line.
            Assert.Contains("out &H131 &H56", s) ' DT/MUL
            Assert.Contains("out &H141 &H63", s) ' TL
            Assert.Contains("out &H149 &H32", s) ' OP2 TL at slot +8
            Assert.Contains("out &H145 &H28", s) ' OP3 TL at slot +4
        End Using
    End Sub

    <Fact>
    Public Sub OpmPacksTheFieldsAndTheSharedLfo()
        ' The constructor argument selects the chip, and the OPM output lines carry the YM2151
        ' prefix.
        Using r As New Running("OPM(3.58MHz)")
            Dim f As TE = r.Form
            r.Fill("txtCOMs", "3,5,15,0,0,200,0,0,3,2")
            r.Fill("txtOP1s", "20,5,7,4,3,99,2,6,5,3,1")
            ' OPM registers take the channel directly in their low bits, so channel 2 gives &H022,
            ' &H082 and so on.
            f.txtChannel.Text = "2"
            f.btnSetToneFMChip.PerformClick()
            Dim s As String = r.Printed()
            ' RL 3 (&HC0) plus FB 5 shifted left by 3 (&H28) plus CON 3 gives &HEB.
            Assert.Contains("YM2151 out &H022 &HEB", s) ' RL/FB/CON
            ' The LFO frequency of 200 from txtCOMs is written unchanged as &HC8.
            Assert.Contains("out &H018 &HC8", s) ' LFRQ
            Assert.Contains("out &H019 &H80", s) ' PMD
            Assert.Contains("out &H03A &H32", s) ' PMS/AMS
            Assert.Contains("out &H082 &H94", s) ' KS/AR
            Assert.Contains("out &H0A2 &H85", s) ' AME/D1R
            ' This case sets DT2 to 3 in operator 1, so 3 shifted left by 6 plus D2R 7 gives &HC7.
            Assert.Contains("out &H0C2 &HC7", s) ' DT2/D2R
            Assert.Contains("out &H0E2 &H34", s) ' D1L/RR
            Assert.Contains("out &H042 &H56", s) ' DT1/MUL
            Assert.Contains("out &H062 &H63", s) ' TL
            Assert.Contains("out &H072 &H32", s) ' OP2 TL at +&H10
            Assert.Contains("out &H06A &H28", s) ' OP3 TL at +&H8
        End Using
    End Sub

    <Fact>
    Public Sub Opl3AndOpllPackTheOperatorFields()
        Using r As New Running("OPL3(2OP)")
            r.Fill("txtCOMs", "1,5")
            r.Fill("txtOP1s", "12,3,0,5,6,40,3,9,2,4,1")
            r.Fill("txtOP2s", "15,0,0,15,0,0,0,1,0,0,0")
            ' Channel 13 is in the second bank at offset 13-9=4, which gives register &H1C4 and,
            ' for operator 1, slot 9 (&H129).
            r.Form.txtChannel.Text = "13"
            r.Form.btnSetToneFMChip.PerformClick()
            Dim s As String = r.Printed()
            Assert.Contains("out &H1C4 &HFB", s) ' FB/CON, second bank
            Assert.Contains("out &H129 &HB9", s) ' AM/VIB/EGT/KSR/MULT at slot co(4)
            ' KSL 2 shifted left by 6 (&H80) plus TL 40 (&H28) gives &HA8.
            Assert.Contains("out &H149 &HA8", s) ' KSL/TL
            ' AR 12 goes in the high nibble and DR 3 in the low nibble, giving &HC3; SL/RR on the
            ' next line packs 6 and 5 the same way.
            Assert.Contains("out &H169 &HC3", s) ' AR/DR
            Assert.Contains("out &H189 &H65", s) ' SL/RR
            Assert.Contains("out &H1E9 &H04", s) ' WS
            Assert.Contains("out &H12C &H01", s) ' OP2 at slot +3
        End Using
        Using r As New Running("OPLL")
            r.Fill("txtCOMs", "0,5,15,0,0,1")
            r.Fill("txtOP1s", "12,3,0,5,6,40,3,9,2,1,1")
            r.Fill("txtOP2s", "15,0,0,15,0,9,0,1,2,1,0")
            ' OPLL per-channel registers add the channel to their base, so channel 8 gives &H038.
            r.Form.txtChannel.Text = "8"
            r.Form.btnSetToneFMChip.PerformClick()
            Dim s As String = r.Printed()
            Assert.Contains("YM2413 out &H038 &H09", s) ' INST/VOL
            Assert.Contains("out &H004 &HC3", s) ' AR/DR
            Assert.Contains("out &H006 &H65", s) ' SL/RR
            Assert.Contains("out &H000 &HB9", s) ' AM/VIB/EGT/KSR/MULT
            Assert.Contains("out &H002 &HA8", s) ' KSL/TL
            Assert.Contains("out &H003 &H9D", s) ' KSL2/WF2/WF1/FB
        End Using
    End Sub

    <Fact>
    Public Sub ABadChannelOrFieldIsSelectedAndNothingIsSent()
        Using r As New Running()
            Dim f As TE = r.Form
            ' Each case holds one bad value, in range or in number format, while the other fields
            ' keep their good text. The channel must be 0 to 5, AR 0 to 31 and TL 0 to 127.
            For Each bad In {
                New With {.Box = f.txtChannel, .Text = ""},
                New With {.Box = f.txtChannel, .Text = "6"},
                New With {.Box = f.txtChannel, .Text = "x"},
                New With {.Box = f.txtOP2AR, .Text = ""},
                New With {.Box = f.txtOP2AR, .Text = "a"},
                New With {.Box = f.txtOP2AR, .Text = "32"},
                New With {.Box = f.txtOP4TL, .Text = "128"}}
                Dim sKeep As String = bad.Box.Text
                ' The old text is kept so that it can be put back after the click, and each later
                ' case then has only its own bad field.
                bad.Box.Text = bad.Text
                f.btnSetToneFMChip.PerformClick()
                Assert.Equal("", r.Printed())
                ' A rejected send must print nothing and must move focus to the box that failed,
                ' so the user lands on the field to correct.
                Assert.Same(bad.Box, f.ActiveControl)
                bad.Box.Text = sKeep
            Next
            ' With every field good, Enter in a field sends the tone.
            Running.Press(f.txtOP2AR, Keys.Enter, False)
            ' After every field is restored, Enter sends the form's starting tone on channel 0,
            ' which is checked by one of its registers.
            Assert.Contains("out &H0B0 &H39", r.Printed())
        End Using
    End Sub
End Class
