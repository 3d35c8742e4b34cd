''' <summary>Choosing the FM chip: what each type shows, limits and sends.</summary>
Public Class ChipTypeTests
    Private Const OPL_OP As String = "15,0,0,15,0,0,0,1,0,0,0"

    <Fact>
    Public Sub Opl3FourOpSendsAllFourOperatorsAndPairsChannels()
        Using r As New Running("OPL3(4OP)")
            For Each n In {1, 2, 3, 4}
                r.Fill("txtOP" & n & "s", OPL_OP)
            Next
            r.Form.btnSetToneFMChip.PerformClick()
            Dim s As String = r.Printed()
            Assert.Contains("YMF262 out &H104 &H01", s)
            Assert.Contains("out &H028 &H01", s) ' OP3
            Assert.Contains("out &H02B &H01", s) ' OP4
            ' 4OP has channels 0 to 5 only.
            r.Form.txtChannel.Text = "6"
            r.Form.btnSetToneFMChip.PerformClick()
            Assert.Equal("", r.Printed())
            ' Back in 2OP mode the pairs are freed.
            r.Form.cbChipType.SelectedIndex = 3
            r.Form.txtChannel.Text = "0"
            r.Printed()
            r.Form.btnSetToneFMChip.PerformClick()
            Assert.Contains("YMF262 out &H104 &H00", r.Printed())
        End Using
    End Sub

    <Fact>
    Public Sub OpllTakesTheVolumeFromTheVolBox()
        Using r As New Running("OPLL")
            Assert.Equal("VOL", r.Form.gbOP2TL.Text)
            r.Fill("txtCOMs", "0,0")
            r.Fill("txtOP1s", OPL_OP)
            r.Fill("txtOP2s", OPL_OP)
            r.Form.txtOP2TL.Text = "9"
            r.Form.btnSetToneFMChip.PerformClick()
            Assert.Contains("YM2413 out &H030 &H09", r.Printed())
        End Using
    End Sub

    <Fact>
    Public Sub Opl2LimitsWaveSelectOnBothOperators()
        Using r As New Running("OPL2")
            r.Fill("txtOP1s", OPL_OP)
            r.Fill("txtOP2s", OPL_OP)
            Assert.Equal("MAX:3", r.Form.ToolTip.GetToolTip(r.Form.txtOP1DT2))
            Assert.Equal("MAX:3", r.Form.ToolTip.GetToolTip(r.Form.txtOP2DT2))
            r.Form.txtOP2DT2.Text = "4"
            r.Form.btnSetToneFMChip.PerformClick()
            Assert.Equal("", r.Printed())
            Assert.Same(r.Form.txtOP2DT2, r.Form.ActiveControl)
        End Using
    End Sub
End Class
