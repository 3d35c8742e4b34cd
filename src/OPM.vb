' Drives a YM2151 chip found through NetGSELF. Initialize claims the chip and keeps the clock.
' SetTone writes a voice's channel and operator registers from a byte array, and KeyOn and KeyOff
' start and stop a note on one of eight channels. The attribute tables give the layout of that
' array: common values sit at indices 0 to 10 in table order, and each operator's eleven values
' follow at 11, 22, 33 and 44 in operator-table order. KeyOn picks its key-code table from the
' clock stored by Initialize, so Initialize must run first.
Option Explicit On

Public Class OPM
    Inherits VBSoundChip

    Private m_iClock As Integer
    ''' <summary>
    ''' Key codes for the twelve semitones of one octave, indexed by note Mod 12; KeyOn adds 16 per
    ''' octave to the entry.
    ''' </summary>
    Private OPM_KC_3_58 As Integer()
    ''' <summary>
    ''' Used only when the clock is exactly 4000000. Each entry sits two places later than the same
    ''' value in OPM_KC_3_58, and it is paired with KF &amp;H14.
    ''' </summary>
    Private OPM_KC_4_00 As Integer()
    Private OPM_common_attrib() As OP_Attrib
    ''' <summary>
    ''' Order matters: opoutp reads operator values at the same offsets as this table's indices,
    ''' e.g. TL at offset 5 and AME at 10.
    ''' </summary>
    Private OPM_op_attrib() As OP_Attrib

    Sub New()
        'For 3.58MHz
        OPM_KC_3_58 = {14, 16, 17, 18, 20, 21, 22, 24, 25, 26, 28, 29}

        'For 4.00MHz
        OPM_KC_4_00 = {12, 13, 14, 16, 17, 18, 20, 21, 22, 24, 25, 26}

        ' Index i here is byte dt(i) in SetTone: CON 0, FB 1, SPD 5, PMD 6, AMD 7, PMS 8 and AMS
        ' 9.
        OPM_common_attrib = {
            New OP_Attrib With {.sShort = "CON", .sLong = "Connection(Algorithm)", .iBitSize = 3},
            New OP_Attrib With {.sShort = "FB", .sLong = "Feedback", .iBitSize = 3},
            New OP_Attrib With {.sShort = "OM", .sLong = "Operator Mask", .iBitSize = -1},
            New OP_Attrib With {.sShort = "WF", .sLong = "Wave Form", .iBitSize = -1},
            New OP_Attrib With {.sShort = "SYC", .sLong = "Sync", .iBitSize = -1},
            New OP_Attrib With {.sShort = "SPD", .sLong = "Speed(LFRQ)", .iBitSize = 8},
            New OP_Attrib With {.sShort = "PMD", .sLong = "Phase Modulation Depth", .iBitSize = -1},
            New OP_Attrib With {.sShort = "AMD", .sLong = "Amplitude Modulation Depth", .iBitSize = -1},
            New OP_Attrib With {.sShort = "PMS", .sLong = "Phase Modulation Sensitivity", .iBitSize = 3},
            New OP_Attrib With {.sShort = "AMS", .sLong = "AmplitudeModulationSensitivity", .iBitSize = 3},
            New OP_Attrib With {.sShort = "PAN", .sLong = "PAN", .iBitSize = -1}
        }
        OPM_op_attrib = {
            New OP_Attrib With {.sShort = "AR", .sLong = "Attack Rate", .iBitSize = 5},
            New OP_Attrib With {.sShort = "D1R", .sLong = "1st Decay Rate", .iBitSize = 5},
            New OP_Attrib With {.sShort = "D2R", .sLong = "2nd Decay Rate", .iBitSize = 5},
            New OP_Attrib With {.sShort = "RR", .sLong = "Release Rate", .iBitSize = 4},
            New OP_Attrib With {.sShort = "D1L", .sLong = "Decay 1st Level", .iBitSize = 4},
            New OP_Attrib With {.sShort = "TL", .sLong = "Total Level", .iBitSize = 7},
            New OP_Attrib With {.sShort = "RS", .sLong = "Rate(Key) Scaling", .iBitSize = 2},
            New OP_Attrib With {.sShort = "MUL", .sLong = "Multiple", .iBitSize = 4},
            New OP_Attrib With {.sShort = "DT1", .sLong = "Detune1", .iBitSize = 3},
            New OP_Attrib With {.sShort = "DT2", .sLong = "Detune2", .iBitSize = 3},
            New OP_Attrib With {.sShort = "AME", .sLong = "AMS Enable", .iBitSize = 1}
        }
        m_bInitialized = False
    End Sub

    Public Overrides Function Initialize(ByRef pGSELF As NetGSELF.NetGSELF, Optional iClock As Integer = 0, Optional iOption As Integer = 0) As Boolean
        ' Stored even when the chip is not found. KeyOn treats anything but 4000000, including the
        ' default 0, as 3.58 MHz.
        m_iClock = iClock
        'Try to set as YM2151
        m_bInitialized = GetSoundChip(pGSELF, NetGSELF.CHIP_TYPE.CHTYPE_YM2151, iClock)

        Return m_bInitialized
    End Function

    '' Retrieve operator setting attributes
    '' Parameters: None
    '' Returns   : teh reference of end attribute list
    ''           (ATTRIBUTE order : Algorithm,FeedBack,To be continue)
    Public Overrides Function GetOperatorAttrib() As OP_Attrib()
        Return OPM_op_attrib
    End Function

    Public Overrides Function GetCommonAttrib() As OP_Attrib()
        Return OPM_common_attrib
    End Function

    Public Overrides Function ValidateChannel(ByVal iChannel As Integer) As Boolean
        If (0 <= iChannel And iChannel <= 7) Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Writes one operator's six registers from dt(i) to dt(i + 10), adding iOp and iChannel to
    ''' each register base. Each shared register packs the shifted value above the other one, so
    ''' every value must fit its attribute bit size or it reaches into the other field's bits.
    ''' </summary>
    Private Sub opoutp(ByVal iChannel As Integer, ByVal iOp As Integer, ByRef dt() As Byte, ByVal i As Integer)
        'KS/AR
        outp(&H80 + iOp + iChannel, (dt(i + 6) << 6) + dt(i + 0))
        ' AME/D1R
        outp(&HA0 + iOp + iChannel, (dt(i + 10) << 7) + dt(i + 1))
        ' DT2/D2R
        outp(&HC0 + iOp + iChannel, (dt(i + 9) << 6) + dt(i + 2))
        ' D1L/RR
        outp(&HE0 + iOp + iChannel, (dt(i + 4) << 4) + dt(i + 3))
        ' DT1/MUL
        outp(&H40 + iOp + iChannel, (dt(i + 8) << 4) + dt(i + 7))
        ' TL
        outp(&H60 + iOp + iChannel, dt(i + 5))
    End Sub

    ''' <summary>
    ''' dt must hold at least 55 bytes: eleven common values, then four blocks of eleven. The RL
    ''' bits are the constant &amp;HC0, not taken from dt. Operator slots are passed as 0, &amp;H10,
    ''' &amp;H8 and &amp;H18 for OP1 to OP4, not in ascending order.
    ''' </summary>
    Public Overrides Function SetTone(ByRef dt() As Byte, iChannel As Integer) As Boolean
        'RL/FB/CON
        outp(&H20 + iChannel, &HC0 + (dt(1) << 3) + dt(0))
        ' LFRQ
        outp(&H18, dt(5))
        ' PMD/AMD
        outp(&H19, dt(6) Or &H80)
        ' Both depths go to register &H19: PMD is sent first with bit &H80 set, and AMD second
        ' without it.
        outp(&H19, dt(7))
        ' PMS/AMS
        outp(&H38 + iChannel, (dt(8) << 4) + dt(9))

        'OP1
        opoutp(iChannel, 0, dt, 11)
        'OP2
        opoutp(iChannel, &H10, dt, 22)
        'OP3
        opoutp(iChannel, &H8, dt, 33)
        'OP4
        opoutp(iChannel, &H18, dt, 44)

        Return True
    End Function

    Public Overrides Sub KeyOn(ByVal iChannel As Integer, ByVal iFrequencyNumber As Integer)


        Dim dcTemp As Integer
        Dim iTemp As Integer

        ' iFrequencyNumber counts semitones. Note 27 gives iTemp 3 and dcTemp 2, so at 3.58 MHz KC
        ' is 18 + 2 * 16 = 50. It must be non-negative, since a negative remainder would index
        ' outside the table.
        iTemp = iFrequencyNumber Mod 12
        dcTemp = (iFrequencyNumber - iTemp) / 12

        Dim bytKC As Byte
        Dim bytKF As Byte

        Select Case m_iClock
            Case 4000000
                bytKC = OPM_KC_4_00(iTemp)
                bytKF = &H14
            Case Else
                bytKC = OPM_KC_3_58(iTemp)
                bytKF = 0
        End Select
        ' The octave lands in the upper nibble. A sum above 255, e.g. entry 29 with octave 15,
        ' overflows the Byte.
        bytKC = bytKC + dcTemp * 16

        outp(&H28 + iChannel, bytKC) 'KC
        outp(&H30 + iChannel, bytKF) 'KF
        ' KC and KF are written before the key-on, so the note starts at the new pitch. The key-on
        ' value is &H78 plus the channel.
        outp(&H8, &H78 + iChannel)  'KEYON
    End Sub

    Public Overrides Sub KeyOff(ByVal iChannel As Integer)
        ' Only the channel number is written, with the upper bits zero.
        outp(&H8, 0 + iChannel)  'KEYOFF
    End Sub

End Class
