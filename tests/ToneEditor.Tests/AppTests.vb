Imports System.IO

Public Class StartTests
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
End Class
