''' <summary>Up and Down arrows in a field step its value within 0 and the field's MAX.</summary>
Public Class FieldTests
    <Fact>
    Public Sub UpStopsAtTheMaxAndDownAtZero()
        Using r As New Running()
            Dim f As TE = r.Form
            f.txtOP1AR.Text = "30"
            Running.Press(f.txtOP1AR, Keys.Up)
            Running.Press(f.txtOP1AR, Keys.Up)
            Assert.Equal("31", f.txtOP1AR.Text)
            f.txtOP1AR.Text = "1"
            Running.Press(f.txtOP1AR, Keys.Down)
            Running.Press(f.txtOP1AR, Keys.Down)
            Assert.Equal("0", f.txtOP1AR.Text)
            ' A value past a byte steps too, without overflowing.
            f.txtOP1TL.Text = "300"
            Running.Press(f.txtOP1TL, Keys.Up)
            Assert.Equal("300", f.txtOP1TL.Text)
            Running.Press(f.txtOP1TL, Keys.Down)
            Assert.Equal("299", f.txtOP1TL.Text)
            f.txtOP1TL.Text = "-1"
            Running.Press(f.txtOP1TL, Keys.Up)
            Assert.Equal("0", f.txtOP1TL.Text)
            ' A field the chip lacks has no MAX and does not step up; text that is no number stays.
            f.txtOM.Text = "3"
            Running.Press(f.txtOM, Keys.Up)
            Assert.Equal("3", f.txtOM.Text)
            f.txtOP1AR.Text = "a"
            Running.Press(f.txtOP1AR, Keys.Down)
            Assert.Equal("a", f.txtOP1AR.Text)
        End Using
    End Sub
End Class
