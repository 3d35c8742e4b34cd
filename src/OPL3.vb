''' <summary>
''' Drives an OPL-family FM chip in one of four modes chosen by the option passed to Initialize,
''' which also picks which chip to request and builds the frequency table. SetTone unpacks a flat
''' tone array into channel and operator registers through SetTone4OP or SetTone2OP and opoutp. The
''' array holds common fields at 0 to 10, then 11-byte operator blocks starting at 11, 22, 33 and
''' 44. SetTone also records each operator's pseudo sustain rate and the per-channel flag byte.
''' KeyOn and KeyOff reach the same channel registers through ChannelToOffset, and KeyOff reads the
''' stored values back, so SetTone must run for a channel before KeyOff relies on them.
''' </summary>
Public Class OPL3
    Inherits VBSoundChip

    ''' <summary>
    ''' Initialize takes these values from its iOption argument, so their order (0 to 3) is what
    ''' callers pass.
    ''' </summary>
    Public Enum OPL_TYPE
        OPL3_2OP    ' 2オペレータモード
        OPL3_4OP    ' 4オペレータモード
        OPL2        ' OPL2モード
        OPL         ' OPLモード
    End Enum
    ''' <summary>
    ''' Initialize overwrites this when it falls back to OPL2 or OPL, whether or not that request
    ''' succeeds.
    ''' </summary>
    Private m_iChipType As NetGSELF.CHIP_TYPE

    ''' <summary>
    ''' One bit per channel pair, bit 0 for channels 0/3 up to bit 5 for 11/14 in 2-op numbering.
    ''' SetTone4OP sets bits and SetTone2OP clears them, and the byte is then written to register
    ''' &amp;H104.
    ''' </summary>
    Private m_iChMask As Byte = 0   'チャンネルの使用状況（2OPモード用）

    ''' <summary>
    ''' Holds an OPL_TYPE value. It decides the channel count, the register bank split and whether
    ''' wave-form registers are written.
    ''' </summary>
    Private m_iOpType As Integer    'OPLタイプ(4op,2op,etc...)

    'SRのON/OFF操作用
    Private m_byUsePSR(18) As Byte
    ''' <summary>
    ''' Pseudo sustain rate for each channel and operator, copied from offset +2 of each operator
    ''' block. KeyOff writes it into the low nibble of the operator's &amp;H80 register.
    ''' </summary>
    Private m_bySR(18, 4) As Byte

    ''' <summary>
    ''' Entry order matches dt(0) to dt(10) in SetTone's array: CON is dt(0), FB is dt(1) and UPSR
    ''' is dt(4).
    ''' </summary>
    Private OPL3_common_attrib As OP_Attrib() = New OP_Attrib() _
    {
        New OP_Attrib() With {.sShort = "CON", .sLong = "Connection(Algorithm)", .iBitSize = 3},
        New OP_Attrib() With {.sShort = "FB", .sLong = "Feedback", .iBitSize = 3},
        New OP_Attrib() With {.sShort = "OM", .sLong = "Operator Mask", .iBitSize = -1},
        New OP_Attrib() With {.sShort = "WF", .sLong = "Wave Form", .iBitSize = -1},
        New OP_Attrib() With {.sShort = "UPSR", .sLong = "(擬似SR用フラグとして内部的に使用)", .iBitSize = -1},
        New OP_Attrib() With {.sShort = "SPD", .sLong = "Speed", .iBitSize = -1},
        New OP_Attrib() With {.sShort = "PMD", .sLong = "Phase Modulation Depth", .iBitSize = -1},
        New OP_Attrib() With {.sShort = "AMD", .sLong = "Amplitude Modulation Depth", .iBitSize = -1},
        New OP_Attrib() With {.sShort = "PMS", .sLong = "Phase Modulation Sensitivity", .iBitSize = -1},
        New OP_Attrib() With {.sShort = "AMS", .sLong = "AmplitudeModulationSensitivity", .iBitSize = -1},
        New OP_Attrib() With {.sShort = "PAN", .sLong = "PAN", .iBitSize = -1}
    }

    ''' <summary>
    ''' Entry order matches the offsets opoutp adds to an operator block start, AR at +0 through AME
    ''' at +10. pSR at +2 is never sent by opoutp and is only kept for KeyOff.
    ''' </summary>
    Private OPL3_op_attrib As OP_Attrib() = New OP_Attrib() _
    {
        New OP_Attrib() With {.sShort = "AR", .sLong = "Attack Rate", .iBitSize = 4},
        New OP_Attrib() With {.sShort = "DR", .sLong = "Decay Rate", .iBitSize = 4},
        New OP_Attrib() With {.sShort = "pSR", .sLong = "PSEUDO Sutain Rate", .iBitSize = 4},
        New OP_Attrib() With {.sShort = "RR", .sLong = "Release Rate", .iBitSize = 4},
        New OP_Attrib() With {.sShort = "SL", .sLong = "Sustain Level", .iBitSize = 4},
        New OP_Attrib() With {.sShort = "TL", .sLong = "Total Level", .iBitSize = 6},
        New OP_Attrib() With {.sShort = "KSR", .sLong = "Vibrateate(4)/Envelope Type(2)/Key Scale Rate(1)", .iBitSize = 3},
        New OP_Attrib() With {.sShort = "MULT", .sLong = "Multiple", .iBitSize = 4},
        New OP_Attrib() With {.sShort = "KSL", .sLong = "Key Scale Level", .iBitSize = 2},
        New OP_Attrib() With {.sShort = "WS", .sLong = "Wave Select", .iBitSize = 3},
        New OP_Attrib() With {.sShort = "AME", .sLong = "AMS Enable", .iBitSize = 1}
    }

    'チャンネルごとのオペレータレジスタのオフセット
    Private co As UInteger() = New UInteger() {&H0, &H1, &H2, &H8, &H9, &HA, &H10, &H11, &H12, &H100, &H101, &H102, &H108, &H109, &H10A, &H110, &H111, &H112}

    Public Sub New()
        MyBase.New()

        m_bInitialized = False

    End Sub

    ''' <summary>
    ''' Returns whether a chip was obtained; the frequency table is built only on success.
    ''' </summary>
    Public Overrides Function Initialize(ByRef pGSELF As NetGSELF.NetGSELF, Optional iClock As Integer = 0, Optional iOption As Integer = 0) As Boolean

        m_iOpType = iOption
        m_iChipType = NetGSELF.CHIP_TYPE.OPL3

        ' OPL2 and OPL modes try the OPL3 chip first, then fall back to lesser chips, each time
        ' writing the mode registers only if the request succeeded.
        Select Case m_iOpType
            Case OPL_TYPE.OPL3_2OP, OPL_TYPE.OPL3_4OP
                m_bInitialized = GetSoundChip(pGSELF, NetGSELF.CHIP_TYPE.OPL3, iClock)
                If m_bInitialized Then
                    ' Register &H105 is set to 1 only in the two OPL3 modes; it is cleared
                    ' whenever an OPL3 chip serves the OPL2 or OPL modes.
                    outp(&H105&, &H1&)
                End If
            Case OPL_TYPE.OPL2
                m_bInitialized = GetSoundChip(pGSELF, NetGSELF.CHIP_TYPE.OPL3, iClock)
                If m_bInitialized Then
                    outp(&H105&, &H0&)
                Else
                    m_bInitialized = GetSoundChip(pGSELF, NetGSELF.CHIP_TYPE.OPL2, iClock)
                    m_iChipType = NetGSELF.CHIP_TYPE.OPL2
                    If m_bInitialized Then
                        outp(&H1&, &H20&)   'Wave select enable
                    End If
                End If
            Case OPL_TYPE.OPL
                m_bInitialized = GetSoundChip(pGSELF, NetGSELF.CHIP_TYPE.OPL3, iClock)
                If m_bInitialized Then
                    outp(&H105&, &H0&)
                    ' OPL mode leaves register 1 at 0, while the OPL2 path on an OPL2 chip writes
                    ' &H20 there.
                    outp(&H1&, &H0&)
                Else
                    m_bInitialized = GetSoundChip(pGSELF, NetGSELF.CHIP_TYPE.OPL2, iClock)
                    m_iChipType = NetGSELF.CHIP_TYPE.OPL2
                    If m_bInitialized Then
                        outp(&H1&, &H0&)
                    Else
                        m_bInitialized = GetSoundChip(pGSELF, NetGSELF.CHIP_TYPE.OPL, iClock)
                        m_iChipType = NetGSELF.CHIP_TYPE.OPL
                    End If
                End If
        End Select

        If m_bInitialized Then
            ' An iClock of 0 means the clock the chip reports; in either case half the clock goes
            ' to the table builder.
            If iClock = 0 Then
                CreateFNumberTable(m_uiRealClock / 2, iOption)
            Else
                CreateFNumberTable(iClock / 2, iOption)
            End If
        End If

        Return m_bInitialized
    End Function

    Public Overrides Function GetCommonAttrib() As OP_Attrib()
        Return OPL3_common_attrib
    End Function

    Public Overrides Function GetOperatorAttrib() As OP_Attrib()
        Return OPL3_op_attrib
    End Function

    ''' <summary>
    ''' Channels per mode: 6 four-operator channels, 18 two-operator channels, or 9 for OPL2/OPL.
    ''' ValidateChannel uses this bound.
    ''' </summary>
    Private Function GetMaxChannel() As Integer
        Select Case m_iOpType
            Case OPL_TYPE.OPL3_4OP
                Return 6
            Case OPL_TYPE.OPL3_2OP
                Return 18
            Case Else
                Return 9
        End Select
    End Function

    Public Overrides Function ValidateChannel(ByVal iChannel As Integer) As Boolean
        If (0 <= iChannel And iChannel < GetMaxChannel()) Then
            Return True
        Else
            Return False
        End If
    End Function

    ' DT WSK型データの値をレジスタへ設定する(1スロット分)
    ' OPLxの場合 iOff = 0, 3 (CH0),  1, 4(CH1) 2, 5(CH2)
    ' OPL3の場合 iOff = 0, 3 (CH0),  1, 4(CH1) 2, 5(CH2) 8, 11 (CH3) 9, 12 (CH4) 10, 13 (CH5) 
    ' CH6以降は OPL3のみで 0x100 + の書き込み。
    Private Sub opoutp(iOff As Integer, ByRef dt As Byte(), i As Integer)
        ' Values are shifted but not masked, so an oversized field spills into its neighbour.
        ' Example: AME=1, KSR=2, MULT=1 gives &H80+&H20+1 = &HA1.
        outp(&H20 + iOff, (dt(i + 10) << 7) + (dt(i + 6) << 4) + dt(i + 7))    'AM & VIB & EG-TYPE 
        outp(&H40 + iOff, (dt(i + 8) << 6) + dt(i + 5))                      'KSL & TL 
        outp(&H60 + iOff, (dt(i + 0) << 4) + dt(i + 1))                      'AR & DR
        outp(&H80 + iOff, (dt(i + 4) << 4) + dt(i + 3))                      'RR & SL
        ' The &HE0 wave-form register is skipped in OPL mode.
        If (Me.m_iOpType <> OPL_TYPE.OPL) Then
            outp(&HE0 + iOff, dt(i + 9))                                     'Wave Form
        End If
    End Sub
    ''' <summary>
    ''' Always returns True. Writing the two operators at slot offset co(iChannel) and that plus 3
    ''' follows the same slot layout KeyOff uses through co.
    ''' </summary>
    Private Function SetTone2OP(ByRef dt As Byte(), iChannel As Integer) As Boolean

        m_bySR(iChannel, 0) = dt(13)
        m_bySR(iChannel, 1) = dt(24)
        ' Pairs 0/3, 1/4, 2/5, 9/12, 10/13 and 11/14 each clear one shared bit, so writing a 2-op
        ' tone to either member returns that pair to 2-op. Channels 6 to 8 and 15 to 17 leave the
        ' mask alone.
        Select Case iChannel
            Case 0
                m_iChMask = m_iChMask And &H3E
            Case 1
                m_iChMask = m_iChMask And &H3D
            Case 2
                m_iChMask = m_iChMask And &H3B
            Case 3
                m_iChMask = m_iChMask And &H3E
            Case 4
                m_iChMask = m_iChMask And &H3D
            Case 5
                m_iChMask = m_iChMask And &H3B
            Case 6
            Case 7
            Case 8
            Case 9
                m_iChMask = m_iChMask And &H37
            Case 10
                m_iChMask = m_iChMask And &H2F
            Case 11
                m_iChMask = m_iChMask And &H1F
            Case 12
                m_iChMask = m_iChMask And &H37
            Case 13

                m_iChMask = m_iChMask And &H2F
            Case 14
                m_iChMask = m_iChMask And &H1F
            Case 15
            Case 16
            Case 17
        End Select

        ' In OPL2 and OPL modes the mask still changes but is never sent.
        If m_iOpType = OPL_TYPE.OPL3_2OP Then outp(&H104&, m_iChMask)

        Dim lOffset As Long = 0

        ' Example: channel 10 becomes offset &H100 and index 1, so FB/CON goes to &H1C1 and the
        ' operators to &H101 and &H104.
        If iChannel >= 9 Then
            lOffset = &H100
            iChannel = iChannel - 9
        End If
        ' FB lands in bits 1 to 3 and CON in bit 0, with the high nibble forced to all ones.
        outp(&HC0 + lOffset + iChannel, ((dt(1) << 1) + dt(0)) Or &HF0)   'FB & CON
        opoutp(co(iChannel) + lOffset + 0, dt, 11)              'OP1
        opoutp(co(iChannel) + lOffset + 3, dt, 22)              'OP2

        Return True

    End Function


    ''' <summary>
    ''' Channel n of 0 to 5 drives a hardware pair. Its first half is at bank offset n (or n-3 in
    ''' the &amp;H100 bank), its second half is three channels higher, and its four operators are at
    ''' +0, +3, +8 and +11.
    ''' </summary>
    Private Function SetTone4OP(ByRef dt As Byte(), iChannel As Integer) As Boolean
        Dim bRet As Boolean = False

        m_bySR(iChannel, 0) = dt(13)
        m_bySR(iChannel, 1) = dt(24)
        m_bySR(iChannel, 2) = dt(35)
        m_bySR(iChannel, 3) = dt(46)

        ' A channel above 5 exits with False after the sustain rates were stored, and writes no
        ' registers.
        Select Case iChannel
            Case 0
                m_iChMask = m_iChMask Or &H1
            Case 1
                m_iChMask = m_iChMask Or &H2
            Case 2
                m_iChMask = m_iChMask Or &H4
            Case 3
                m_iChMask = m_iChMask Or &H8
            Case 4
                m_iChMask = m_iChMask Or &H10
            Case 5
                m_iChMask = m_iChMask Or &H20
            Case Else
                Exit Function
        End Select
        outp(&H104&, m_iChMask)

        ' Example: channel 4 becomes &H101, giving operator slots &H101, &H104, &H109 and &H10C.
        If (3 <= iChannel) Then iChannel = iChannel - 3 + &H100
        outp(&HC0 + iChannel, ((dt(1) And &H7) << 1) + (dt(0) And 1))                       'FB & CON
        ' The second channel of the pair takes FB from bits 3 to 5 of dt(1) and CON from bit 1 of
        ' dt(0).
        outp(&HC3 + iChannel, &HF0 + ((dt(1) And &H38) >> 2) + ((dt(0) And &H2) >> 1))
        opoutp(iChannel + 0, dt, 11)              'OP1
        opoutp(iChannel + 3, dt, 22)              'OP2
        opoutp(iChannel + 8, dt, 33)              'OP3
        opoutp(iChannel + 11, dt, 44)              'OP4

        bRet = True
        Return bRet
    End Function

    'OPL3の1音色転送ルーチン：1音色を処理する
    Public Overrides Function SetTone(ByRef dt As Byte(), ByVal iChannel As Integer) As Boolean
        Dim bRet As Boolean = False

        ' Bits 0 to 3 of this byte say which operators KeyOff gives the pseudo sustain rate.
        m_byUsePSR(iChannel) = dt(4)

        '4OP/2OPモード設定
        If (Me.m_iOpType = OPL_TYPE.OPL3_4OP) Then
            bRet = SetTone4OP(dt, iChannel)
        Else
            bRet = SetTone2OP(dt, iChannel)
        End If

        SetTone = bRet
    End Function

    ''' <summary>
    ''' Maps a logical channel to its register bank offset. Example: in 2-op mode channel 10 gives
    ''' &amp;H101, in 4-op mode channel 4 gives &amp;H101, and in OPL2/OPL modes the channel is
    ''' returned unchanged.
    ''' </summary>
    Private Function ChannelToOffset(ByVal iChannel As Integer) As Integer
        Dim O As Integer = iChannel
        If (Me.m_iOpType = OPL_TYPE.OPL3_4OP) Then
            If iChannel >= 3 Then O = iChannel - 3 + &H100
        Else
            If m_iOpType = OPL_TYPE.OPL3_2OP Then
                If iChannel >= 9 Then O = iChannel - 9 + &H100
            End If
        End If
        Return O
    End Function

    'CHの周波数設定、発音
    Public Overrides Sub KeyOn(ByVal iChannel As Integer, ByVal iFrequencyNumber As Integer)
        ' Example: a table value of &H1234 shifted right by 1 is &H91A, so byF0 is &H1A and byF1
        ' is &H09, sent as &H29 once &H20 is added.
        Dim byF0 As Byte = (m_FNumber(iFrequencyNumber) >> 1) And &HFFUL       'F-Number(0-7)8bit
        Dim byF1 As Byte = (m_FNumber(iFrequencyNumber) >> 1 >> 8) And &HFFUL       'F-Number(8)1bit & Block(1-3)3bit & KON(4)1bit
        Dim lOffset As Long = ChannelToOffset(iChannel)
        outp(&HA0 + lOffset, byF0)
        ' Bit &H20 is the bit KeyOff clears, so the frequency bits stay in place between KeyOn and
        ' KeyOff.
        outp(&HB0 + lOffset, byF1 Or &H20)
    End Sub

    Public Overrides Sub KeyOff(ByVal iChannel As Integer)
        'SRのONならSRをセット（オペレータ５）
        Dim byData As Byte
        Dim byNOP As Byte
        Dim lOffset As Long = ChannelToOffset(iChannel)
        ' Operator registers sit at the channel's slot offset, as in SetTone2OP and SetTone4OP.
        Dim lOpOffset As Long = If(m_iOpType = OPL_TYPE.OPL3_4OP, lOffset, co(iChannel))

        byNOP = m_byUsePSR(iChannel)
        ' An operator gets the pseudo rate only if its flag is set and bit &H20 of its &H20-group
        ' register (the value-2 bit of the KSR field) is set. SL is kept and the RR nibble is
        ' replaced, and the written RR returns only when SetTone runs again.
        If ((byNOP And &H1) AndAlso (GetReg(&H20 + lOpOffset) And &H20)) Then
            outp(&H80 + lOpOffset, (GetReg(&H80 + lOpOffset) And &HF0) + m_bySR(iChannel, 0))
        End If
        If ((byNOP And &H2) AndAlso (GetReg(&H23 + lOpOffset) And &H20)) Then
            outp(&H83 + lOpOffset, (GetReg(&H83 + lOpOffset) And &HF0) + m_bySR(iChannel, 1))
        End If
        ' Operators 3 and 4 exist only in 4-op mode, at slot offsets +8 and +11.
        If m_iOpType = OPL_TYPE.OPL3_4OP Then
            If ((byNOP And &H4) AndAlso (GetReg(&H28 + lOffset) And &H20)) Then
                outp(&H88 + lOffset, (GetReg(&H88 + lOffset) And &HF0) + m_bySR(iChannel, 2))
            End If
            If ((byNOP And &H8) AndAlso (GetReg(&H2B + lOffset) And &H20)) Then
                outp(&H8B + lOffset, (GetReg(&H8B + lOffset) And &HF0) + m_bySR(iChannel, 3))
            End If
        End If

        ' Only the key bit is cleared; F-number and block stay as KeyOn left them.
        byData = GetReg(&HB0 + lOffset) And &HDF
        outp(&HB0 + lOffset, byData)
    End Sub

End Class
