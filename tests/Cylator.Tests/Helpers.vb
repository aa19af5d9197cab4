Imports System.Linq
Imports System.Reflection

''' <summary>Small helpers for the tests: the serial monitor's last row and answers to modal windows.</summary>
Friend Module Helpers

    ''' <summary>The serial monitor window the COM Port dialog owns (a private field there).</summary>
    Function Monitor(ByVal f As Global.Cylator.Cylator) As clsComWindow
        Return GetType(clsSerialUtil).GetField("ComWindow", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f.SerialUtil)
    End Function

    ''' <summary>TX and RX hex of the monitor's last exchange, as "TX/RX" without spaces.</summary>
    Function LastExchange(ByVal f As Global.Cylator.Cylator) As String
        Dim g = Monitor(f).DGV_SerPortCom
        Dim r = g.Rows(g.RowCount - 2)
        Return (CStr(r.Cells(0).Value) & "/" & CStr(r.Cells(1).Value)).Replace(" ", "")
    End Function

    ''' <summary>
    ''' Starts a timer that, once a modal window is up (a message box, a file dialog, the COM Port
    ''' dialog), runs answer on it; it gives up after 20 s.
    ''' </summary>
    Sub WhenModal(ByVal answer As Action(Of Form))
        Dim t As New Windows.Forms.Timer With {.Interval = 100}
        Dim until = Now.AddSeconds(20)
        AddHandler t.Tick, Sub()
                               Dim m = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
                               If m Is Nothing And Now < until Then Return
                               t.Stop()
                               If m IsNot Nothing Then answer(m)
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Presses the modal window's button with this text, after typing a file name if given.</summary>
    Sub Press(ByVal m As Form, ByVal button As String, Optional ByVal fileName As String = Nothing)
        If fileName IsNot Nothing Then
            m.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = fileName
        End If
        m.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
    End Sub

End Module
