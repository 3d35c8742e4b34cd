''' <summary>ADPCM load and play: an .SPB file goes into the OPNA's ADPCM memory, then plays.</summary>
Public Class AdpcmTests
    <Fact>
    Public Sub OpnaLoadsAnSpbFileAndPlaysIt()
        Using r As New Running()
            Assert.True(r.Form.btnLoadADPCM.Visible AndAlso r.Form.btnLoadADPCM.Enabled)
            Assert.True(r.Form.btnADPCMPlay.Visible AndAlso r.Form.btnADPCMPlay.Enabled)
            Dim sPath As String = Path.GetTempFileName() & ".SPB"
            Dim bytes(299) As Byte
            bytes(0) = &H5A
            File.WriteAllBytes(sPath, bytes)
            r.OnModal(Sub(f) Running.Choose(f, sPath))
            r.Form.btnLoadADPCM.PerformClick()
            Dim s As String = r.Printed()
            ' 301 bytes in RAM mode 1: stop address (301 >> 5) - 2 = 7, and 256 bytes are sent.
            Assert.Contains("out &H101 &H02", s)
            Assert.Contains("out &H104 &H07", s)
            Assert.Contains("out &H108 &H5A", s)
            Assert.Equal(256, s.Split({"out &H108 "}, StringSplitOptions.None).Length - 1)
            r.Form.btnADPCMPlay.PerformClick()
            s = r.Printed()
            Assert.Contains("out &H101 &HC2", s)
            Assert.Contains("out &H104 &H07", s) ' the stop address the store set
            Assert.Contains("out &H110 &H8C", s)
            Assert.Contains("out &H100 &HA0", s)
            ' 319 bytes are 31 past a multiple of 32: stop address (319 >> 5) - 2 = 7 as well.
            Dim sMessage As String = Nothing
            File.WriteAllBytes(sPath, New Byte(317) {})
            r.OnModal(Sub(f)
                          r.OnModal(Sub(m) sMessage = Running.Answer(m))
                          Running.Choose(f, sPath)
                      End Sub)
            r.Form.btnLoadADPCM.PerformClick()
            s = r.Printed()
            Assert.Null(sMessage)
            Assert.Contains("out &H104 &H07", s)
            Assert.Equal(256, s.Split({"out &H108 "}, StringSplitOptions.None).Length - 1)
        End Using
        Using r As New Running("OPM(4.00MHz)")
            Assert.False(r.Form.btnLoadADPCM.Visible OrElse r.Form.btnLoadADPCM.Enabled)
            Assert.False(r.Form.btnADPCMPlay.Visible OrElse r.Form.btnADPCMPlay.Enabled)
        End Using
    End Sub
End Class
