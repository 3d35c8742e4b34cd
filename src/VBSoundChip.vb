'サウンドチップ操作クラス
Public MustInherit Class VBSoundChip
    Implements IDisposable

    ''' <summary>
    ''' Field initializers have already made the 513-byte mirror, and this clears it to zero. The
    ''' chip counts as not ready until a subclass sets m_bInitialized.
    ''' </summary>
    Public Sub New()
        m_bInitialized = False
        For i As Integer = 0 To m_byReg.Length - 1
            m_byReg(i) = 0
        Next
    End Sub

    ''' <summary>
    ''' Setting m_pChip to Nothing makes a second Dispose skip the chip.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If m_pChip IsNot Nothing Then
            m_pChip.Dispose()
            m_pChip = Nothing
        End If

        GC.SuppressFinalize(Me)
    End Sub

    'メンバー
    Protected m_bInitialized As Boolean
    Protected m_pChip As NetGSELF.NetSoundChip

    Protected m_uiRealClock As UInteger
    Protected m_sInterfaceName As String
    Protected m_sSoundChipName As String

    ''' <summary>
    ''' Holds the last byte that outp wrote to each address from 0 to 512, so GetReg can read values
    ''' back without the chip.
    ''' </summary>
    Private m_byReg As Byte() = New Byte(0 To 512) {}   'ミラーレジスタ
    ''' <summary>
    ''' Has 97 slots, and CreateFNumberTable fills indexes 0 to 95.
    ''' </summary>
    Protected m_FNumber As UInteger() = New UInteger(0 To 96) {}

    'ほどよいサイン波が発生する値
    Private dFrac As Double() = New Double(0 To 107) {16.352, 17.324, 18.354, 19.445, 20.602, 21.827, 23.125, 24.5, 25.957, 27.5, 29.135, 30.868, _
                                                      32.703, 34.648, 36.708, 38.891, 41.203, 43.654, 46.249, 48.999, 51.913, 55.0, 58.27, 61.735, _
                                                      65.406, 69.296, 73.416, 77.782, 82.407, 87.307, 92.499, 97.999, 103.83, 110.0, 116.54, 123.47, _
                                                      130.81, 138.59, 146.83, 155.56, 164.81, 174.61, 185.0, 196.0, 207.65, 220.0, 233.08, 246.94, _
                                                      261.63, 277.18, 293.66, 311.13, 329.63, 349.23, 369.99, 392.0, 415.3, 440.0, 466.16, 493.88, _
                                                      523.25, 554.37, 587.33, 622.25, 659.26, 698.46, 739.99, 783.99, 830.61, 880.0, 932.33, 987.77, _
                                                      1046.5, 1108.7, 1174.7, 1244.5, 1318.5, 1396.9, 1480.0, 1568.0, 1661.2, 1760.0, 1864.7, 1975.5, _
                                                      2093.0, 2217.5, 2349.3, 2489.0, 2637.0, 2793.8, 2960.0, 3136.0, 3322.4, 3520.0, 3729.3, 3951.1, _
                                                      4186.0, 4434.9, 4698.6, 4978.0, 5274.0, 5587.7, 5919.9, 6271.9, 6644.9, 7040.0, 7458.6, 7902.1 _
                                                      }

    ''' <summary>
    ''' Fills m_FNumber for 8 blocks of 12 notes from the first 96 entries of dFrac: F-number = 144
    ''' * frequency * 2^(21 - block) / clock, rounded by CInt, with the block packed above bit 11.
    ''' With clock 8000000, note 24 (65.406 Hz, block 2) gives 144 * 65.406 * 2^19 / 8000000 ≈
    ''' 617.25, so 617. Packed, that is (2 &lt;&lt; 11) + 617 = &amp;H1269. A clock of 0 leaves the
    ''' table as it was.
    ''' </summary>
    Protected Sub CreateFNumberTable(ByVal iClock As Integer, ByVal iOption As Integer)
        If iClock = 0 Then
            Return
        End If

        Dim i As Integer, j As Integer, k As Integer
        k = 0
        For i = 0 To 7
            For j = 0 To 11
                ' The factor halves for each block while the frequency doubles each octave, so
                ' every block repeats nearly the same 12 F-numbers and only the block bits differ.
                Dim dTmpFNum As Double = 144 * dFrac(k) * (1 << (21 - i)) / iClock
                ' CInt rounds to the nearest integer, and halves go to the even one.
                Dim iTmpFNum As Integer = CInt(dTmpFNum)

                ' The F-number sits in bits 0-10 and the block in the bits from 11 up.
                m_FNumber(k) = CUInt((i << 11) + iTmpFNum)

                k = k + 1
            Next
        Next
    End Sub
    ''' <summary>サウンドチップ初期化</summary>
    Public Overridable Function Initialize(ByRef pGSELF As NetGSELF.NetGSELF, _
                                            Optional ByVal iClock As Integer = 0, _
                                            Optional ByVal iOption As Integer = 0) As Boolean
        ' The base class sets up no chip, so it reports failure and m_bInitialized stays False.
        Dim bRet As Boolean = False

        Return bRet
    End Function
    ''' <summary>
    ''' Returns False and leaves m_pChip Nothing when no chip is found. On success it resets the
    ''' chip and caches its names and clock for GetInformation. It does not set m_bInitialized; the
    ''' caller must do that.
    ''' </summary>
    Protected Function GetSoundChip(ByRef pGSELF As NetGSELF.NetGSELF, ByVal ct As NetGSELF.CHIP_TYPE, ByVal iClock As Integer) As Boolean
        Dim bRet As Boolean = False
        m_pChip = pGSELF.getSoundChip(ct, iClock)

        If m_pChip Is Nothing Then
            Return bRet
        End If

        '初期化
        m_pChip.reset()

        m_sInterfaceName = m_pChip.getInterfaceName()
        m_sSoundChipName = m_pChip.getSoundChipName()
        m_uiRealClock = CUInt(m_pChip.getSoundChipClock())

        bRet = True
        Return bRet
    End Function
    Public Function GetInformation() As String
        Dim sInfo As String = ""

        ' Until initialization succeeds, the result is an empty string.
        If m_bInitialized = False Then
            Return sInfo
        End If

        sInfo = m_sInterfaceName & "(" & m_sSoundChipName & ":" & m_uiRealClock.ToString & ")"

        Return sInfo
    End Function

    ''' <summary>
    ''' Describes one register field: a short label, a long label and its width in bits.
    ''' </summary>
    Public Structure OP_Attrib
        Public sShort As String
        Public sLong As String
        Public iBitSize As Integer
    End Structure
    Public MustOverride Function GetCommonAttrib() As OP_Attrib()
    Public MustOverride Function GetOperatorAttrib() As OP_Attrib()


    ''' <summary>
    ''' The mirror is written before the chip. An address outside 0 to 512 throws here, and nothing
    ''' reaches the chip.
    ''' </summary>
    Protected Sub outp(ByVal iAddr As Integer, ByVal d As Byte)
        m_byReg(iAddr) = d
        m_pChip.out(iAddr, d)
    End Sub
    ''' <summary>
    ''' Reads straight from the chip and leaves the mirror untouched.
    ''' </summary>
    Protected Function inp(ByVal iAddr As Integer) As Byte
        Dim dt As Byte = m_pChip.[in](iAddr)

        Return dt
    End Function
    ''' <summary>
    ''' Returns 0 for any address that outp has not written yet.
    ''' </summary>
    Protected Function GetReg(ByVal iAddr As Integer) As Byte
        Dim d As Byte = m_byReg(iAddr)

        Return d
    End Function

    '注Protected/Publicの分類は混在
    Public MustOverride Function ValidateChannel(ByVal iChannel As Integer) As Boolean
    Public MustOverride Sub KeyOn(ByVal iChannel As Integer, ByVal iFrequencyNumber As Integer)
    Public MustOverride Sub KeyOff(ByVal iChannel As Integer)
    ''' <summary>
    ''' By default no tone is set; chip classes override this.
    ''' </summary>
    Public Overridable Function SetTone(ByRef dt As Byte(), ByVal iChannel As Integer) As Boolean
        Dim bRet As Boolean = False
        Return bRet
    End Function


    ''' <summary>
    ''' ADPCM is reported as unsupported unless a chip class overrides these methods.
    ''' </summary>
    Public Overridable Function IsSupportADPCM(ByVal iRAMMODE As Integer) As Boolean
        Dim bRet As Boolean = False
        Return bRet
    End Function
    Public Overridable Function StoreADPCM(ByRef d As Byte(), ByVal iRAMMODE As Integer) As Boolean
        Dim bRet As Boolean = False
        Return bRet
    End Function
    Public Overridable Function KeyOnADPCM(ByRef d As Byte(), ByVal iRAMMODE As Integer) As Boolean
        Dim bRet As Boolean = False
        Return bRet
    End Function
End Class
