' This partial form class connects the tone editor to an emulated sound chip chosen in a combo
' box, and copies the parameter text boxes to and from the clipboard as CSV. Picking a chip type
' builds the matching chip object and hands it to SetupSoundChip. SetupSoundChip disposes the
' previous chip, applies the new chip's attributes and initializes it against m_pGSELF. Only when
' that succeeds does it keep the chip in SoundChip and enable the transmit and ADPCM buttons.
' ADPCM load and play share the byADPCM buffer and RAM mode 1. Copy writes five CSV rows in a
' fixed order, and paste reads them back in that same order.
Imports System.IO
Imports NetGSELF
Partial Public Class TE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Members are compared with cbChipType.SelectedIndex, so their order must match the combo box
    ''' items; inserting a member shifts every later case.
    ''' </summary>
    Public Enum TE_CHIP_TYPE
        TECT_OPNA = 0
        TECT_OPM400
        TECT_OPM358
        TECT_OPL2OP
        TECT_OPL4OP
        TECT_OPLL
        TECT_OPL
        TECT_OPL2
    End Enum
    'メンバー変数宣言

    Private Function SetupSoundChip(ByRef sc As VBSoundChip, _
                                    ByVal bUsePSR As Boolean, _
                                    ByVal iClock As Integer, _
                                    Optional ByVal iOption As Integer = 0) As Boolean
        ' The old chip is disposed first, and SoundChip is cleared below, so a failed
        ' initialization leaves no disposed chip referenced.
        If SoundChip IsNot Nothing Then
            SoundChip.Dispose()
        End If

        ' Attributes are applied before initialization, so the editor layout follows the chosen
        ' chip even when no chip comes up.
        SetOPAttrib(sc.GetCommonAttrib(), sc.GetOperatorAttrib(), bUsePSR) '属性セット

        SoundChip = Nothing
        Dim bInit As Boolean
        ' Without m_pGSELF no initialization is tried, and the result is handled exactly like a
        ' failed one.
        If m_pGSELF IsNot Nothing Then
            bInit = sc.Initialize(m_pGSELF, iClock, iOption) 'サウンドチップの初期化
        Else
            bInit = False
        End If

        Dim sIFInfo As String
        If bInit = False Then
            btnSetToneFMChip.Enabled = False  'サウンドチップの初期化に失敗したらトランスミットボタン死亡

            sIFInfo = "(Without Sound chip)"
        Else
            SoundChip = sc
            btnSetToneFMChip.Enabled = True

            sIFInfo = SoundChip.GetInformation
        End If
        ' The ADPCM buttons serve only a chip that takes ADPCM in RAM mode 1, the mode their
        ' handlers use.
        Dim bADPCM As Boolean = SoundChip IsNot Nothing AndAlso SoundChip.IsSupportADPCM(1)
        btnLoadADPCM.Visible = bADPCM
        btnLoadADPCM.Enabled = bADPCM
        btnADPCMPlay.Visible = bADPCM
        btnADPCMPlay.Enabled = bADPCM
        'タイトル
        Me.Text = m_sTitle & sIFInfo
        '操作系表示更新
        Dim sTemp As String = txtCON.Text
        ' Writing "*" and then the saved text makes txtCON raise TextChanged even though its final
        ' value is unchanged; if the text already was "*", neither write raises it.
        txtCON.Text = "*"
        txtCON.Text = sTemp

        ' The chip-type handler ignores this result; the button states and title already reflect
        ' it.
        Return bInit

    End Function

    ''' <summary>
    ''' Joins the boxes' texts with commas and ends the row with CRLF, e.g. boxes "7","31","0" give
    ''' "7,31,0" plus CRLF; an empty array gives a bare CRLF.
    ''' </summary>
    Private Function BuildControlToCSV(ByRef txtTemps As TextBox()) As String
        Dim sTmp As String = ""
        Dim bFirst As Boolean
        bFirst = False
        For Each txtTemp As TextBox In txtTemps
            If bFirst = False Then
                sTmp = txtTemp.Text
                bFirst = True
            Else
                sTmp = sTmp & "," & txtTemp.Text
            End If
        Next
        sTmp = sTmp & vbCrLf
        Return sTmp
    End Function

    Private Sub コピーCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles コピーCToolStripMenuItem.Click
        Dim sBuff As String
        ' Row order here must match txtArrays in the paste handler.
        sBuff = BuildControlToCSV(txtCOMs)
        sBuff = sBuff & BuildControlToCSV(txtOP1s)
        sBuff = sBuff & BuildControlToCSV(txtOP2s)
        sBuff = sBuff & BuildControlToCSV(txtOP3s)
        sBuff = sBuff & BuildControlToCSV(txtOP4s)
        Clipboard.SetText(sBuff)
    End Sub

    Private Sub 貼り付けPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles 貼り付けPToolStripMenuItem.Click
        Dim data As IDataObject

        ' Clipboard オブジェクトのデータを IDataObject にコピーする
        data = Clipboard.GetDataObject()
        If Not (data Is Nothing) Then
            If (data.GetDataPresent(DataFormats.Text)) Then
                Dim text As String = DirectCast(data.GetData(DataFormats.Text),  _
                    String)
                ' The inverse of コピー: line 1 fills txtCOMs, line 2 txtOP1s, and so on.
                Dim sLines() As String = text.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim txtArrays()() As TextBox = {txtCOMs, txtOP1s, txtOP2s, txtOP3s, txtOP4s}
                ' Blank lines were dropped by the split, rows past the fifth are ignored, and
                ' groups without a row keep their text.
                For i As Integer = 0 To Math.Min(sLines.Length, txtArrays.Length) - 1
                    BuildCSVToControl(sLines(i), txtArrays(i))
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Puts one line's comma-separated values into the array's boxes in order. Boxes past the last
    ''' value keep their text.
    ''' </summary>
    Private Sub BuildCSVToControl(ByVal sLine As String, ByRef txtTemps As TextBox())
        Dim sValues() As String = sLine.Split(","c)
        ' Extra values are dropped, e.g. "1,2,3" into two boxes sets "1" and "2" only.
        For i As Integer = 0 To Math.Min(sValues.Length, txtTemps.Length) - 1
            txtTemps(i).Text = sValues(i)
        Next
    End Sub

    Private Sub btnLoadADPCM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoadADPCM.Click
        OpenFileDialog.Filter = "SPB OPNA-ADPCM files(*.SPB)|*.SPB|All files(*.*)|*.*"
        OpenFileDialog.DefaultExt = "SPB"
        OpenFileDialog.FilterIndex = 1

        Dim objStream As Stream = Nothing

        If OpenFileDialog.ShowDialog() = DialogResult.OK Then
            Try
                objStream = OpenFileDialog.OpenFile()
                If objStream IsNot Nothing Then
                    ' ReDim takes an upper bound, so the buffer holds Length+1 bytes and the last
                    ' one stays zero; a file too large for CInt throws and lands in the Catch.
                    ReDim byADPCM(CInt(objStream.Length))

                    objStream.Read(byADPCM, 0, CInt(objStream.Length))

                    ' SoundChip is set whenever this button is visible; a failure while storing is
                    ' reported by the same message box.
                    SoundChip.StoreADPCM(byADPCM, 1)
                End If
            Catch ex As System.Exception
                MessageBox.Show("読み込みに失敗しました" & ex.Message)
            Finally
                If objStream IsNot Nothing Then
                    ' Runs whether the read or the store failed, so the file is never left open.
                    objStream.Close()
                End If
            End Try
        End If
    End Sub

    Private Sub txtChannel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChannel.TextChanged
        If txtChannel.Text = "" Then
            Return
        End If

        If IsNumeric(txtChannel.Text) Then
            ' Non-numeric text keeps the previous channel; Val then CInt rounds, e.g. "2.6" gives
            ' 3.
            m_iChannel = CInt(Val(txtChannel.Text))
        End If
    End Sub

    Private Sub btnADPCMPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADPCMPlay.Click
        ' Play is a no-op until a file has been loaded and a chip is active.
        If byADPCM Is Nothing OrElse byADPCM.Length = 0 OrElse SoundChip Is Nothing Then
            Return
        End If

        SoundChip.KeyOnADPCM(byADPCM, 1)

    End Sub

    Private Sub cbChipType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cbChipType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbChipType.SelectedValueChanged
        Dim cb As ComboBox
        cb = CType(sender, ComboBox)

        ' With no selection the index is -1 and no case runs.
        Select Case cb.SelectedIndex
            Case TE_CHIP_TYPE.TECT_OPNA
                SetupSoundChip(New OPNA(0), False, 0)
            Case TE_CHIP_TYPE.TECT_OPM400
                ' The two OPM entries differ only in clock, 4000000 versus 3579545.
                SetupSoundChip(New OPM, False, 4000000)
            Case TE_CHIP_TYPE.TECT_OPM358
                SetupSoundChip(New OPM, False, 3579545)
            Case TE_CHIP_TYPE.TECT_OPL2OP
                ' The OPL3-based types and OPLL pass True for bUsePSR; OPNA and OPM pass False.
                SetupSoundChip(New OPL3, True, 14318000)
                gbOP3.Enabled = False
                gbOP4.Enabled = False
            Case TE_CHIP_TYPE.TECT_OPL4OP
                SetupSoundChip(New OPL3, True, 14318000, OPL3.OPL_TYPE.OPL3_4OP)
            Case TE_CHIP_TYPE.TECT_OPLL
                SetupSoundChip(New OPLL, True, 0)
                gbOP3.Enabled = False
                gbOP4.Enabled = False
                ' For OPLL, operator 2's TL box is relabelled as a volume field.
                gbOP2TL.Text = "VOL"
                ToolTip.SetToolTip(gbOP2TL, "Volume")

                'VOLの場合、15がMAXなので入力可能な桁数を2にする
                txtOP2TL.MaxLength = 2
                ToolTip.SetToolTip(txtOP2TL, "MAX:15")
            Case TE_CHIP_TYPE.TECT_OPL
                SetupSoundChip(New OPL3, True, 0, OPL3.OPL_TYPE.OPL)
                gbOP3.Enabled = False
                gbOP4.Enabled = False
                gbOP1DT2.Enabled = False
                gbOP2DT2.Enabled = False
            Case TE_CHIP_TYPE.TECT_OPL2
                SetupSoundChip(New OPL3, True, 0, OPL3.OPL_TYPE.OPL2)
                gbOP3.Enabled = False
                gbOP4.Enabled = False
                ToolTip.SetToolTip(txtOP1DT2, "MAX:3")
                ToolTip.SetToolTip(txtOP2DT2, "MAX:3")

        End Select
    End Sub

    Private Sub ToneEditor仮についてToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToneEditor仮についてToolStripMenuItem.Click
        ' Shows the about dialog modally.
        My.Forms.dlgHelpAbout.ShowDialog()
    End Sub
End Class
