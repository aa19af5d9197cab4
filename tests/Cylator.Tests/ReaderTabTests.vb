''' <summary>Reader tab job, run against the reader stand-in on COM1.</summary>
Public Class ReaderTabTests

    <Fact>
    Public Sub SendWithLengthAndBccShowsFrameAndReplyAndClearEmptiesIt()
        UI.Run(Sub(f)
                   f.TabControl_Main.SelectedTab = f.TabPage_Reader_Debug
                   f.CB_Reader_Calc_Length.Checked = True
                   f.CB_Reader_AddBCC.Checked = True
                   f.TB_Reader_RX.Clear()
                   f.TB_Reader_Command.Text = "0100800305"     ' HDX+ Read UID, length left as 00
                   f.Button_Reader_Send.PerformClick()
                   Assert.Equal("010380030585", f.TB_Reader_TX.Text)
                   Assert.Equal("01080000123456789ABC26" & vbCrLf, f.TB_Reader_RX.Text)
                   f.Button_Reader_Clear.PerformClick()
                   Assert.Equal("", f.TB_Reader_RX.Text)
                   ' A typo that is no hex is reported, and no frame is sent.
                   f.TB_Reader_Command.Text = "0100ZZ0305"
                   Assert.Equal({"Syntax Error at character: 5"}, Answered(Sub() f.Button_Reader_Send.PerformClick()))
                   Assert.Equal("", f.TB_Reader_RX.Text)
               End Sub)
    End Sub

End Class
