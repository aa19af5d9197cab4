''' <summary>TX Protocol tab jobs, run against the reader stand-in on COM1.</summary>
Public Class TxProtocolTests

    ''' <summary>Selects the TX Protocol tab and its protocol sub-tab (0 Legacy, 1 Bit Sequence, 2 Easy Code).</summary>
    Friend Shared Sub TxTab(ByVal f As Global.Cylator.Cylator, ByVal protocol As Integer)
        ' Every test calls this first because UI.Run hands each test the same main form, so the
        ' tab and checkbox state left by an earlier test would otherwise carry over.
        f.TabControl_Main.SelectedTab = f.TabPage_TX_Protocol
        f.TabControl_TX_Protocol_Selection.SelectedIndex = protocol
        ' The low-bit frequency option is switched off here, so sends do not do the extra
        ' measuring step. LowBitFrequencyAfterCommandFillsHzBox switches it on and relies on its
        ' Finally call back to this helper to switch it off again.
        f.CheckBox_Get_Lowbit_Frequency.Checked = False
    End Sub

    ''' <summary>
    ''' This is a shortcut to the short response display control, whose decoded fields the Bit
    ''' Sequence and Easy Code tests check after a send.
    ''' </summary>
    Private Shared Function Display(ByVal f As Global.Cylator.Cylator) As clsECM_Response_Display_short
        Return f.ClsECM_Response_Display_short1
    End Function

    <Fact>
    Public Sub LegacyLmpFrameFollowsControlsAndReplyIsDecoded()
        UI.Run(Sub(f)
                   TxTab(f, 0)
                   Dim fbcc = f.Legacy_Cylator_LMP1.CheckBox_TX_CommandMode_CMD1_FBCC
                   ' Checking FBCC rebuilds the frame at once, with no send needed. The Finally
                   ' block unchecks it so that later steps and tests see the plain frame.
                   fbcc.Checked = True
                   Try
                       ' CMD1 0C = power burst 1 (08) + FBCC (04), burst 50 ms = 32; BCC 02^0C^32.
                       Assert.Equal("01020C323C", f.TB_MR_TX_Data.Text)
                       ' These three flags are cleared before the send, so the assertion after it
                       ' proves that decoding the reply set them.
                       f.CheckBox_Tab_RX_Startbyte.Checked = False
                       f.CheckBox_Tab_RX_DBCC_OK.Checked = False
                       f.CheckBox_Tab_RX_FBCC_OK.Checked = False
                       f.Button_Send.PerformClick()
                       ' The stand-in's R/W transponder: status 1D, CRC 5A3C (low byte first), ID 0123456789ABCDEF.
                       Assert.Equal("010B1D3C5A0123456789ABCDEF70", f.TB_MR_RX_Data.Text)
                       ' The reversed data field is the ten data bytes in the opposite byte order:
                       ' 3C 5A 01 … EF becomes EF CD AB … 5A 3C.
                       Assert.Equal({"01", "0B", "1D", "R/W Transponder", "3C5A0123456789ABCDEF", "EFCDAB89674523015A3C", "70"},
                                    {f.TB_Tab_RX_Start.Text, f.TB_Tab_RX_Length.Text, f.TB_Tab_RX_Status.Text, f.TB_Tab_RX_Statustext.Text,
                                     f.TB_Tab_RX_Data.Text, f.TB_Tab_RX_Data_reversed.Text, f.TB_Tab_RX_BCC.Text})
                       Assert.True(f.CheckBox_Tab_RX_Startbyte.Checked And f.CheckBox_Tab_RX_DBCC_OK.Checked And f.CheckBox_Tab_RX_FBCC_OK.Checked)
                   Finally
                       fbcc.Checked = False
                   End Try
                   ' Without FBCC, CMD1 drops from 0C to 08, and the checksum becomes 02^08^32 =
                   ' 38.
                   Assert.Equal("0102083238", f.TB_MR_TX_Data.Text)

                   ' Timing text that is no whole number is marked in the frame, not converted.
                   Dim lmp = f.Legacy_Cylator_LMP1
                   For Each t In {"-1", "1.5"}
                       lmp.Textbox_TX_CommandMode_Power_Burst_1_Timing.Text = t
                       ' Both bad texts give the same frame. The burst byte becomes ??, and the
                       ' checksum 0A is 02^08 alone, so the marked byte is left out of the
                       ' checksum.
                       Assert.Equal("010208??0A", f.TB_MR_TX_Data.Text)
                   Next
                   ' Character 7 of "010208??0A" is the first '?'. The send is expected to give
                   ' exactly this one syntax error answer.
                   Assert.Equal({"Syntax Error at character: 7"}, Answered(Sub() f.Button_Send.PerformClick()))
                   lmp.Textbox_TX_CommandMode_Power_Burst_1_Timing.Text = "50"
                   ' The toff text is saved so it can be put back after the expansion check,
                   ' before the frame is compared with the plain one again.
                   Dim toff = lmp.Textbox_TX_CommandMode_Power_toffLow_Timing.Text
                   lmp.CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion.Checked = True
                   lmp.CheckBox_TX_CommandMode_CMD2_Special_Write_Timing.Checked = True
                   lmp.Textbox_TX_CommandMode_Power_toffLow_Timing.Text = "100.5"
                   ' With the expansion and special-write options on, CMD1 reads 88. The non-whole
                   ' toff marks a two-byte field as ????, and the length 0B counts the eleven
                   ' bytes after it up to the checksum.
                   Assert.Equal("010B880132????A406E803E80312", f.TB_MR_TX_Data.Text)
                   lmp.Textbox_TX_CommandMode_Power_toffLow_Timing.Text = toff
                   lmp.CheckBox_TX_CommandMode_CMD2_Special_Write_Timing.Checked = False
                   lmp.CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion.Checked = False
                   ' This is the same frame as before the expansion block, which shows that every
                   ' change was undone.
                   Assert.Equal("0102083238", f.TB_MR_TX_Data.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub BitSequenceFrameFollowsControlsAndSendShowsRawReply()
        UI.Run(Sub(f)
                   TxTab(f, 1)
                   Dim b = f.Bit_Sequence_BSP1
                   b.CheckBox_CMD2_Wireless_Sync.Checked = True
                   ' The expected-byte count is typed in decimal: 12 goes out as NRX 0C.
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

                       ' A negative burst and letters for the bit or byte counts are marked in the frame.
                       b.CheckBox_CMD1_Power_Burst_2.Checked = True
                       For Each burst In {b.Textbox_Power_Burst_1_Timing, b.Textbox_Power_Burst_2_Timing}
                           burst.Text = "-1"
                       Next
                       b.TextBox_Expected_RX_Bytes.Text = "x"
                       ' Burst 2 turns CMD1 from 88 into A8. Five bytes are marked: two for each
                       ' two-byte burst and one for the RX count. The length 08 counts them with
                       ' A8, 82 and 00.
                       Assert.Equal("0108A88200??????????22", f.TB_MR_TX_Data.Text)
                       b.CheckBox_CMD1_Power_Burst_2.Checked = False
                       b.Textbox_Power_Burst_1_Timing.Text = "50"
                       b.Textbox_Power_Burst_2_Timing.Text = "20"
                       b.CheckBox_CMD1_Data.Checked = True
                       b.TextBox_Data_TX_Bits.Text = "x"
                       ' The data flag turns CMD1 into C8. The two marked bytes are the
                       ' letter-filled bit count and the RX count, which still holds "x".
                       Assert.Equal("0107C882000032????7F", f.TB_MR_TX_Data.Text)
                       ' 36 data digits: all 18 bytes and the RX count go out.
                       b.TextBox_Data_TX_Bits.Text = "144"
                       b.TextBox_Data_Data.Text = "00112233445566778899AABBCCDDEEFF0011"
                       b.TextBox_Expected_RX_Bytes.Text = "12"
                       ' 144 bits goes out as 90. The 18 data bytes follow in reverse order, last
                       ' byte 11 first, then NRX 0C. The length 19 is 25: six command and count
                       ' bytes, 18 data bytes and NRX.
                       Assert.Equal("0119C882000032901100FFEEDDCCBBAA998877665544332211000CEC", f.TB_MR_TX_Data.Text)
                   Finally
                       b.CheckBox_CMD2_Wireless_Sync.Checked = False
                       b.CheckBox_CMD1_Data.Checked = False
                       ' The RX count goes back to 13 and the tab returns to Legacy, so other
                       ' tests start from that state.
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
                       ' The length 03 counts 80, the device byte 03 and 05.
                       Assert.Equal("010380030585", f.TB_MR_TX_Data.Text)
                       f.Button_Send.PerformClick()
                       Assert.Equal("01080000123456789ABC26", f.TB_MR_RX_Data.Text)
                       Dim d = Display(f)
                       Assert.Equal({"00", "00", "No Error", "123456789ABC", "UID", ""},
                                    {d.TextBox_Status1.Text, d.TextBox_Status2.Text, d.TextBox_Status2_Description.Text,
                                     d.TextBox_Data1.Text, d.Help_Data1.Text, d.TextBox_SelectionStatus.Text})
                       Assert.Equal(Drawing.Color.LightGreen, d.TextBox_RX_from_Reader.BackColor)
                       ' An emptied first-block box is read as block 0.
                       f.Easy_Code_Mode1.ComboBox_Command.SelectedItem = "Read Multi Block"
                       f.Easy_Code_Mode1.TextBox_Param1.Text = ""
                       Assert.Equal("01048003030084", f.TB_MR_TX_Data.Text)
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
                       ' The parameter text 03 goes out as the last byte before the checksum B2.
                       Assert.Equal("010480033603B2", f.TB_MR_TX_Data.Text)
                       ' The option is checked only after the frame has been built. It takes
                       ' effect on the send that follows.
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
                   ' The box is emptied first, so the assertion proves that the button wrote the
                   ' value.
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
                   ' Xon goes out as the single byte 11. Nothing follows the slash, which matches
                   ' the missing reply shown by the next assertion.
                   Assert.Equal("11/", LastExchange(f))
                   ' The reader answers neither.
                   Assert.Equal("Startbyte (0x01) not detected", f.TB_MR_RX_Data.Text)
                   f.Button_Xoff.PerformClick()
                   Assert.Equal("13/", LastExchange(f))
                   f.TabControl_Main.SelectedTab = f.TabPage_Reader_Debug
                   ' The debug log is cleared, so the final check sees only the two lines these
                   ' button clicks add.
                   f.TB_Reader_RX.Clear()
                   f.Button_Reader_Xon.PerformClick()
                   Assert.Equal("11/", LastExchange(f))
                   f.Button_Reader_Xoff.PerformClick()
                   Assert.Equal("13/", LastExchange(f))
                   Assert.Equal("Xon send" & vbCrLf & "Xoff send" & vbCrLf, f.TB_Reader_RX.Text)
               End Sub)
    End Sub

End Class
