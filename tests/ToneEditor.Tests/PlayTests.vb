''' <summary>Playing notes from the on-screen and PC keyboards, on the chosen channel, with each chip's pitch tables.</summary>
Public Class PlayTests
    Private Shared Sub Click(ByVal key As Button, ByVal sOn As String)
        Running.Raise(key, sOn, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    <Fact>
    Public Sub KeysPlayOnTheChosenChannel()
        Using r As New Running()
            Dim f As TE = r.Form
            Click(f.btnKey1, "OnMouseDown") ' note 24: block 2, F-number 617
            Assert.Equal("YMF288 out &H0A4 &H12|YMF288 out &H0A0 &H69|YMF288 out &H028 &HF0", Lines(r))
            Click(f.btnKey1, "OnMouseUp")
            Assert.Equal("YMF288 out &H028 &H00", Lines(r))
            f.txtChannel.Text = "4"
            Running.Press(f.txtOP1AR, Keys.Oemcomma, False) ' note 45: block 3, F-number 1038
            Assert.Equal("YMF288 out &H1A5 &H1C|YMF288 out &H1A1 &H0E|YMF288 out &H028 &HF5", Lines(r))
            Running.Raise(f.txtOP1AR, "OnKeyUp", New KeyEventArgs(Keys.Oemcomma))
            Assert.Equal("YMF288 out &H028 &H05", Lines(r))
            ' A note key is not typed into the field, and other keys play nothing.
            Dim e As New KeyEventArgs(Keys.Z)
            Running.Raise(f.txtOP1AR, "OnKeyDown", e)
            Assert.True(e.SuppressKeyPress)
            r.Printed()
            Running.Press(f.btnKey5, Keys.A, False)
            Assert.Equal("", Lines(r))
            Running.Press(f.btnKey5, Keys.Oem6) ' the last PC key on a key button
            Assert.Contains("YMF288 out &H028 &HF5", Lines(r))
        End Using
    End Sub

    <Fact>
    Public Sub EachChipTurnsTheNoteIntoItsPitchRegisters()
        ' btnKey17 plays note 40 (E, octave 3); btnKey34 plays note 57 (A 440 Hz).
        Using r As New Running("OPM(3.58MHz)")
            Click(r.Form.btnKey17, "OnMouseDown")
            Assert.Equal("YM2151 out &H028 &H44|YM2151 out &H030 &H00|YM2151 out &H008 &H78", Lines(r))
            r.Form.cbChipType.SelectedIndex = 1 ' 4 MHz takes the other key-code table and a key fraction
            r.Printed()
            Click(r.Form.btnKey17, "OnMouseDown")
            Assert.Equal("YM2151 out &H028 &H41|YM2151 out &H030 &H14|YM2151 out &H008 &H78", Lines(r))
            r.Form.cbChipType.SelectedIndex = 3 ' OPL3: F-number 580 in block 4
            r.Printed()
            Click(r.Form.btnKey34, "OnMouseDown")
            Assert.Equal("YMF262 out &H0A0 &H44|YMF262 out &H0B0 &H32", Lines(r))
            Click(r.Form.btnKey34, "OnMouseUp")
            Assert.Equal("YMF262 out &H0B0 &H12", Lines(r))
            r.Form.txtChannel.Text = "12" ' second bank in 2OP mode
            Click(r.Form.btnKey34, "OnMouseDown")
            Assert.Equal("YMF262 out &H1A3 &H44|YMF262 out &H1B3 &H32", Lines(r))
            r.Form.cbChipType.SelectedIndex = 5 ' OPLL: F-number 290 in block 4
            r.Form.txtChannel.Text = "2"
            r.Printed()
            Click(r.Form.btnKey34, "OnMouseDown")
            Assert.Equal("YM2413 out &H012 &H22|YM2413 out &H022 &H19", Lines(r))
            Click(r.Form.btnKey34, "OnMouseUp")
            Assert.Equal("YM2413 out &H022 &H09", Lines(r))
        End Using
    End Sub

    Private Shared Function Lines(ByVal r As Running) As String
        Return r.Printed().Trim().Replace(Environment.NewLine, "|")
    End Function
End Class
