' Drives a YMF288, or a YM2608 when no YMF288 is found, through NetGSELF. It handles FM voices on
' six channels and ADPCM sample upload and playback. Channels 0 to 2 use the first register bank
' and 3 to 5 the bank at &H100 with the channel reduced by 3; SetTone, KeyOn and KeyOff each
' repeat this split. The voice byte array has the same layout as the attribute tables: eleven
' common values, then eleven per operator. StoreADPCM writes a sample into chip memory and
' KeyOnADPCM plays it. Both derive the same stop address from array length and RAM mode, so they
' must get the same array and mode.
Option Explicit On
Public Class OPNA
    Inherits VBSoundChip

    ''' <summary>
    ''' Twelve per-semitone F-numbers, read by KeyOn through note Mod 12.
    ''' </summary>
    Private OPN_Fnum() As Integer
    Private OPNA_common_attrib() As OP_Attrib
    Private OPNA_op_attrib() As OP_Attrib

    Sub New(Optional ByVal iClock As Integer = 0)
        'For 3.58MHz
        OPN_Fnum = {617, 654, 693, 734, 778, 824, 873, 925, 980, 1038, 1100, 1165}

        OPNA_common_attrib = {
            New OP_Attrib With {.sShort = "CON", .sLong = "Connection(Algorithm)", .iBitSize = 3},
            New OP_Attrib With {.sShort = "FB", .sLong = "Feedback", .iBitSize = 3},
            New OP_Attrib With {.sShort = "OM", .sLong = "Operator Mask", .iBitSize = -1},
            New OP_Attrib With {.sShort = "WF", .sLong = "Wave Form", .iBitSize = -1},
            New OP_Attrib With {.sShort = "SYC", .sLong = "Sync", .iBitSize = -1},
            New OP_Attrib With {.sShort = "FREQ", .sLong = "LFO FREQ", .iBitSize = 4},
            New OP_Attrib With {.sShort = "PMD", .sLong = "Phase Modulation Depth", .iBitSize = -1},
            New OP_Attrib With {.sShort = "AMD", .sLong = "Amplitude Modulation Depth", .iBitSize = -1},
            New OP_Attrib With {.sShort = "PMS", .sLong = "Phase Modulation Sensitivity", .iBitSize = 3},
            New OP_Attrib With {.sShort = "AMS", .sLong = "AmplitudeModulationSensitivity", .iBitSize = 2},
            New OP_Attrib With {.sShort = "PAN", .sLong = "PAN", .iBitSize = -1}
        }

        ' The N/A slot at index 9 keeps the eleven-value stride; opoutp never reads offset 9.
        OPNA_op_attrib = {
            New OP_Attrib With {.sShort = "AR", .sLong = "Attack Rate", .iBitSize = 5},
            New OP_Attrib With {.sShort = "DR", .sLong = "Decay Rate", .iBitSize = 5},
            New OP_Attrib With {.sShort = "SR", .sLong = "Sustain Rate", .iBitSize = 5},
            New OP_Attrib With {.sShort = "RR", .sLong = "Release Rate", .iBitSize = 4},
            New OP_Attrib With {.sShort = "SL", .sLong = "Sustain Level", .iBitSize = 4},
            New OP_Attrib With {.sShort = "TL", .sLong = "Total Level", .iBitSize = 7},
            New OP_Attrib With {.sShort = "KS", .sLong = "Key Scale", .iBitSize = 2},
            New OP_Attrib With {.sShort = "MUL", .sLong = "Multiple", .iBitSize = 4},
            New OP_Attrib With {.sShort = "DT", .sLong = "Detune", .iBitSize = 3},
            New OP_Attrib With {.sShort = "N/A", .sLong = "(Not use)", .iBitSize = -1},
            New OP_Attrib With {.sShort = "AME", .sLong = "AMS Enable", .iBitSize = 1}
        }

        m_bInitialized = False
    End Sub

    ''' <summary>
    ''' Tries YMF288 first and falls back to YM2608. On either success it builds the F-number table
    ''' and writes &amp;H9F to &amp;H29. The return value mirrors m_bInitialized from the last
    ''' attempt.
    ''' </summary>
    Public Overrides Function Initialize(ByRef pGSELF As NetGSELF.NetGSELF, Optional iClock As Integer = 0, Optional iOption As Integer = 0) As Boolean
        Dim b As Boolean

        'Try to set as YMF288
        m_bInitialized = GetSoundChip(pGSELF, NetGSELF.CHIP_TYPE.CHTYPE_YMF288, iClock)

        b = m_bInitialized
        If m_bInitialized Then
            If iClock = 0 Then
                ' With iClock 0, the value in m_uiRealClock is passed instead.
                CreateFNumberTable(CInt(m_uiRealClock), iOption)
            Else
                CreateFNumberTable(iClock, iOption)
            End If

            'Enable R/W SSG
            outp(&H29, &H9F)

        Else
            'Try to set as YM2608
            m_bInitialized = GetSoundChip(pGSELF, NetGSELF.CHIP_TYPE.CHTYPE_YM2608, iClock)
            b = m_bInitialized
            If m_bInitialized Then
                If iClock = 0 Then
                    CreateFNumberTable(CInt(m_uiRealClock), iOption)
                Else
                    CreateFNumberTable(iClock, iOption)
                End If

                'Enable R/W SSG
                outp(&H29, &H9F)
            End If

        End If

        Return b
    End Function

    '' Retrieve operator setting attributes
    '' Parameters: None
    '' Returns   : teh reference of end attribute list
    ''           (ATTRIBUTE order : Algorithm,FeedBack,To be continue)
    Public Overrides Function GetOperatorAttrib() As OP_Attrib()
        Return OPNA_op_attrib
    End Function

    Public Overrides Function GetCommonAttrib() As OP_Attrib()
        Return OPNA_common_attrib
    End Function

    Public Overrides Function ValidateChannel(ByVal iChannel As Integer) As Boolean
        ' Six FM channels, matching the 0-2 and 3-5 bank split.
        If (0 <= iChannel And iChannel <= 5) Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Same packing as the YM2151 version but with different register bases. SR stands alone at
    ''' &amp;H70 and dt(i + 9) is skipped. iOp already includes the &amp;H100 bank offset for
    ''' channels 3 to 5.
    ''' </summary>
    Private Sub opoutp(ByVal iChannel As Integer, ByVal iOp As Integer, ByRef dt() As Byte, ByVal i As Integer)

        'KS/AR
        outp(&H50 + iOp + iChannel, (dt(i + 6) << 6) + dt(i + 0))
        ' AM/DR
        outp(&H60 + iOp + iChannel, (dt(i + 10) << 7) + dt(i + 1))
        ' SR
        outp(&H70 + iOp + iChannel, dt(i + 2))
        ' SL/RR
        outp(&H80 + iOp + iChannel, (dt(i + 4) << 4) + dt(i + 3))
        ' DT/MUL
        outp(&H30 + iOp + iChannel, (dt(i + 8) << 4) + dt(i + 7))
        ' TL
        outp(&H40 + iOp + iChannel, dt(i + 5))

    End Sub

    ''' <summary>
    ''' Needs at least 55 bytes in dt. LFO frequency goes to &amp;H22 in the first bank whatever the
    ''' channel, so the last voice set decides it for all. &amp;HC0 is added as fixed upper bits of
    ''' the PMS/AMS byte. Operator slots go 0, 8, 4, &amp;HC for OP1 to OP4.
    ''' </summary>
    Public Overrides Function SetTone(ByRef dt() As Byte, iChannel As Integer) As Boolean

        Dim iOffset As Integer = 0

        ' Channel 4, for example, becomes bank &H100 with channel 1, so FB/CON goes to &H1B1.
        If iChannel >= 3 Then
            iOffset = &H100
            iChannel = iChannel - 3
        End If

        'FB/CON
        outp(&HB0 + iOffset + iChannel, (dt(1) << 3) + dt(0))
        ' LFO FREQ
        outp(&H22, dt(5))
        ' PMS/AMS
        outp(&HB4 + iOffset + iChannel, (dt(9) << 4) + dt(8) + &HC0)

        'OP1
        opoutp(iChannel, &H0 + iOffset, dt, 11)
        'OP2
        opoutp(iChannel, &H8 + iOffset, dt, 22)
        'OP3
        opoutp(iChannel, &H4 + iOffset, dt, 33)
        'OP4
        opoutp(iChannel, &HC + iOffset, dt, 44)

        Return True
    End Function

    Public Overrides Sub KeyOn(ByVal iChannel As Integer, ByVal iFrequencyNumber As Integer)

        Dim dcTemp As Integer
        Dim iTemp As Integer

        ' Note 14 gives iTemp 2 and dcTemp 1. F-number 693 (&H2B5) splits into low &HB5 and high
        ' 2, and the block byte is (1 << 3) + 2 = 10.
        iTemp = iFrequencyNumber Mod 12
        dcTemp = (iFrequencyNumber - iTemp) / 12

        Dim bytFnumL, bytFnumH As Byte

        bytFnumL = OPN_Fnum(iTemp) And &HFF
        bytFnumH = (OPN_Fnum(iTemp) >> 8) And &HFF

        ' The block/high byte is written before the low byte, then the key-on. For channels 3 to 5
        ' the key-on value adds 1, so channel 3 sends &HF4 and &HF3 is never used.
        If (iChannel < 3) Then
            outp(&HA4 + iChannel, (dcTemp << 3) + bytFnumH)
            outp(&HA0 + iChannel, bytFnumL)
            outp(&H28, &HF0 + iChannel)  'KEYON  I->Ch3
        Else
            outp(&H1A4 + iChannel - 3, (dcTemp << 3) + bytFnumH)
            outp(&H1A0 + iChannel - 3, bytFnumL)
            outp(&H28, &HF0 + iChannel + 1)  'KEYON   J->18
        End If
    End Sub

    Public Overrides Sub KeyOff(ByVal iChannel As Integer)
        ' Same channel-to-value mapping as KeyOn, skipping 3, with the upper bits zero.
        If (iChannel < 3) Then
            outp(&H28, 0 + iChannel)  'KEYOFF
        Else
            outp(&H28, 0 + iChannel + 1)
        End If
    End Sub

    Public Overrides Function IsSupportADPCM(ByVal iRAMMODE As Integer) As Boolean


        ' Modes 0 and 1 are the only ones StoreADPCM and KeyOnADPCM handle; any other mode makes
        ' them return False.
        If (iRAMMODE = 0 Or iRAMMODE = 1) Then
            ' RAM CHECK
            Return True
        Else
            Return False
        End If

    End Function

    '   01  XB                      Use External RAM
    '   10  8bit ext RAM(SRAM)
    '   01  16bit ext RAM(ASRAM)(Use external address decoder)
    '   00  16bit ext RAM(ASRAM)(Use YM2610 internal address decoder)
    Public Overrides Function StoreADPCM(ByRef d() As Byte, ByVal iRAMMODE As Integer) As Boolean

        ' Holds status bytes read from inp(1).
        Dim xor_wk As Byte
        Dim s_wk As UInt32
        Dim ram_mode As Byte
        Dim i As UInt16 = 0
        Dim low_bit As Byte
        Dim high_bit As Byte
        Dim data_len As UInt32

        data_len = d.Length

        ram_mode = 0

        ' Mode 0 counts addresses in 4-byte units and mode 1 in 32-byte units. For 1000 bytes in
        ' mode 0, the stop address is 250 - 2 = 248 and bytes 0 to 995 are sent. In mode 1, the
        ' stop address is 29 and bytes 0 to 959 are sent. A sample under two units gets stop address
        ' 0 and is sent up to its last byte.
        If (iRAMMODE = 0) Then
            ram_mode = 0
            data_len = Math.Max(data_len >> 2, 2) - 2
            ' i is 16-bit, so CUShort throws when the stop address exceeds 65535. That happens
            ' above about 256 KiB in mode 0 or 2 MiB in mode 1.
            i = CUShort(data_len)
            ' data_len becomes the index of the last byte to send, the final byte of the stop
            ' unit.
            data_len = (data_len << 2) + 3
        ElseIf (iRAMMODE = 1) Then
            ram_mode = 2
            data_len = Math.Max(data_len >> 5, 2) - 2
            i = CUShort(data_len)
            data_len = (data_len << 5) + 31
        Else
            Return False
        End If

        ' Low and high bytes of the stop address, written to &H104 and &H105.
        low_bit = CByte(i And &HFF)
        high_bit = CByte((i >> 8) And &HFF)

        ' Every control write, including the mode in &H101, zeros in &H102/&H103, the stop address
        ' and &HFF in &H10C/&H10D, comes before the first data byte.
        outp(&H110, &H13)
        outp(&H110, &H80)
        outp(&H100, &H60)
        outp(&H101, &H0 Or ram_mode)
        outp(&H102, &H00)
        outp(&H103, &H00)
        outp(&H104, low_bit)
        outp(&H105, high_bit)
        outp(&H10C, &HFF)
        outp(&H10D, &HFF)
        outp(&H110, &H1B)
        outp(&H110, &H13)

        ' Each byte goes to &H108. Then inp(1) is polled with no retry limit until bit &H80
        ' clears, and a second read with bit &H4 set ends the upload early.
        For s_wk = 0 To Math.Min(data_len, d.Length - 1)
            outp(&H108, d(s_wk))
            Do
                xor_wk = inp(1)
            Loop While (xor_wk And &H80) <> 0

            xor_wk = inp(1)
            If (xor_wk And &H4) <> 0 Then
                xor_wk = xor_wk Or &H4
                Exit For
            End If
        Next s_wk
        ' Runs whether the loop finished or stopped on bit &H4; the function returns True either
        ' way.
        outp(&H100, 0)
        outp(&H110, &H80)

        Return True

    End Function

    ''' <summary>
    ''' Only d.Length is used here, so pass the same array that was stored. The stop address is the
    ''' one StoreADPCM sets: 1000 bytes in mode 0 gives 248.
    ''' </summary>
    Public Overrides Function KeyOnADPCM(ByRef d() As Byte, ByVal iRAMMODE As Integer) As Boolean

        Dim data_len As UInt32
        Dim low_bit As Byte
        Dim high_bit As Byte
        Dim ram_mode As Byte

        ' Recomputes only the stop address, not the +3 or +31 last-byte index, so these bytes
        ' match StoreADPCM's for the same length and mode.
        data_len = d.Length

        If (iRAMMODE = 0) Then
            data_len = Math.Max(data_len >> 2, 2) - 2
            ram_mode = 0
        ElseIf (iRAMMODE = 1) Then
            data_len = Math.Max(data_len >> 5, 2) - 2
            ram_mode = 2
        Else
            Return False
        End If

        low_bit = CByte((data_len) And &HFF)
        high_bit = CByte((data_len >> 8) And &HFF)

        outp(&H110, &H1B)

        outp(&H110, &H80)
        outp(&H100, &H20)
        ' &HC0 is ORed with the same ram_mode StoreADPCM uses for this mode.
        outp(&H101, &HC0 Or ram_mode)
        outp(&H102, &H00)
        outp(&H103, &H00)
        outp(&H104, low_bit)
        outp(&H105, high_bit)
        outp(&H10C, &HFF)
        outp(&H10D, &HFF)

        ' Fixed values independent of d, so every sample plays with the same settings in &H109 to
        ' &H10B.
        outp(&H109, &HDE)
        outp(&H10A, &H24)
        outp(&H10B, &HFF)

        outp(&H110, &H8C)    '/* repete,pcmplay */
        ' Differs from the &H20 written to &H100 above only by bit &H80. It is written last, after
        ' all address and setting registers.
        outp(&H100, &HA0)
        Return True

    End Function

End Class
