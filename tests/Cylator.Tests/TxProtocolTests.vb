''' <summary>TX Protocol tab jobs, run against the reader stand-in on COM1.</summary>
Public Class TxProtocolTests

    ''' <summary>Selects the TX Protocol tab and its protocol sub-tab (0 Legacy, 1 Bit Sequence, 2 Easy Code).</summary>
    Friend Shared Sub TxTab(ByVal f As Global.Cylator.Cylator, ByVal protocol As Integer)
        f.TabControl_Main.SelectedTab = f.TabPage_TX_Protocol
        f.TabControl_TX_Protocol_Selection.SelectedIndex = protocol
        f.CheckBox_Get_Lowbit_Frequency.Checked = False
    End Sub

    Private Shared Function Display(ByVal f As Global.Cylator.Cylator) As clsECM_Response_Display_short
        Return f.ClsECM_Response_Display_short1
    End Function

    <Fact>
    Public Sub LegacyLmpFrameFollowsControlsAndReplyIsDecoded()
        UI.Run(Sub(f)
                   TxTab(f, 0)
                   Dim fbcc = f.Legacy_Cylator_LMP1.CheckBox_TX_CommandMode_CMD1_FBCC
                   fbcc.Checked = True
                   Try
                       ' CMD1 0C = power burst 1 (08) + FBCC (04), burst 50 ms = 32; BCC 02^0C^32.
                       Assert.Equal("01020C323C", f.TB_MR_TX_Data.Text)
                       f.CheckBox_Tab_RX_Startbyte.Checked = False
                       f.CheckBox_Tab_RX_DBCC_OK.Checked = False
                       f.CheckBox_Tab_RX_FBCC_OK.Checked = False
                       f.Button_Send.PerformClick()
                       ' The stand-in's R/W transponder: status 1D, CRC 5A3C (low byte first), ID 0123456789ABCDEF.
                       Assert.Equal("010B1D3C5A0123456789ABCDEF70", f.TB_MR_RX_Data.Text)
                       Assert.Equal({"01", "0B", "1D", "R/W Transponder", "3C5A0123456789ABCDEF", "EFCDAB89674523015A3C", "70"},
                                    {f.TB_Tab_RX_Start.Text, f.TB_Tab_RX_Length.Text, f.TB_Tab_RX_Status.Text, f.TB_Tab_RX_Statustext.Text,
                                     f.TB_Tab_RX_Data.Text, f.TB_Tab_RX_Data_reversed.Text, f.TB_Tab_RX_BCC.Text})
                       Assert.True(f.CheckBox_Tab_RX_Startbyte.Checked And f.CheckBox_Tab_RX_DBCC_OK.Checked And f.CheckBox_Tab_RX_FBCC_OK.Checked)
                   Finally
                       fbcc.Checked = False
                   End Try
                   Assert.Equal("0102083238", f.TB_MR_TX_Data.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub BitSequenceFrameFollowsControlsAndSendShowsRawReply()
        UI.Run(Sub(f)
                   TxTab(f, 1)
                   Dim b = f.Bit_Sequence_BSP1
                   b.CheckBox_CMD2_Wireless_Sync.Checked = True
                   b.TextBox_Expected_RX_Bytes.Text = "12"
                   Try
                       ' CMD1 88, CMD2 82 (PWM + wireless sync), CMD3 00, burst 0032, NRX 0C.
                       Assert.Equal("010688820000320C32", f.TB_MR_TX_Data.Text)
                       f.Button_Send.PerformClick()
                       ' The R/W transponder's memory cut to 12 raw bytes, S2 = 80.
                       Assert.Equal("010E00803C5A0123456789ABCDEF0000E8", f.TB_MR_RX_Data.Text)
                       Dim d = Display(f)
                       Assert.Equal({"Raw Data", "Raw Data Response", "3C5A0123456789ABCDEF0000"},
                                    {d.TextBox_SelectionStatus.Text, d.TextBox_Status2_Description.Text, d.TextBox_Data1.Text})
                   Finally
                       b.CheckBox_CMD2_Wireless_Sync.Checked = False
                       b.TextBox_Expected_RX_Bytes.Text = "13"
                       TxTab(f, 0)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub EasyCodeModeBuildsFrameAndSendDecodesIt()
        UI.Run(Sub(f)
                   TxTab(f, 2)
                   Try
                       f.Easy_Code_Mode1.ComboBox_Device.SelectedIndex = 4             ' 0x03 HDX+
                       f.Easy_Code_Mode1.ComboBox_Command.SelectedItem = "Read UID"
                       Assert.Equal("010380030585", f.TB_MR_TX_Data.Text)
                       f.Button_Send.PerformClick()
                       Assert.Equal("01080000123456789ABC26", f.TB_MR_RX_Data.Text)
                       Dim d = Display(f)
                       Assert.Equal({"00", "00", "No Error", "123456789ABC", "UID", ""},
                                    {d.TextBox_Status1.Text, d.TextBox_Status2.Text, d.TextBox_Status2_Description.Text,
                                     d.TextBox_Data1.Text, d.Help_Data1.Text, d.TextBox_SelectionStatus.Text})
                       Assert.Equal(Drawing.Color.LightGreen, d.TextBox_RX_from_Reader.BackColor)
                   Finally
                       TxTab(f, 0)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub LowBitFrequencyAfterCommandFillsHzBox()
        UI.Run(Sub(f)
                   TxTab(f, 2)
                   Try
                       f.Easy_Code_Mode1.ComboBox_Device.SelectedIndex = 4
                       f.Easy_Code_Mode1.ComboBox_Command.SelectedItem = "Successive Approximation C-Triming"
                       f.Easy_Code_Mode1.TextBox_Param1.Text = "03"
                       Assert.Equal("010480033603B2", f.TB_MR_TX_Data.Text)
                       f.CheckBox_Get_Lowbit_Frequency.Checked = True
                       f.Button_Send.PerformClick()
                       ' The stand-in's low bit is 134200 Hz less 8/3 Hz per C-trim step: 3 steps, 8 Hz.
                       Assert.Equal("134192", f.TextBox_Low_Bit_Frequency.Text)
                   Finally
                       TxTab(f, 0)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DetermineCTrimFillsTheStandInsValue()
        UI.Run(Sub(f)
                   f.TabControl_Main.SelectedTab = f.TabPage_TX_Protocol
                   f.TextBox_Determined_C_Trim_Value.Text = ""
                   f.Button_Determine_C_Trim_Value.PerformClick()
                   ' Keep 32 (85 Hz off), drop 48, 40, keep 36 (96 Hz), drop 38 (101 Hz), keep 37: 25h.
                   Assert.Equal("25", f.TextBox_Determined_C_Trim_Value.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub XonXoffGoOutAsSingleBytesOnBothTabs()
        UI.Run(Sub(f)
                   TxTab(f, 0)
                   f.Button_Xon.PerformClick()
                   Assert.Equal("11/", LastExchange(f))
                   ' The reader answers neither.
                   Assert.Equal("Startbyte (0x01) not detected", f.TB_MR_RX_Data.Text)
                   f.Button_Xoff.PerformClick()
                   Assert.Equal("13/", LastExchange(f))
                   f.TabControl_Main.SelectedTab = f.TabPage_Reader_Debug
                   f.TB_Reader_RX.Clear()
                   f.Button_Reader_Xon.PerformClick()
                   Assert.Equal("11/", LastExchange(f))
                   f.Button_Reader_Xoff.PerformClick()
                   Assert.Equal("13/", LastExchange(f))
                   Assert.Equal("Xon send" & vbCrLf & "Xoff send" & vbCrLf, f.TB_Reader_RX.Text)
               End Sub)
    End Sub

End Class
