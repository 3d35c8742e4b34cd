' Partial form class that declares the editor's state: a 56-byte tone buffer, an ADPCM byte array,
' a NetGSELF instance, a VBSoundChip and arrays of buttons, text boxes and group boxes.
Imports NetGSELF

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TE
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

	Private m_sTitle As String = "Tone Editor(仮) "
	''' <summary>
	''' The upper bound of 55 gives 56 bytes, indexed 0 through 55.
	''' </summary>
	Private byTone(55) As Byte
	Private byADPCM() As Byte
	Private m_pGSELF As NetGSELF.NetGSELF
	Private SoundChip As VBSoundChip
	Private btnKeyboards() As Button
	Private m_iOffset As Integer = 24
	Private m_iChannel As Integer = 1
	''' <summary>
	''' These arrays are declared without a size and stay Nothing until an array is assigned.
	''' </summary>
	Private txtCOMs() As TextBox
	Private txtOP1s() As TextBox
	Private txtOP2s() As TextBox
	Private txtOP3s() As TextBox
	Private txtOP4s() As TextBox
	Private gbCOMs() As GroupBox
	Private gbOP1s() As GroupBox
	Private gbOP2s() As GroupBox
	Private gbOP3s() As GroupBox
	Private gbOP4s() As GroupBox

	Public Sub New()
		InitializeComponent()
	End Sub

End Class
