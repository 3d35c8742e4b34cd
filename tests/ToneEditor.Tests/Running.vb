<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main form TE, started as the program starts it, with what the NetGSELF stand-in prints: one
''' line "chip out &amp;Haddress &amp;Hdata" per register write.
''' </summary>
Friend Class Running
    Implements IDisposable

    Public ReadOnly Form As TE
    Private ReadOnly m_out As New StringWriter()
    Private ReadOnly m_timers As New List(Of Timer)

    Public Sub New(Optional ByVal sChip As String = "OPNA")
        Console.SetOut(m_out)
        Form = New TE()
        Form.Show()
        Form.cbChipType.SelectedIndex = Form.cbChipType.Items.IndexOf(sChip)
        Printed()
    End Sub

    ''' <summary>What the stand-in printed since the last call.</summary>
    Public Function Printed() As String
        Dim s As String = m_out.ToString()
        m_out.GetStringBuilder().Clear()
        Return s
    End Function

    ''' <summary>The form's text box array of that name (txtCOMs, txtOP1s ... txtOP4s).</summary>
    Public Function Boxes(ByVal sName As String) As TextBox()
        Return GetType(TE).GetField(sName, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Form)
    End Function

    ''' <summary>Types the comma-separated values into the array's boxes, in order.</summary>
    Public Sub Fill(ByVal sName As String, ByVal sValues As String)
        Dim s() As String = sValues.Split(","c)
        Dim txt() As TextBox = Boxes(sName)
        For i As Integer = 0 To s.Length - 1
            txt(i).Text = s(i)
        Next
    End Sub

    ''' <summary>Presses (and releases) a key on a control, as the keyboard does.</summary>
    Public Shared Sub Press(ByVal c As Control, ByVal k As Keys, Optional ByVal bRelease As Boolean = True)
        Raise(c, "OnKeyDown", New KeyEventArgs(k))
        If bRelease Then Raise(c, "OnKeyUp", New KeyEventArgs(k))
    End Sub

    Public Shared Sub Raise(ByVal c As Control, ByVal sOn As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(sOn, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {e})
    End Sub

    ''' <summary>Runs answer on the next window that opens over the form, while the program waits on it.</summary>
    Public Sub OnModal(ByVal answer As Action(Of Form))
        Dim t As New Timer With {.Interval = 200}
        m_timers.Add(t)
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f IsNot Form AndAlso f.Visible Then
                                       t.Dispose()
                                       answer(f)
                                       Return
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Answers a file dialog as a user does: types the path and accepts.</summary>
    Public Shared Sub Choose(ByVal dialog As Form, ByVal sPath As String)
        dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = sPath
        CType(dialog.AcceptButton, Button).PerformClick()
    End Sub

    ''' <summary>Reads a message box's text and closes it, as a user reads and presses OK.</summary>
    Public Shared Function Answer(ByVal m As Form) As String
        Dim s As String = m.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(m)
        m.Close()
        Return s
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        m_timers.ForEach(Sub(t) t.Dispose())
        Form.Dispose()
    End Sub
End Class
