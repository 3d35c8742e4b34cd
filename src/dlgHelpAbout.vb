''' <summary>
''' Dialog that fills a text box with version and credit text when it loads, and closes with a
''' DialogResult for the caller to read.
''' </summary>
Public Class dlgHelpAbout

    ' OK ボタンをクリックすると、ダイアログ ボックスは、呼び出し元のアプリケーションに対して
    '  値 OK を返して閉じられます。
    '
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' On a modal form, setting DialogResult already ends the dialog, so Close mainly matters
        ' when the form is shown modelessly.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ' Cancel ボタンをクリックすると、ダイアログ ボックスは、呼び出し元のアプリケーションに対して
    '  値 Cancel を返して閉じられます。
    '
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgHelpAbout_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        txtVersion.Text = "Version 0.0b 2015/6/28." & vbCrLf & vbCrLf & _
        "Copyright(C) Sample Author" & vbCrLf & vbCrLf & _
        "Special Thanks" & vbCrLf & _
        " Alpha-san." & vbCrLf & _
        " Beta-san." & vbCrLf & _
        " Gamma-san." & vbCrLf & _
        " Delta aka Epsilon-san"
    End Sub

End Class
