' STAND-IN: this file replaces the NetGSELF hardware-interface library, which drives real Yamaha FM
' chips and which no registry serves. It drives no hardware: every chip that is asked for is found,
' and each register write is printed to standard output as one line "chip out &Haddress &Hdata", so
' that a user or a test sees what the program sends to the chip.
Namespace NetGSELF

    Public Enum CHIP_TYPE
        CHTYPE_YMF288
        CHTYPE_YM2608
        CHTYPE_YM2151
        OPL3
        OPL2
        OPL
        OPLL
    End Enum

    Public Class NetGSELF
        Implements IDisposable

        Public Function Initialize() As Boolean
            Return True
        End Function

        Public Function getSoundChip(ByVal ct As CHIP_TYPE, ByVal iClock As Integer) As NetSoundChip
            Return New NetSoundChip(ct, iClock)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class NetSoundChip
        Implements IDisposable

        Private m_sName As String
        Private m_uiClock As UInteger

        Public Sub New(ByVal ct As CHIP_TYPE, ByVal iClock As Integer)
            Dim uiUsual As UInteger
            Select Case ct
                Case CHIP_TYPE.CHTYPE_YMF288 : m_sName = "YMF288" : uiUsual = 8000000
                Case CHIP_TYPE.CHTYPE_YM2608 : m_sName = "YM2608" : uiUsual = 7987200
                Case CHIP_TYPE.CHTYPE_YM2151 : m_sName = "YM2151" : uiUsual = 3579545
                Case CHIP_TYPE.OPL3 : m_sName = "YMF262" : uiUsual = 14318180
                Case CHIP_TYPE.OPL2 : m_sName = "YM3812" : uiUsual = 3579545
                Case CHIP_TYPE.OPL : m_sName = "YM3526" : uiUsual = 3579545
                Case Else : m_sName = "YM2413" : uiUsual = 3579545
            End Select
            m_uiClock = If(iClock = 0, uiUsual, CUInt(iClock))
        End Sub

        Public Sub reset()
            Console.WriteLine(m_sName & " reset")
        End Sub

        Public Function getInterfaceName() As String
            Return "NetGSELF stand-in"
        End Function

        Public Function getSoundChipName() As String
            Return m_sName
        End Function

        Public Function getSoundChipClock() As UInteger
            Return m_uiClock
        End Function

        Public Sub out(ByVal iAddr As Integer, ByVal d As Byte)
            Console.WriteLine("{0} out &H{1:X3} &H{2:X2}", m_sName, iAddr, d)
        End Sub

        ''' <summary>The status read: 0, the chip is always ready.</summary>
        Public Function [in](ByVal iAddr As Integer) As Byte
            Return 0
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
