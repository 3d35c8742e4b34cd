''' <summary>Choosing the FM chip: what each type shows, limits and sends.</summary>
Public Class ChipTypeTests
    ''' <summary>
    ''' Eleven values, typed by Running.Fill into one operator's txtOPns boxes in order; the OPL
    ''' tests reuse this one row for every operator they fill.
    ''' </summary>
    Private Const OPL_OP As String = "15,0,0,15,0,0,0,1,0,0,0"

    <Fact>
    Public Sub EachTypeSetsItsLabelsLimitsOperatorsAndTitle()
        Using r As New Running("OPM(4.00MHz)")
            Dim f As TE = r.Form
            Assert.EndsWith("(YM2151:4000000)", f.Text)
            Assert.Equal("D1R", f.gbOP1D1R.Text)
            ' Each field's limit is shown in its tooltip as "MAX:n", so these asserts check the
            ' limits through the tooltip text.
            Assert.Equal("MAX:7", f.ToolTip.GetToolTip(f.txtOP1DT2))
            Assert.Equal("MAX:255", f.ToolTip.GetToolTip(f.txtSPD))
            ' OM has no use on OPM, so its group box is disabled and its tooltip marks it unused.
            Assert.False(f.gbOM.Enabled)
            Assert.Equal("【未使用】", f.ToolTip.GetToolTip(f.txtOM))
            Assert.True(f.gbOP4.Enabled)
            Assert.False(f.chkOP1pSR.Enabled)

            f.cbChipType.SelectedIndex = 5 ' OPLL: OP2's TL box is the volume
            Assert.Equal("VOL", f.gbOP2TL.Text)
            Assert.Equal("MAX:15", f.ToolTip.GetToolTip(f.txtOP2TL))
            Assert.Equal(2, f.txtOP2TL.MaxLength)
            ' Switching away from OPLL must restore the TL box width: 2 digits fit VOL's MAX:15,
            ' while TL needs 3.
            f.cbChipType.SelectedIndex = 0 ' OPNA after OPLL: TL takes three digits again
            Assert.Equal(3, f.txtOP2TL.MaxLength)
            f.cbChipType.SelectedIndex = 3 ' OPL3(2OP): VOL is TL again
            ' This OPL3 entry and the OPL entry below report different clocks (14318000 and
            ' 14318180), because the title follows the clock the chip reports for each entry.
            Assert.EndsWith("(YMF262:14318000)", f.Text)
            Assert.Equal("pSR", f.gbOP1D2R.Text)
            Assert.Equal("TL", f.gbOP2TL.Text)
            Assert.Equal("MAX:63", f.ToolTip.GetToolTip(f.txtOP2TL))
            ' 2OP mode leaves only OP1 and OP2 editable, and the pseudo-SR boxes that stay
            ' disabled on OPM are enabled here.
            Assert.False(f.gbOP3.Enabled OrElse f.gbOP4.Enabled)
            Assert.True(f.chkOP1pSR.Enabled)
            Assert.Equal("擬似SR", f.chkOP1pSR.Text)

            f.cbChipType.SelectedIndex = 6 ' OPL has no wave select
            Assert.EndsWith("(YMF262:14318180)", f.Text)
            Assert.False(f.gbOP1DT2.Enabled OrElse f.gbOP2DT2.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TheAlgorithmDiagramFollowsConAndTheChipFamily()
        ' Exactly one algorithm picture must be visible at a time; the array holds all 14, so
        ' shown() also catches a stale extra picture.
        Using r As New Running()
            Dim f As TE = r.Form
            Dim all() As PictureBox = {f.pctOPM0, f.pctOPM1, f.pctOPM2, f.pctOPM3, f.pctOPM4, f.pctOPM5, f.pctOPM6, f.pctOPM7,
                                       f.pctOPL0, f.pctOPL1, f.pctOPL3_0, f.pctOPL3_1, f.pctOPL3_2, f.pctOPL3_3}
            Dim shown = Function() all.Where(Function(p) p.Visible).ToArray()
            ' On OPNA the OPM pictures are indexed by CON directly, so CON 5 shows pctOPM5.
            f.txtCON.Text = "5"
            Assert.Equal({f.pctOPM5}, shown())
            f.txtCON.Text = "2"
            ' CON is set before the type changes, so the type change alone must pick the diagram
            ' again.
            f.cbChipType.SelectedIndex = 4 ' OPL3(4OP)
            Assert.Equal({f.pctOPL3_2}, shown())
            f.txtCON.Text = "1"
            f.cbChipType.SelectedIndex = 7 ' OPL2
            Assert.Equal({f.pctOPL1}, shown())
            f.cbChipType.SelectedIndex = 5 ' OPLL has one diagram
            Assert.Equal({f.pctOPL3_0}, shown())
            ' Text that is not a number leaves the single OPLL diagram in place.
            f.txtCON.Text = "x"
            Assert.Equal({f.pctOPL3_0}, shown())
        End Using
    End Sub

    <Fact>
    Public Sub Opl3FourOpSendsAllFourOperatorsAndPairsChannels()
        Using r As New Running("OPL3(4OP)")
            For Each n In {1, 2, 3, 4}
                ' All four operators get the same row, so OP3 and OP4 show up in the output as
                ' their own writes.
                r.Fill("txtOP" & n & "s", OPL_OP)
            Next
            r.Form.btnSetToneFMChip.PerformClick()
            Dim s As String = r.Printed()
            Assert.Contains("YMF262 out &H104 &H01", s)
            Assert.Contains("out &H028 &H01", s) ' OP3
            Assert.Contains("out &H02B &H01", s) ' OP4
            ' 4OP has channels 0 to 5 only.
            r.Form.txtChannel.Text = "6"
            ' Channel 6 is out of range in 4OP, so the send prints nothing at all; no write
            ' happens before the check.
            r.Form.btnSetToneFMChip.PerformClick()
            Assert.Equal("", r.Printed())
            ' Back in 2OP mode the pairs are freed.
            r.Form.cbChipType.SelectedIndex = 3
            r.Form.txtChannel.Text = "0"
            ' Discards the writes from the type and channel change, so that only the send's own
            ' &H104 write is checked.
            r.Printed()
            r.Form.btnSetToneFMChip.PerformClick()
            Assert.Contains("YMF262 out &H104 &H00", r.Printed())
        End Using
    End Sub

    <Fact>
    Public Sub Opl2LimitsWaveSelectOnBothOperators()
        Using r As New Running("OPL2")
            r.Fill("txtOP1s", OPL_OP)
            r.Fill("txtOP2s", OPL_OP)
            Assert.Equal("MAX:3", r.Form.ToolTip.GetToolTip(r.Form.txtOP1DT2))
            Assert.Equal("MAX:3", r.Form.ToolTip.GetToolTip(r.Form.txtOP2DT2))
            ' 4 is one past OP2's MAX:3, so the send writes nothing and focus moves to the
            ' offending box.
            r.Form.txtOP2DT2.Text = "4"
            r.Form.btnSetToneFMChip.PerformClick()
            Assert.Equal("", r.Printed())
            Assert.Same(r.Form.txtOP2DT2, r.Form.ActiveControl)
        End Using
    End Sub
End Class
