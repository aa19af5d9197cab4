Imports System.Reflection

''' <summary>
''' What a user adds to the program's own steps: entering a tab, answering what it opens modally.
''' </summary>
Friend Module Drive
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Private Depth As Integer

    ''' <summary>
    ''' UI.Run for a test's steps: a message box they open unasked (a fault) is closed, not left to
    ''' hang the run, and fails the test.
    ''' </summary>
    Public Sub Job(ByVal body As Action(Of Global.Cylator.Cylator))
        UI.Run(Sub(f) Assert.Empty(Answered(Sub() body(f))))
    End Sub

    ''' <summary>Selects another tab first, so that selecting this one enters it as a click would.</summary>
    Public Sub Enter(ByVal f As Global.Cylator.Cylator, ByVal tab As TabPage)
        f.TabControl_Main.SelectedTab = f.TabPage_Reader_Status
        f.TabControl_Main.SelectedTab = tab
    End Sub

    ''' <summary>
    ''' Runs act; a timer closes every message box it opens and returns their texts, and answers the
    ''' file dialog, if given, with path and its Open/Save button. The innermost such call answers.
    ''' </summary>
    Public Function Answered(ByVal act As Action, Optional ByVal dialog As FileDialog = Nothing, Optional ByVal path As String = "") As List(Of String)
        Dim texts As New List(Of String)
        Depth += 1
        Dim level = Depth
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If level <> Depth Then Exit Sub
                               For Each o In Application.OpenForms.Cast(Of Form)().ToList()
                                   Dim m = o.GetType().GetField("msgbox_text", Hidden)
                                   If m IsNot Nothing AndAlso o.Visible Then texts.Add(m.GetValue(o)) : o.Close()
                               Next
                               If dialog Is Nothing Then Exit Sub
                               Dim ok As Button = Field(dialog, "openSaveButton")
                               If ok.FindForm() IsNot Nothing AndAlso ok.FindForm().Visible Then
                                   ' The folder first, as a user goes there: Mono starts in its last
                                   ' folder, which may be gone. The file is then chosen after this
                                   ' tick, so that a box it opens is closed here too.
                                   Dim view = Field(dialog, "mwfFileView")
                                   view.GetType().GetMethod("ChangeDirectory", {GetType(Object), GetType(String)}).Invoke(view, {Nothing, IO.Path.GetDirectoryName(path)})
                                   CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = path
                                   dialog = Nothing
                                   ok.BeginInvoke(New Action(AddressOf ok.PerformClick))
                               End If
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
            Depth -= 1
        End Try
        Return texts
    End Function

    ''' <summary>Calls a private method of the program with crafted arguments (ByRef ones come back in args).</summary>
    Public Function Invoke(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, Hidden).Invoke(target, args)
    End Function

    Private Function Field(ByVal dialog As FileDialog, ByVal name As String) As Object
        Return GetType(FileDialog).GetField(name, Hidden).GetValue(dialog)
    End Function

    ''' <summary>The serial monitor window the COM Port dialog owns (a private field there).</summary>
    Function Monitor(ByVal f As Global.Cylator.Cylator) As clsComWindow
        Return GetType(clsSerialUtil).GetField("ComWindow", Hidden).GetValue(f.SerialUtil)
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
End Module
