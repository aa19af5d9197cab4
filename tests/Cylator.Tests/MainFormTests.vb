''' <summary>
''' Three tests check the main window through UI.Run. The first checks the tab count and the default
''' legacy frame. The second checks that the saved port is restored in both the COM dialog's combo
''' box and the shared clsSerialUtil port. The third sends a raw frame from the Reader tab.
''' </summary>
Public Class MainFormTests

    <Fact>
    Public Sub MainWindowComesUpWithItsTabsAndTheLegacyFrame()
        UI.Run(Sub(f)
                   Assert.Equal(9, f.TabControl_Main.TabPages.Count)
                   Assert.Equal("0102083238", f.TB_MR_TX_Data.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedPortIsRestoredWhenTheComDialogIsCreated()
        ' The stand-in's start script saved COM1, so the program's own dialog came up with it.
        UI.Run(Sub(f)
                   Assert.Equal("COM1", f.SerialUtil.CB_Comport.Text)
                   Assert.Equal("COM1", Global.Cylator.clsSerialUtil.Port.PortName)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReaderTabSendsTheTypedFrameAndShowsTheReply()
        UI.Run(Sub(f)
                   f.TabControl_Main.SelectedTab = f.TabPage_Reader_Debug
                   ' With both options off, the typed frame goes out unchanged: its own length 02
                   ' and its BCC 81, which is 02 Xor 83 Xor 00.
                   f.CB_Reader_Calc_Length.Checked = False
                   f.CB_Reader_AddBCC.Checked = False
                   f.TB_Reader_RX.Text = ""
                   f.TB_Reader_Command.Text = "0102830081"
                   f.Button_Reader_Send.PerformClick()
                   Assert.Equal("0102830081", f.TB_Reader_TX.Text)
                   Assert.Equal("0102020707" & vbCrLf, f.TB_Reader_RX.Text)
               End Sub)
    End Sub

End Class
