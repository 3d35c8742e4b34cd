' Edits one FM tone held as 55 bytes, and plays notes on a sound chip from the form's text boxes
' and on-screen keys. Loading builds arrays of the parameter text boxes and group boxes. Every
' parameter box shares one key handler, which steps values, sends Enter to the Set button or turns
' mapped keys into notes. The "MAX:n" tooltip that SetOPAttribSub writes on each box is what both
' the arrow keys and the validation read as that field's range. ControlToArray and ArrayToControl
' move the boxes to and from byTone in a fixed order, which the Set button sends to SoundChip and
' the save and load handlers write to or read from a file.
Imports System.IO

Partial Public Class TE
    Inherits Form

    ''' <summary>
    ''' Releases the object made in TE_Load. After a failed Initialize the field is already Nothing,
    ''' so nothing is disposed twice.
    ''' </summary>
    Private Sub TE_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'Dispose処理
        If m_pGSELF IsNot Nothing Then m_pGSELF.Dispose()

        m_pGSELF = Nothing

    End Sub

    Private Sub TE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = m_sTitle

        'コントロール設定
        m_pGSELF = New NetGSELF.NetGSELF

        '初期化
        If Not m_pGSELF.Initialize() Then

            ' When Initialize fails, the object is disposed at once and the field is cleared, so
            ' TE_FormClosed finds Nothing and skips it.
            m_pGSELF.Dispose()

            m_pGSELF = Nothing

        End If

        'Keyboardの設定を初期化
        btnKeyboards = {btnKey1, btnKey2, btnKey3, btnKey4, btnKey5, _
                                btnKey6, btnKey7, btnKey8, btnKey9, btnKey10, _
                                btnKey11, btnKey12, btnKey13, btnKey14, btnKey15, _
                                btnKey16, btnKey17, btnKey18, btnKey19, btnKey20, _
                                btnKey21, btnKey22, btnKey23, btnKey24, btnKey25, _
                                btnKey26, btnKey27, btnKey28, btnKey29, btnKey30, _
                                btnKey31, btnKey32, btnKey33, btnKey34, btnKey35, btnKey36}

        '文字出力の設定を初期化
        txtCOMs = {txtCON, txtFB, txtOM, txtWF, txtSYC, txtSPD, txtPMD, txtAMD, txtPMS, txtAMS, txtPAN}

        ' Each operator array holds eleven boxes in one fixed parameter order, and a box's
        ' position is its byte offset within that operator's block of byTone.
        txtOP1s = {txtOP1AR, txtOP1D1R, txtOP1D2R, txtOP1RR, txtOP1D1L, txtOP1TL, txtOP1RS, txtOP1MUL, txtOP1DT1, txtOP1DT2, txtOP1AME}
        txtOP2s = {txtOP2AR, txtOP2D1R, txtOP2D2R, txtOP2RR, txtOP2D1L, txtOP2TL, txtOP2RS, txtOP2MUL, txtOP2DT1, txtOP2DT2, txtOP2AME}
        txtOP3s = {txtOP3AR, txtOP3D1R, txtOP3D2R, txtOP3RR, txtOP3D1L, txtOP3TL, txtOP3RS, txtOP3MUL, txtOP3DT1, txtOP3DT2, txtOP3AME}
        txtOP4s = {txtOP4AR, txtOP4D1R, txtOP4D2R, txtOP4RR, txtOP4D1L, txtOP4TL, txtOP4RS, txtOP4MUL, txtOP4DT1, txtOP4DT2, txtOP4AME}

        'グループの設定を初期化
        gbCOMs = {gbCON, gbFB, gbOM, gbWF, gbSYC, gbSPD, gbPMD, gbAMD, gbPMS, gbAMS, gbPAN}

        ' The group box arrays run parallel to the text box arrays, so index n of gbOP1s frames
        ' the box at index n of txtOP1s, and both take attribute n in SetOPAttribSub.
        gbOP1s = {gbOP1AR, gbOP1D1R, gbOP1D2R, gbOP1RR, gbOP1D1L, gbOP1TL, gbOP1RS, gbOP1MUL, gbOP1DT1, gbOP1DT2, gbOP1AME}
        gbOP2s = {gbOP2AR, gbOP2D1R, gbOP2D2R, gbOP2RR, gbOP2D1L, gbOP2TL, gbOP2RS, gbOP2MUL, gbOP2DT1, gbOP2DT2, gbOP2AME}
        gbOP3s = {gbOP3AR, gbOP3D1R, gbOP3D2R, gbOP3RR, gbOP3D1L, gbOP3TL, gbOP3RS, gbOP3MUL, gbOP3DT1, gbOP3DT2, gbOP3AME}
        gbOP4s = {gbOP4AR, gbOP4D1R, gbOP4D2R, gbOP4RR, gbOP4D1L, gbOP4TL, gbOP4RS, gbOP4MUL, gbOP4DT1, gbOP4DT2, gbOP4AME}

        'Programmatic Operation
        Dim i As Integer
        ' Tag holds the button's position, 0 to 35, and btnKeyboards_MouseDown adds m_iOffset to
        ' it to get the note played.
        For i = 0 To btnKeyboards.Length - 1
            btnKeyboards(i).Tag = i
            btnKeyboards(i).Text = ""
            AddHandler btnKeyboards(i).MouseDown, AddressOf btnKeyboards_MouseDown
            AddHandler btnKeyboards(i).MouseUp, AddressOf btnKeyboards_MouseUp
            AddHandler btnKeyboards(i).KeyDown, AddressOf btnKeyboards_KeyDown
            AddHandler btnKeyboards(i).KeyUp, AddressOf btnKeyboards_KeyUp

        Next

        ' The common and operator boxes all share txtCOMs_KeyDown and txtCOMs_KeyUp, so arrow
        ' stepping, Enter and note keys behave the same in every parameter field.
        For i = 0 To txtCOMs.Length - 1
            AddHandler txtCOMs(i).KeyDown, AddressOf txtCOMs_KeyDown
            AddHandler txtCOMs(i).KeyUp, AddressOf txtCOMs_KeyUp

        Next

        For i = 0 To txtOP1s.Length - 1
            AddHandler txtOP1s(i).KeyDown, AddressOf txtCOMs_KeyDown
            AddHandler txtOP1s(i).KeyUp, AddressOf txtCOMs_KeyUp

        Next
        For i = 0 To txtOP2s.Length - 1
            AddHandler txtOP2s(i).KeyDown, AddressOf txtCOMs_KeyDown
            AddHandler txtOP2s(i).KeyUp, AddressOf txtCOMs_KeyUp

        Next
        For i = 0 To txtOP3s.Length - 1
            AddHandler txtOP3s(i).KeyDown, AddressOf txtCOMs_KeyDown
            AddHandler txtOP3s(i).KeyUp, AddressOf txtCOMs_KeyUp

        Next
        For i = 0 To txtOP4s.Length - 1
            AddHandler txtOP4s(i).KeyDown, AddressOf txtCOMs_KeyDown
            AddHandler txtOP4s(i).KeyUp, AddressOf txtCOMs_KeyUp

        Next

        'パネルサイズをPicボックスサイズに合わせる'
        Me.pnlConIcon.Size = New Size(32, 32)

        ' Every diagram is placed at the origin of its container, so they overlap and
        ' txtCON_TextChanged chooses one purely by making it alone visible.
        pctOPM0.Location = New Point(0, 0)
        pctOPM1.Location = New Point(0, 0)
        pctOPM2.Location = New Point(0, 0)
        pctOPM3.Location = New Point(0, 0)
        pctOPM4.Location = New Point(0, 0)
        pctOPM5.Location = New Point(0, 0)
        pctOPM6.Location = New Point(0, 0)
        pctOPM7.Location = New Point(0, 0)

        pctOPL0.Location = New Point(0, 0)
        pctOPL1.Location = New Point(0, 0)
        pctOPL3_0.Location = New Point(0, 0)
        pctOPL3_1.Location = New Point(0, 0)
        pctOPL3_2.Location = New Point(0, 0)
        pctOPL3_3.Location = New Point(0, 0)

        ' Assigning SelectedIndex can raise the combo box's change event, so it is done last, once
        ' the control arrays exist.
        Me.cbChipType.SelectedIndex = TE_CHIP_TYPE.TECT_OPNA
    End Sub

    ''' <summary>
    ''' Enter sends the tone when the Set button is enabled, Up and Down step a numeric value, and
    ''' any key that IsKeyboardKey maps plays a note on m_iChannel. Handled keys are suppressed so
    ''' the text box never receives them.
    ''' </summary>
    Private Sub txtCOMs_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Dim txt As TextBox = sender

        If e.KeyValue = Keys.Enter Then
            If btnSetToneFMChip.Enabled Then
                e.Handled = True
                e.SuppressKeyPress = True
                btnSetToneFMChip.PerformClick()
            End If

        ElseIf e.KeyValue = Keys.Up Then
            ' Non-numeric text leaves the key unhandled, so the caret moves as usual.
            Dim sText = txt.Text
            If Not IsNumeric(sText) Then Exit Sub

            Dim stooltip As String = ToolTip.GetToolTip(txt)

            ' Only fields whose tooltip starts with MAX: can be raised, and the limit is read from
            ' the text after those four characters. With MAX:7, a 3 becomes 4 and a 7 stays 7.
            If InStr(stooltip, "MAX:") = 1 Then
                Dim iValue As Integer = Val(sText)
                Dim iMax As Byte = Val(Mid(stooltip, 5))

                If iValue < iMax Then iValue = iValue + 1

                txt.Text = iValue.ToString()

                e.Handled = True
                e.SuppressKeyPress = True
            End If

        ElseIf e.KeyValue = Keys.Down Then
            ' Down has no tooltip check and stops at 0, so it also lowers fields marked unused,
            ' and 0 stays 0.
            Dim sText = txt.Text
            If Not IsNumeric(sText) Then Exit Sub

            Dim iValue As Integer = Val(sText)

            If iValue > 0 Then iValue = iValue - 1

            txt.Text = iValue.ToString()

            e.Handled = True
            e.SuppressKeyPress = True
        Else

            ' A mapped key plays iKey plus m_iOffset, which is the same note as the on-screen
            ' button whose Tag equals iKey.
            Dim iKey As Integer = IsKeyboardKey(e.KeyValue)
            If iKey <> -1 Then
                e.Handled = True
                e.SuppressKeyPress = True
                If SoundChip IsNot Nothing Then SoundChip.KeyOn(m_iChannel, iKey + m_iOffset)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Releasing any mapped key sends KeyOff for the whole channel; which note key was let go is
    ''' not tracked.
    ''' </summary>
    Private Sub txtCOMs_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim iKey As Integer = IsKeyboardKey(e.KeyValue)
        If iKey <> -1 Then
            e.Handled = True
            e.SuppressKeyPress = True
            If SoundChip IsNot Nothing Then SoundChip.KeyOff(m_iChannel)
        End If
    End Sub

    ''' <summary>
    ''' The Tag set in TE_Load, plus m_iOffset, gives the note. With an offset of 12, btnKey1 (Tag
    ''' 0) plays 12.
    ''' </summary>
    Private Sub btnKeyboards_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs)
        If SoundChip Is Nothing Then Exit Sub

        Dim btn As Button = sender

        SoundChip.KeyOn(m_iChannel, btn.Tag + m_iOffset)

    End Sub


    ''' <summary>
    ''' Releasing the mouse stops whatever is sounding on m_iChannel.
    ''' </summary>
    Private Sub btnKeyboards_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs)

        If SoundChip Is Nothing Then Exit Sub

        SoundChip.KeyOff(m_iChannel)

    End Sub

    ''' <summary>
    ''' Maps nineteen keys to note indexes 9 to 27 and every other key to -1. For example Z gives 9,
    ''' M gives 9 + 10 = 19 and Oem6 gives 27. These indexes equal the Tags of btnKey10 to btnKey28.
    ''' </summary>
    Private Function IsKeyboardKey(ByVal k As Int32) As Integer
        Dim i As Integer = 9

        Select Case k
            Case Keys.Z : i += 0
            Case Keys.S : i += 1
            Case Keys.X : i += 2
            Case Keys.C : i += 3
            Case Keys.F : i += 4
            Case Keys.V : i += 5
            Case Keys.G : i += 6
            Case Keys.B : i += 7
            Case Keys.N : i += 8
            Case Keys.J : i += 9
            Case Keys.M : i += 10
            Case Keys.K : i += 11
            Case Keys.Oemcomma : i += 12
            Case Keys.L : i += 13
            Case Keys.OemPeriod : i += 14
            Case Keys.Oem2 : i += 15
            Case Keys.Oem1 : i += 16
            Case Keys.Oem102 : i += 17
            Case Keys.Oem6 : i += 18
            Case Else
                Return -1
        End Select

        Return i
    End Function


    ''' <summary>
    ''' Lets the keyboard play notes while a key button has focus; unmapped keys are ignored and the
    ''' event is not marked handled.
    ''' </summary>
    Private Sub btnKeyboards_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim i As Integer = IsKeyboardKey(e.KeyValue)
        If i = -1 Then Exit Sub

        If SoundChip Is Nothing Then Exit Sub

        SoundChip.KeyOn(m_iChannel, i + m_iOffset)

    End Sub

    ''' <summary>
    ''' Any key release stops the channel, whether or not the key is mapped to a note.
    ''' </summary>
    Private Sub btnKeyboards_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If SoundChip Is Nothing Then Exit Sub

        SoundChip.KeyOff(m_iChannel)
    End Sub

    ''' <summary>
    ''' Copies each box's text into byTone from index i upward; i is ByVal, so the caller's offset
    ''' is unchanged. Assigning text to a byte converts it, which throws for text that is empty,
    ''' non-numeric or outside 0 to 255, and the save handlers catch that exception.
    ''' </summary>
    Private Sub ControlToArrayOP(ByRef txtBox() As TextBox, ByVal i As Integer)

        For Each tx In txtBox

            byTone(i) = tx.Text

            i = i + 1
        Next

    End Sub

    ''' <summary>
    ''' Fills all 55 bytes: common parameters at 0 to 10, then operators 1 to 4 in blocks of eleven
    ''' at 11, 22, 33 and 44. The pseudo-SR bits are ORed into byte 4 (txtSYC's value) after the
    ''' copy, which would otherwise overwrite them. An unchecked box leaves its bit as typed in
    ''' txtSYC.
    ''' </summary>
    Private Sub ControlToArray()
        ControlToArrayOP(txtCOMs, 0)
        ControlToArrayOP(txtOP1s, 11)
        ControlToArrayOP(txtOP2s, 22)
        ControlToArrayOP(txtOP3s, 33)
        ControlToArrayOP(txtOP4s, 44)

        If chkOP1pSR.Enabled And chkOP1pSR.Checked Then byTone(4) = byTone(4) Or &H1
        If chkOP2pSR.Enabled And chkOP2pSR.Checked Then byTone(4) = byTone(4) Or &H2
        If chkOP3pSR.Enabled And chkOP3pSR.Checked Then byTone(4) = byTone(4) Or &H4
        If chkOP4pSR.Enabled And chkOP4pSR.Checked Then byTone(4) = byTone(4) Or &H8
    End Sub

    ''' <summary>
    ''' Reverse of ControlToArrayOP: each box shows byTone from index i onward as decimal text.
    ''' </summary>
    Private Sub ArrayToControlOP(ByRef txtBox() As TextBox, ByVal i As Integer)

        For Each tx In txtBox

            tx.Text = byTone(i)

            i = i + 1
        Next

    End Sub

    ''' <summary>
    ''' txtSYC receives all of byte 4, flag bits included, before the check boxes are set from those
    ''' bits.
    ''' </summary>
    Private Sub ArrayToControl()
        ArrayToControlOP(txtCOMs, 0)
        ArrayToControlOP(txtOP1s, 11)
        ArrayToControlOP(txtOP2s, 22)
        ArrayToControlOP(txtOP3s, 33)
        ArrayToControlOP(txtOP4s, 44)

        ' Flags are read back from bits 0 to 3 of byte 4. A clear bit unchecks the box.
        If chkOP1pSR.Enabled Then chkOP1pSR.Checked = (byTone(4) And &H1) <> 0
        If chkOP2pSR.Enabled Then chkOP2pSR.Checked = (byTone(4) And &H2) <> 0
        If chkOP3pSR.Enabled Then chkOP3pSR.Checked = (byTone(4) And &H4) <> 0
        If chkOP4pSR.Enabled Then chkOP4pSR.Checked = (byTone(4) And &H8) <> 0
    End Sub

    ''' <summary>
    ''' Returns True only when both the channel box and txt pass. On failure it selects and focuses
    ''' the offending box, beeps and exits with the default False. The channel is checked again for
    ''' every field.
    ''' </summary>
    Private Function ValidateText(ByRef txt As TextBox) As Boolean

        'チャンネルを確認
        Select Case txtChannel.Text
            Case ""
                txtChannel.SelectAll()
                txtChannel.Focus()
                System.Media.SystemSounds.Beep.Play()
                Exit Function
            Case Else
                If Not IsNumeric(txtChannel.Text) OrElse Not SoundChip.ValidateChannel(Val(txtChannel.Text)) Then
                    txtChannel.SelectAll()
                    txtChannel.Focus()
                    System.Media.SystemSounds.Beep.Play()
                    Exit Function
                End If
        End Select

        Dim stooltip As String = ToolTip.GetToolTip(txt)

        ' Fields without a MAX: tooltip, such as those marked unused, pass without any check of
        ' their text.
        If InStr(stooltip, "MAX:") <> 1 Then Return True


        Select Case txt.Text
            Case ""
                txt.SelectAll()
                txt.Focus()
                System.Media.SystemSounds.Beep.Play()
                Exit Function
            Case Else
                If Not IsNumeric(txt.Text) Then
                    txt.SelectAll()
                    txt.Focus()
                    System.Media.SystemSounds.Beep.Play()
                    Exit Function
                Else
                    ' The limit comes from the tooltip: with MAX:127, a value of 128 fails and 127
                    ' passes.
                    Dim iMax As Integer = Val(Mid(stooltip, 5))

                    If Val(txt.Text) > iMax Then
                        txt.SelectAll()
                        txt.Focus()
                        System.Media.SystemSounds.Beep.Play()
                        Exit Function
                    End If

                End If
        End Select

        Return True

    End Function

    ''' <summary>
    ''' Checks the common, OP1 and OP2 fields always, and OP3 and OP4 only while their group box is
    ''' enabled. It stops at the first failing field, which ValidateText has already focused.
    ''' </summary>
    Private Function ValidateParams() As Boolean

        For Each txt In txtCOMs
            If Not ValidateText(txt) Then
                Exit Function
            End If
        Next
        For Each txt In txtOP1s
            If Not ValidateText(txt) Then
                Exit Function
            End If
        Next
        For Each txt In txtOP2s
            If Not ValidateText(txt) Then
                Exit Function
            End If
        Next

        If gbOP3.Enabled Then
            For Each txt In txtOP3s
                If Not ValidateText(txt) Then
                    Exit Function
                End If
            Next
        End If

        If gbOP4.Enabled Then
            For Each txt In txtOP4s
                If Not ValidateText(txt) Then
                    Exit Function
                End If
            Next
        End If

        Return True
    End Function

    ''' <summary>
    ''' Applies attributes by position, so opatt needs at least as many entries as each array has
    ''' boxes (eleven). An iBitSize of -1 disables the group and marks the box unused. Otherwise the
    ''' tooltip gives the largest value that bit width holds: 5 bits gives MAX:31.
    ''' </summary>
    Private Sub SetOPAttribSub(ByVal opatt() As VBSoundChip.OP_Attrib, ByRef gbOPxS() As GroupBox, ByRef txtOPxS() As TextBox)
        Dim i As Integer = 0

        For Each gb As GroupBox In gbOPxS
            gb.Text = opatt(i).sShort

            ToolTip.SetToolTip(gb, opatt(i).sLong)

            If opatt(i).iBitSize = -1 Then
                gb.Enabled = False
            Else
                gb.Enabled = True
            End If
            i = i + 1
        Next

        i = 0

        For Each txt As TextBox In txtOPxS
            Dim stooltip As String

            If opatt(i).iBitSize = -1 Then
                stooltip = "【未使用】"
            Else
                stooltip = "MAX:" + ((1 << opatt(i).iBitSize) - 1).ToString
            End If

            ToolTip.SetToolTip(txt, stooltip)

            i = i + 1
        Next
    End Sub

    ''' <summary>
    ''' Turning pseudo-SR off only disables the box; its text, tooltip and checked state stay as
    ''' they were. ControlToArray and ArrayToControl skip disabled boxes.
    ''' </summary>
    Private Sub SetPseudoSR(ByRef chkOPxpSR As CheckBox, ByVal bUsePSR As Boolean)
        If bUsePSR Then
            chkOPxpSR.Enabled = True
            chkOPxpSR.Text = "擬似SR"
            ToolTip.SetToolTip(chkOPxpSR, "擬似SRを使用(EGT設定必須)")
        Else
            chkOPxpSR.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' gbOP3, gbOP4 and the TL length are reset before the attributes are applied, so a setting
    ''' left by an earlier call does not carry over. The common list goes to the COM controls, and
    ''' one operator list goes to all four operators.
    ''' </summary>
    Private Sub SetOPAttrib(ByRef commatt() As VBSoundChip.OP_Attrib, ByRef opatt() As VBSoundChip.OP_Attrib, ByVal bUsePSR As Boolean)
        gbOP3.Enabled = True
        gbOP4.Enabled = True
        txtOP2TL.MaxLength = 3 ' OPLL sets 2 for VOL

        SetOPAttribSub(commatt, gbCOMs, txtCOMs)
        SetOPAttribSub(opatt, gbOP1s, txtOP1s)
        SetOPAttribSub(opatt, gbOP2s, txtOP2s)
        SetOPAttribSub(opatt, gbOP3s, txtOP3s)
        SetOPAttribSub(opatt, gbOP4s, txtOP4s)

        SetPseudoSR(chkOP1pSR, bUsePSR)
        SetPseudoSR(chkOP2pSR, bUsePSR)
        SetPseudoSR(chkOP3pSR, bUsePSR)
        SetPseudoSR(chkOP4pSR, bUsePSR)
    End Sub

    ''' <summary>
    ''' Validation runs before ControlToArray, so fields with a MAX: limit are numeric and in range
    ''' before conversion, and nothing reaches the chip when any check fails.
    ''' </summary>
    Private Sub btnSetToneFMChip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetToneFMChip.Click

        '入力チェックを実施
        If Not ValidateParams() Then Exit Sub

        ControlToArray()

        If SoundChip IsNot Nothing Then
            SoundChip.SetTone(byTone, m_iChannel)
        End If

    End Sub

    Private Sub btnSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAs.Click
        ' Unlike the Set button, saving copies the fields without running ValidateParams. A field
        ' that holds no byte value is reported, and nothing is saved.
        Try
            ControlToArray()
        Catch ex As Exception
            MessageBox.Show("保存に失敗しました" + ex.Message)
            Exit Sub
        End Try

        SaveFileDialog.Filter = "Fm ToNe files(*.FTN)|*.FTN|All files(*.*)|*.*"
        SaveFileDialog.DefaultExt = "FTN"
        SaveFileDialog.FilterIndex = 1
        SaveFileDialog.RestoreDirectory = True


        ' The dialog's OpenFile creates or overwrites the chosen file, and exactly the 55 tone
        ' bytes are written, the same count the load handlers read.
        If SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim fs As Stream = SaveFileDialog.OpenFile()
            If fs IsNot Nothing Then
                fs.Write(byTone, 0, 55)
                fs.Close()
            End If

        End If


    End Sub

    ''' <summary>
    ''' Reads up to 55 bytes into byTone and shows them. Read's return count is not checked, so
    ''' after a shorter file the remaining entries keep their previous values. Open and read errors
    ''' are reported, and the stream is closed in Finally either way.
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        OpenFileDialog.Filter = "Fm ToNe files(*.FTN)|*.FTN|All files(*.*)|*.*"
        OpenFileDialog.DefaultExt = "FTN"
        OpenFileDialog.FilterIndex = 1

        If OpenFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim fs As Stream = Nothing
            Try
                fs = OpenFileDialog.OpenFile()
                If fs IsNot Nothing Then
                    fs.Read(byTone, 0, 55)
                    ArrayToControl()
                End If
            Catch ex As Exception
                MessageBox.Show("読み込みに失敗しました" + ex.Message)
            Finally
                If fs IsNot Nothing Then
                    fs.Close()
                End If
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Menu counterpart of btnLoad_Click, with the same steps and the same 55-byte read.
    ''' </summary>
    Private Sub 開くOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開くOToolStripMenuItem.Click
        OpenFileDialog.Filter = "Fm ToNe files(*.FTN)|*.FTN|All files(*.*)|*.*"
        OpenFileDialog.DefaultExt = "FTN"
        OpenFileDialog.FilterIndex = 1

        If OpenFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim fs As Stream = Nothing
            Try
                fs = OpenFileDialog.OpenFile()
                If fs IsNot Nothing Then
                    fs.Read(byTone, 0, 55)
                    ArrayToControl()
                End If
            Catch ex As Exception
                MessageBox.Show("読み込みに失敗しました" + ex.Message)
            Finally
                If fs IsNot Nothing Then
                    fs.Close()
                End If
            End Try
        End If

    End Sub

    ''' <summary>
    ''' End stops the application at once, without raising this form's closing events.
    ''' </summary>
    Private Sub 終了XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了XToolStripMenuItem.Click
        End
    End Sub

    ''' <summary>
    ''' Menu counterpart of btnSaveAs_Click: a field that cannot convert to a byte aborts the save
    ''' before the dialog opens.
    ''' </summary>
    Private Sub 名前を付けて保存AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 名前を付けて保存AToolStripMenuItem.Click
        Try
            ControlToArray()
        Catch ex As Exception
            MessageBox.Show("保存に失敗しました" + ex.Message)
            Exit Sub
        End Try

        SaveFileDialog.Filter = "Fm ToNe files(*.FTN)|*.FTN|All files(*.*)|*.*"
        SaveFileDialog.DefaultExt = "FTN"
        SaveFileDialog.FilterIndex = 1
        SaveFileDialog.RestoreDirectory = True


        If SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim fs As Stream = SaveFileDialog.OpenFile()
            If fs IsNot Nothing Then
                fs.Write(byTone, 0, 55)
                fs.Close()
            End If

        End If

    End Sub


    ''' <summary>
    ''' Shows the algorithm diagram for the connection value under the current chip type. Empty or
    ''' non-numeric text returns before anything is hidden, so the current picture stays.
    ''' </summary>
    Private Sub txtCON_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCON.TextChanged
        If txtCON.Text Is Nothing Then Exit Sub
        If txtCON.Text = "" Then Exit Sub
        If Not IsNumeric(txtCON.Text) Then Exit Sub

        Dim i As Integer = txtCON.Text

        pctOPM0.Visible = False
        pctOPM1.Visible = False
        pctOPM2.Visible = False
        pctOPM3.Visible = False
        pctOPM4.Visible = False
        pctOPM5.Visible = False
        pctOPM6.Visible = False
        pctOPM7.Visible = False

        pctOPL0.Visible = False
        pctOPL1.Visible = False
        pctOPL3_0.Visible = False
        pctOPL3_1.Visible = False
        pctOPL3_2.Visible = False
        pctOPL3_3.Visible = False

        ' OPNA and OPM have eight algorithm diagrams, OPL3(2OP), OPL and OPL2 have two, and
        ' OPL3(4OP) has four. OPLL always shows pctOPL3_0, and a value outside a type's cases
        ' leaves none visible.
        Select Case cbChipType.SelectedIndex
            Case TE_CHIP_TYPE.TECT_OPNA, TE_CHIP_TYPE.TECT_OPM400, TE_CHIP_TYPE.TECT_OPM358
                ' With OPNA selected and 4 typed, every diagram has just been hidden and only
                ' pctOPM4 is shown.
                Select Case i
                    Case 0 : pctOPM0.Visible = True
                    Case 1 : pctOPM1.Visible = True
                    Case 2 : pctOPM2.Visible = True
                    Case 3 : pctOPM3.Visible = True
                    Case 4 : pctOPM4.Visible = True
                    Case 5 : pctOPM5.Visible = True
                    Case 6 : pctOPM6.Visible = True
                    Case 7 : pctOPM7.Visible = True
                End Select
            Case TE_CHIP_TYPE.TECT_OPL2OP, TE_CHIP_TYPE.TECT_OPL, TE_CHIP_TYPE.TECT_OPL2
                Select Case i
                    Case 0 : pctOPL0.Visible = True
                    Case 1 : pctOPL1.Visible = True
                End Select
            Case TE_CHIP_TYPE.TECT_OPL4OP
                Select Case i
                    Case 0 : pctOPL3_0.Visible = True
                    Case 1 : pctOPL3_1.Visible = True
                    Case 2 : pctOPL3_2.Visible = True
                    Case 3 : pctOPL3_3.Visible = True
                End Select
            Case TE_CHIP_TYPE.TECT_OPLL
                pctOPL3_0.Visible = True
        End Select

    End Sub
End Class
