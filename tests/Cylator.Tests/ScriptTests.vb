''' <summary>Script tab job, run against the reader stand-in on COM1.</summary>
Public Class ScriptTests

    <Fact>
    Public Sub RunStepSaveAndOpenScript()
        UI.Run(Sub(f)
                   f.TabControl_Main.SelectedTab = f.TabPage_Script
                   ' The four lines cover a frame with a trailing comment, a delay directive, a
                   ' line holding only a comment, and a plain frame.
                   f.TB_Script_In.Text = String.Join(vbCrLf, {"010380030585 // UID", "<DLY 50>", "// firmware next", "0102830081"})
                   Dim script = f.TB_Script_In.Text
                   f.Button_TabPage_Script_Execute.PerformClick()
                   Dim uid = "01080000123456789ABC26   // UID" & vbCrLf
                   ' Each reply is followed by three spaces and the line's comment. The delay is
                   ' shown as "Delay". The comment-only line is shown as three spaces and its
                   ' comment.
                   Assert.Equal(uid & "Delay" & vbCrLf & "   // firmware next" & vbCrLf & "0102020707" & vbCrLf, f.TB_Script_Out.Text)
                   ' Step starts again from the first line with an empty output. Each click adds
                   ' one line's result, so the second click adds Delay.
                   f.Button_TabPage_Script_Step.PerformClick()
                   Assert.Equal(uid, f.TB_Script_Out.Text)
                   f.Button_TabPage_Script_Step.PerformClick()
                   Assert.Equal(uid & "Delay" & vbCrLf, f.TB_Script_Out.Text)
                   ' A line that is no hex is reported, and nothing of it is sent.
                   f.TB_Script_In.Text = "01ZZ"
                   Assert.Equal({"Syntax Error at line: 1"}, Answered(Sub() f.Button_TabPage_Script_Execute.PerformClick()))
                   Assert.Equal("", f.TB_Script_Out.Text)
                   ' The earlier script is restored so that the save and open round trip uses the
                   ' known text.
                   f.TB_Script_In.Text = script

                   Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "cylator-" & Guid.NewGuid().ToString("N") & ".mrs")
                   Try
                       ' Answered supplies the file path to the save dialog. No message box is
                       ' expected.
                       Assert.Empty(Answered(Sub() f.Button_TabPage_Script_Save_File.PerformClick(), f.SaveFileDialog1, file))
                       Assert.Equal(script, IO.File.ReadAllText(file))
                       f.TB_Script_In.Clear()
                       ' Clearing the box first shows that the text really came from the file.
                       Assert.Empty(Answered(Sub() f.Button_TabPage_Script_Open_File.PerformClick(), f.OpenFileDialog1, file))
                       Assert.Equal(script, f.TB_Script_In.Text)
                   Finally
                       IO.File.Delete(file)
                   End Try
               End Sub)
    End Sub

End Class
