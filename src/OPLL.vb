''' <summary>
''' Drives a single FM chip with nine channels, each picking an instrument number. Instrument 0 is a
''' user tone whose operator registers 0 to 7 are written from the same tone-array layout the OPL3
''' class uses. SetTone keeps each channel's instrument and SUS flag, and KeyOn and KeyOff read them
''' back. The pseudo sustain state has a single copy, refreshed by any SetTone with instrument 0.
''' </summary>
Public Class OPLL
    Inherits VBSoundChip

    ''' <summary>
    ''' Indexed by channel 0 to 8. KeyOn reads the SUS copy and KeyOff reads the instrument copy.
    ''' </summary>
    Private m_byINST(9) As Byte
    Private m_bySUS(9) As Byte

    ''' <summary>
    ''' A single copy because registers 0 to 7 are shared by every channel using instrument 0.
    ''' </summary>
    Private m_byUsePSR As Byte
    Private m_byPSR(2) As Byte

    ''' <summary>
    ''' Entry order matches dt(0) to dt(10): INST is dt(0), UPSR is dt(4) and SUS is dt(5).
    ''' </summary>
    Private OPLL_common_attrib As OP_Attrib() = New OP_Attrib() _
      {
          New OP_Attrib() With {.sShort = "INST", .sLong = "Instrument", .iBitSize = 4},
          New OP_Attrib() With {.sShort = "FB", .sLong = "Feedback", .iBitSize = 3},
          New OP_Attrib() With {.sShort = "OM", .sLong = "Operator Mask", .iBitSize = -1},
          New OP_Attrib() With {.sShort = "WF", .sLong = "Wave Form", .iBitSize = -1},
          New OP_Attrib() With {.sShort = "UPSR", .sLong = "(擬似SR用フラグとして内部的に使用)", .iBitSize = -1},
          New OP_Attrib() With {.sShort = "SUS", .sLong = "SUS-ON", .iBitSize = 1},
          New OP_Attrib() With {.sShort = "PMD", .sLong = "Phase Modulation Depth", .iBitSize = -1},
          New OP_Attrib() With {.sShort = "AMD", .sLong = "Amplitude Modulation Depth", .iBitSize = -1},
          New OP_Attrib() With {.sShort = "PMS", .sLong = "Phase Modulation Sensitivity", .iBitSize = -1},
          New OP_Attrib() With {.sShort = "AMS", .sLong = "AmplitudeModulationSensitivity", .iBitSize = -1},
          New OP_Attrib() With {.sShort = "PAN", .sLong = "PAN", .iBitSize = -1}
      }

    ''' <summary>
    ''' Same per-operator offsets as opoutp uses; WS is a single bit here.
    ''' </summary>
    Private OPLL_op_attrib As OP_Attrib() = New OP_Attrib() _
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
        New OP_Attrib() With {.sShort = "WS", .sLong = "Wave Select", .iBitSize = 1},
        New OP_Attrib() With {.sShort = "AME", .sLong = "AMS Enable", .iBitSize = 1}
    }
    Public Sub New()
        MyBase.New()
        m_bInitialized = False
    End Sub

    ''' <summary>
    ''' Returns False without building a table if the chip is unavailable. Otherwise the table is
    ''' built from twice the clock, with 0 meaning the clock the chip reports.
    ''' </summary>
    Public Overrides Function Initialize(ByRef pGSELF As NetGSELF.NetGSELF, Optional iClock As Integer = 0, Optional iOption As Integer = 0) As Boolean

        m_bInitialized = GetSoundChip(pGSELF, NetGSELF.CHIP_TYPE.OPLL, iClock)
        If Not m_bInitialized Then Return False

        If iClock = 0 Then
            CreateFNumberTable(m_uiRealClock * 2, iOption)      '2OPの場合F-Numberは14-bit
        Else
            CreateFNumberTable(iClock * 2, iOption)         '2OPの場合F-Numberは14-bit
        End If

        Return True
    End Function

    Public Overrides Function GetOperatorAttrib() As OP_Attrib()
        Return OPLL_op_attrib
    End Function

    Public Overrides Function GetCommonAttrib() As OP_Attrib()
        Return OPLL_common_attrib
    End Function

    Public Overrides Function ValidateChannel(ByVal iChannel As Integer) As Boolean
        If (0 <= iChannel And iChannel <= 8) Then    'FM:0-8
            Return True
        Else
            Return False
        End If
    End Function

    ' DT WSK型データの値をレジスタへ設定する(1スロット分)
    ' OPLLの場合 iOff = 0 (CH0),  1(CH1) 2(CH2)
    Private Sub opoutp(iOff As Integer, ByRef dt As Byte(), i As Integer)
        ' iOff 0 writes the first operator to registers 4, 6 and 0, and iOff 1 writes the second
        ' to 5, 7 and 1.
        outp(&H4& + iOff, (dt(i + 0) << 4) + dt(i + 1))                   'AR & DR
        outp(&H6& + iOff, (dt(i + 4) << 4) + dt(i + 3))                   'RR & SL
        outp(&H0& + iOff, (dt(i + 10) << 7) + (dt(i + 6) << 4) + dt(i + 7))    'AM & VIB & EG-TYPE 
    End Sub

    'OPLLの1音色転送ルーチン：1音色を処理する
    Public Overrides Function SetTone(ByRef dt As Byte(), ByVal iChannel As Integer) As Boolean
        Dim bRet As Boolean = True
        Dim byCtl As Byte

        '音色の状況を保持
        m_byINST(iChannel) = dt(0)
        m_bySUS(iChannel) = dt(5)

        '---    まず音色/音量の設定 ---
        byCtl = dt(0)  '音色セット
        ' Instrument goes in the high nibble and dt(27), the second block's TL, in the low.
        ' Example: INST 3 with dt(27)=5 writes &H35.
        outp(&H30& + iChannel, (byCtl << 4) + dt(27))            'INST & VOL
        ' Only instrument 0 rewrites the shared registers 0 to 7 and replaces the pseudo sustain
        ' state, so the last such call wins for all channels.
        If dt(0) = 0 Then
            m_byUsePSR = dt(4)
            m_byPSR(0) = dt(13)
            m_byPSR(1) = dt(24)
            opoutp(0, dt, 11)
            opoutp(1, dt, 22)
            ' First operator's KSL in bits 6 to 7 and its TL (dt(16)) in the low bits.
            outp(&H2&, (dt(19) << 6) + dt(16))                               'KSL & WF1
            ' Second operator's KSL in bits 6 to 7, its WS at bit 4, the first operator's WS at
            ' bit 3 and FB in bits 0 to 2.
            outp(&H3&, (dt(30) << 6) + (dt(31) << 4) + (dt(20) << 3) + dt(1)) 'KSL & TL2 &WF2 & FB
        End If

        Return bRet
    End Function

    'CHの周波数設定、発音
    Public Overrides Sub KeyOn(ByVal iChannel As Integer, ByVal iFrequencyNumber As Integer)
        ' Example: a table value of &H1234 shifted right by 2 is &H48D, so byF0 is &H8D and byF1
        ' is &H04.
        Dim byF0 As Byte = (m_FNumber(iFrequencyNumber) >> 2) And &HFFUL       'F-Number(0-7)8bit
        Dim byF1 As Byte = (m_FNumber(iFrequencyNumber) >> 2 >> 8) And &HFFUL       'F-Number(8)1bit & Block(1-3)3bit
        outp(&H10 + iChannel, byF0)
        ' Bit &H10 is the key bit KeyOff clears, and the channel's SUS flag is placed at bit 5.
        outp(&H20 + iChannel, (byF1) + &H10 + (m_bySUS(iChannel) << 5))
    End Sub

    Public Overrides Sub KeyOff(ByVal iChannel As Integer)
        'SRのONならSRをセット
        Dim byData As Byte

        ' Only channels on instrument 0 touch the shared user registers, and the change then
        ' affects every channel using that instrument.
        If (m_byINST(iChannel) = 0) Then
            If ((m_byUsePSR And &H1) AndAlso (GetReg(&H0) And &H20)) Then
                outp(&H6, (GetReg(&H6) And &HF0) + m_byPSR(0))
            End If
            If ((m_byUsePSR And &H2) AndAlso (GetReg(&H1) And &H20)) Then
                outp(&H7, (GetReg(&H7) And &HF0) + m_byPSR(1))
            End If
        End If

        byData = GetReg(&H20 + iChannel)
        ' Clears only the key bit, keeping the SUS flag and frequency.
        outp(&H20 + iChannel, byData And &HEF)
    End Sub
End Class
