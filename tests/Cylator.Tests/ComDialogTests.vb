''' <summary>COM Port dialog job, run against the reader stand-in on COM1.</summary>
Public Class ComDialogTests

    <Fact>
    Public Sub ChosenBaudRateIsThePortsAndMonitorListsTheExchange()
        UI.Run(Sub(f)
                   WhenModal(Sub(m)
                                 Dim s = f.SerialUtil
                                 s.CB_Baudrate.SelectedItem = "19200"
                                 s.CheckBox_ShowComWindow.Checked = True
                                 s.OK_Button.PerformClick()
                             End Sub)
                   f.COMPortToolStripMenuItem.PerformClick()
                   Assert.Equal(19200, clsSerialUtil.Port.BaudRate)
                   Assert.True(Monitor(f).Visible)
                   f.TabControl_Main.SelectedTab = f.TabPage_Reader_Debug
                   f.CB_Reader_Calc_Length.Checked = False
                   f.CB_Reader_AddBCC.Checked = False
                   f.TB_Reader_Command.Text = "0102830081"      ' firmware version
                   f.Button_Reader_Send.PerformClick()
                   Assert.Equal("0102830081/0102020707", LastExchange(f))
                   ' A TX cell too short for a length byte gets the length tooltip, not an exception.
                   Monitor(f).Disp_TX_Data("01", Color.DarkBlue)
                   Dim cell = Monitor(f).DGV_SerPortCom(0, Monitor(f).DGV_SerPortCom.RowCount - 2)
                   Assert.Equal("01", cell.FormattedValue.ToString().Trim())
                   Assert.Equal("Length Byte does not match command length.", cell.ToolTipText)
               End Sub)
    End Sub

End Class
