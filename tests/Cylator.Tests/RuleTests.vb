''' <summary>
''' The rules the jobs rest on: length and BCC, reply decoding branches, and the error paths for a
''' missing reply or port.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub ReaderTabLengthAndBccOptions()
        UI.Run(Sub(f)
                   f.TabControl_Main.SelectedTab = f.TabPage_Reader_Debug
                   ' Calculate Length without Add BCC leaves a typed BCC out of the count; Add BCC
                   ' alone XORs the length and payload and keeps the start byte out.
                   For Each c In {(True, False, "0100830081"), (False, True, "01028300")}
                       f.CB_Reader_Calc_Length.Checked = c.Item1
                       f.CB_Reader_AddBCC.Checked = c.Item2
                       f.TB_Reader_Command.Text = c.Item3
                       f.TB_Reader_RX.Clear()
                       f.Button_Reader_Send.PerformClick()
                       Assert.Equal("0102830081", f.TB_Reader_TX.Text)
                       Assert.Equal("0102020707" & vbCrLf, f.TB_Reader_RX.Text)
                   Next
                   ' The BCC is the low byte of DecToHex's four digits; HexToByte takes anything
                   ' that is no byte as 0.
                   Assert.Equal("012C", Utility.DecToHex(300))
                   Assert.Equal({CByte(&HB1), CByte(0), CByte(0)}, {Utility.HexToByte("B1"), Utility.HexToByte("1FF"), Utility.HexToByte("")})
               End Sub)
    End Sub

    <Fact>
    Public Sub LegacyStatusByteBranches()
        UI.Run(Sub(f)
                   ' Exactly 03 is No Read, other low bits 3 are Other, bit 5 overrides the type;
                   ' bits 2, 3, 4 tick start byte, DBCC, FBCC.
                   For Each c In {("01010302", "No Read FFF", ""), ("010207AAAF", "Other TFF", "AA"),
                                  ("010306AABB14", "MPT/SAMPT Transponder TFF", "BBAA"), ("010319AABB0B", "R/W Transponder FTT", "BBAA"),
                                  ("010321020727", "SW Version follows FFF", "0702")}
                       f.TB_Tab_RX_RX.Text = c.Item1
                       Invoke(f, "Decode_RX")
                       Assert.Equal(c.Item2, f.TB_Tab_RX_Statustext.Text & " " & Left(f.CheckBox_Tab_RX_Startbyte.Checked.ToString, 1) &
                                    Left(f.CheckBox_Tab_RX_DBCC_OK.Checked.ToString, 1) & Left(f.CheckBox_Tab_RX_FBCC_OK.Checked.ToString, 1))
                       Assert.Equal(c.Item3, f.TB_Tab_RX_Data_reversed.Text)
                       Assert.Equal(Right(c.Item1, 2), f.TB_Tab_RX_BCC.Text)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub ShortEcmDisplayStatusAndFrameChecks()
        UI.Run(Sub(f)
                   Dim d As clsECM_Response_Display_short = f.ClsECM_Response_Display_short1
                   d.RequestString = "010380030585"                                  ' HDX+ Read UID
                   ' Status 1 text | status 2 text | selection status | data 1 | data 2 | frame ok
                   For Each c In {("0102200022", "No Startbyte detected|No Error||||True"),
                                  ("0102030001", "Host to Reader Protocol Error; Unknown Command|No Error||||True"),
                                  ("01080800123456789ABC2E", "Data CRC Error|No Error||123456789ABC||True"),
                                  ("01070090020C38AABBB0", "|Low Bit Freq. + Raw Data Response|Low Bit Freq. + Raw Data|134200|AABB|True"),
                                  ("01070000123456789A95", "|No Error|Response length error|||False"),
                                  ("01080000123456789ABC27", "|No Error||123456789ABC||False")}
                       d.ResponseString = c.Item1
                       Assert.Equal(c.Item2, String.Join("|", d.TextBox_Status1_Description.Text, d.TextBox_Status2_Description.Text,
                                    d.TextBox_SelectionStatus.Text, d.TextBox_Data1.Text, d.TextBox_Data2.Text,
                                    d.TextBox_RX_from_Reader.BackColor = Drawing.Color.LightGreen))
                   Next
                   ' A request with a bad BCC is ignored: the reply is still read as HDX+ Read UID.
                   d.RequestString = "010380000084"
                   d.ResponseString = "01080000123456789ABC26"
                   Assert.Equal("123456789ABC", d.TextBox_Data1.Text)
                   d.RequestString = "010380000083"                                  ' RO charge only read
                   d.ResponseString = "010C00003C5A0123456789ABCDEF6A"
                   Assert.Equal("3C5A|0123456789ABCDEF", d.TextBox_Data1.Text & "|" & d.TextBox_Data2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub MissingReplyAndMissingPortAreReported()
        UI.Run(Sub(f)
                   ' A frame with a bad BCC gets no reply from the reader.
                   f.TabControl_Main.SelectedTab = f.TabPage_Reader_Debug
                   f.CB_Reader_Calc_Length.Checked = False
                   f.CB_Reader_AddBCC.Checked = False
                   f.TB_Reader_Command.Text = "0102830000"
                   f.TB_Reader_RX.Clear()
                   f.Button_Reader_Send.PerformClick()
                   Assert.Equal("Startbyte (0x01) not detected" & vbCrLf, f.TB_Reader_RX.Text)

                   TxProtocolTests.TxTab(f, 0)
                   Try
                       f.TB_MR_TX_Data.Text = "0102083200"
                       f.TB_Tab_RX_Start.Text = "01"
                       f.Button_Send.PerformClick()
                       Assert.Equal("Startbyte (0x01) not detected", f.TB_MR_RX_Data.Text)
                       Assert.Equal("", f.TB_Tab_RX_Start.Text)
                   Finally
                       f.Legacy_Cylator_LMP1.UpdateProtocol = True                   ' the frame from the controls again
                   End Try

                   f.TabControl_Main.SelectedTab = f.TabPage_Script
                   f.TB_Script_In.Text = "0102830000 // bad BCC"
                   f.Button_TabPage_Script_Execute.PerformClick()
                   Assert.Equal("Startbyte (0x01) not detected   // bad BCC" & vbCrLf, f.TB_Script_Out.Text)

                   ' No port COM9: the open fails, its message box is answered, the Reader tab says so.
                   f.TabControl_Main.SelectedTab = f.TabPage_Reader_Debug
                   clsSerialUtil.Port.Close()
                   f.SerialUtil.PortName = "COM9"
                   Try
                       f.TB_Reader_RX.Clear()
                       Assert.Single(Answered(Sub() f.Button_Reader_Send.PerformClick()))
                       Assert.Equal("RX error" & vbCrLf, f.TB_Reader_RX.Text)
                   Finally
                       f.SerialUtil.PortName = "COM1"
                   End Try
               End Sub)
    End Sub

End Class
