Public Class DstAesTests
    ' The stand-in's DST-AES memory starts all zero. The DST-AES tab test programs and locks bank 3
    ' page 5, the memory test bank 7 page 9; no other test writes either bank.

    ''' <summary>The placeholder command, then bank 3 page 0, as after start: a command chosen next begins clean.</summary>
    Private Shared Sub Reset(ByVal f As Global.Cylator.Cylator)
        f.CB_DSTAES_Command.SelectedIndex = 0
        f.TB_DSTAES_Param1.Text = "3"
        f.TB_DSTAES_Param2.Text = "0"
        f.TB_DSTAES_Param3.Text = "0"
    End Sub

    ''' <summary>Chooses the command, then page and data/lock byte as a user types them, and presses Send.</summary>
    Private Shared Sub Send(ByVal f As Global.Cylator.Cylator, ByVal command As String, ByVal page As String, Optional ByVal param3 As String = Nothing)
        ' The command goes first because choosing one resets bank, page and data/lock byte (see
        ' the bank-7 case below); typing the page first would lose it.
        f.CB_DSTAES_Command.SelectedItem = command
        f.TB_DSTAES_Param2.Text = page
        If param3 IsNot Nothing Then f.TB_DSTAES_Param3.Text = param3
        f.Button_DSTAES_Send.PerformClick()
    End Sub

    <Fact>
    Public Sub TabReadsFirmwareSetsUpAndProgramsReadsAndLocksAPage()
        Job(Sub(f)
                ' The Debug form's host box shows what the program sent, so clearing it isolates
                ' the firmware read that entering the tab causes.
                Dim host = Global.Cylator.My.MyProject.Forms.Debug.TextBox_ReaderSim_DataFromHost
                host.Text = ""
                Reset(f)
                Enter(f, f.TabPage_DSTAES)
                Assert.Equal("0102830081", host.Text)     ' firmware version read
                ' Another colour is set first, so LightGreen can only come from this click.
                f.Button_DSTAES_SetupSOF.BackColor = Color.MistyRose
                f.Button_DSTAES_SetupSOF.PerformClick()
                Assert.Equal(Color.LightGreen, f.Button_DSTAES_SetupSOF.BackColor)

                Send(f, "General Program", "5", "1122334455667788")
                ' Bit sequence with both bursts, BLC auto timing, 96 bits B1 05 data CRC 4BDBh, 14 bytes back.
                Assert.Equal("0115E8A0000032001460B1051122334455667788DB4B0EB9", f.TB_DSTAES_Reader_Cmd.Text)
                Assert.Equal("Successful Programming", f.TB_DSTAES_ReadStatusDescription.Text)
                Send(f, "General Read", "5")
                Assert.Equal({"7E", "01", "1122334455667788", "B1", "05", "Successful Read"},
                             {f.TB_DSTAES_StartByte.Text, f.TB_DSTAES_KeyNr.Text, f.TB_DSTAES_ReadData.Text,
                              f.TB_DSTAES_ReadAddress.Text, f.TB_DSTAES_ReadAddressExt.Text, f.TB_DSTAES_ReadStatusDescription.Text})
                Assert.Equal(Color.LightGreen, f.TB_DSTAES_ReadStatusDescription.BackColor)

                Send(f, "General Lock", "5")
                Assert.Equal({"1", "B3", "Successful Locking"}, {f.TB_DSTAES_Param3.Text, f.TB_DSTAES_ReadAddress.Text, f.TB_DSTAES_ReadStatusDescription.Text})
                ' The locked page skips the copy but is still returned, so the uplink shows the
                ' old bytes with status 3.
                Send(f, "General Program", "5", "0000000000000000")
                Assert.Equal({"1122334455667788", "B3", "Programming not successful - Page is locked"},
                             {f.TB_DSTAES_ReadData.Text, f.TB_DSTAES_ReadAddress.Text, f.TB_DSTAES_ReadStatusDescription.Text})
                Assert.Equal(Color.Tomato, f.TB_DSTAES_ReadStatusDescription.BackColor)

                ' A send that fails (no port) shows no uplink of the command before.
                clsSerialUtil.Port.Close()
                f.SerialUtil.PortName = "COM9"
                Try
                    Assert.Single(Answered(Sub() Send(f, "General Read", "5")))
                    Assert.Equal({"", "", ""}, {f.TB_DSTAES_Transponder_Uplink.Text, f.TB_DSTAES_ReadData.Text, f.TB_DSTAES_ReadStatusDescription.Text})
                Finally
                    f.SerialUtil.PortName = "COM1"
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub MemoryTabReadsBothBanksProgramsEditedBytesAndLocksAPage()
        Job(Sub(f)
                Dim b3 = f.DSTAES_Memory.MemInfoTable_Bank3, b7 = f.DSTAES_Memory.MemInfoTable_Bank7
                Dim g = f.DataGridView_DSTAES_Bank7
                ' Joins columns 1 to n of a row with spaces: the hex bytes, then any text columns
                ' up to n.
                Dim bytes = Function(t As DataTable, row As Integer, n As Integer) String.Join(" ", Enumerable.Range(1, n).Select(Function(c) t.Rows(row)(c)))
                f.TabControl_Main.SelectedTab = f.TabPage_DSTAES_Memory
                f.TabControl_DSTAES_Mem.SelectedTab = f.TabPage_DSTAES_Mem_Bank3
                f.Button_DSTAES_Memory_Read_Bank3.PerformClick()
                For row = 0 To 12
                    ' Page 5 is skipped: the DST-AES tab test may have run first and programmed
                    ' and locked it.
                    If row = 5 Then Continue For
                    Assert.Equal("00 00 00 00 00 00 00 00 Successful Read", bytes(b3, row, 9))
                Next
                f.TabControl_DSTAES_Mem.SelectedTab = f.TabPage_DSTAES_Mem_Bank7
                f.Button_DSTAES_Memory_Read_Bank7.PerformClick()
                For row = 0 To 31
                    Assert.Equal("00 00 00 00", bytes(b7, row, 4))
                    Assert.Equal("Successful Read", b7.Rows(row)(6))
                Next
                ' Column 5 holds the page description and column 6 the access status.
                Assert.Equal("Vehicle ID", b7.Rows(6)(5))

                ' Bytes 3..0 of page 9 typed into the grid, Program Enable ticked for that page only.
                For Each c In {1, 2, 3, 4}
                    ' Each value goes through the editing control, as typing would, so the grid's
                    ' own validation handles it.
                    g.CurrentCell = g(c, 9)
                    g.BeginEdit(True)
                    g.EditingControl.Text = {"C0", "FF", "EE", "01"}(c - 1)
                    g.EndEdit()
                Next
                g.CurrentCell = g(0, 0)
                For Each r As DataRow In b7.Rows
                    r(7) = (r Is b7.Rows(8) Or r Is b7.Rows(9)) : r(8) = (r Is b7.Rows(9))
                Next
                ' Page 8, enabled too, holds a bad byte: only that page is refused.
                f.DSTAES_Memory.Validate_Write_Data_Bank7(8, 1, "G1")
                Assert.Equal({"Data Error exists, cannot write!"}, Answered(Sub() f.Button_DSTAES_Memory_Write_Bank7.PerformClick()))
                Assert.Equal({"", "Successful Program"}, {b7.Rows(8)(6), b7.Rows(9)(6)})
                ' Page 8 is made valid again so later reads and writes meet no data error.
                f.DSTAES_Memory.Validate_Write_Data_Bank7(8, 1, "00")
                f.Button_DSTAES_Memory_Read_Bank7.PerformClick()
                Assert.Equal("C0 FF EE 01 TI Configuration Successful Read", bytes(b7, 9, 6))

                f.CheckBox_DSTAES_Bank7_Lock_Bit0.Checked = True
                f.CheckBox_DSTAES_Bank7_Lock_Bit1.Checked = False
                f.CheckBox_DSTAES_Bank7_Lock_Bit2.Checked = False
                f.Button_DSTAES_Memory_Lock_Bank7.PerformClick()
                Assert.Equal("Successful Lock", b7.Rows(9)(6))
                Assert.Equal({Color.Wheat, Color.LightGreen}, {g(1, 9).Style.BackColor, g(6, 9).Style.BackColor})
                f.Button_DSTAES_Memory_Read_Bank7.PerformClick()
                Assert.Equal("Successful Read - Page is locked", b7.Rows(9)(6))
            End Sub)
    End Sub

    <Fact>
    Public Sub ChecksRejectBankPageDataAndLockByte()
        Job(Sub(f)
                Reset(f)
                f.CB_DSTAES_Command.SelectedItem = "General Read"
                ' Setting the text alone runs the check, so the message appears before any send.
                Assert.Equal({"Bank number out of range (only 3 or 7)"}, Answered(Sub() f.TB_DSTAES_Param1.Text = "5"))
                Assert.Equal({"?", Color.Tomato.Name}, {f.TB_DSTAES_Reader_Cmd.Text, f.TB_DSTAES_Param1.BackColor.Name})
                f.TB_DSTAES_Param1.Text = "3"
                Assert.Equal({"Page number out of range (max. 12)"}, Answered(Sub() f.TB_DSTAES_Param2.Text = "13"))
                Assert.Equal("?", f.TB_DSTAES_Reader_Cmd.Text)
                f.TB_DSTAES_Param1.Text = "7"   ' bank 7 has pages up to 31
                ' C8h sets the downlink bit and burst 1 only, so the bit count is at byte 5: 10h =
                ' 16 bits = F0 0D, which is bank 7, op 0 read, page 13, sent without CRC. NRX 0Ah
                ' = 10 bytes: 7E, key, 4 data, F1 0D, CRC.
                Assert.Equal("0109C8A000003210F00D0AB4", f.TB_DSTAES_Reader_Cmd.Text)

                ' Program data must be 16 digits for bank 3, 8 for bank 7; no message either way.
                Reset(f)
                f.CB_DSTAES_Command.SelectedItem = "General Program"
                Assert.Empty(Answered(Sub() f.TB_DSTAES_Param3.Text = "11223344"))
                Assert.Equal({"?", Color.Tomato.Name}, {f.TB_DSTAES_Reader_Cmd.Text, f.TB_DSTAES_Param3.BackColor.Name})
                f.TB_DSTAES_Param1.Text = "7"
                ' F1 is bank 7 program and 00 the page; the CRC over address, page and data ends
                ' the transponder frame and is also shown alone.
                Assert.Equal({"F10011223344CF92", "CF92"}, {f.TB_DSTAES_Transponder_Data.Text, f.TB_DSTAES_CRC.Text})

                ' Lock bytes 0 to 7.
                Reset(f)
                f.CB_DSTAES_Command.SelectedItem = "General Lock"
                Assert.Equal({"Lock Byte out of range"}, Answered(Sub() f.TB_DSTAES_Param3.Text = "8"))
                Assert.Equal("?", f.TB_DSTAES_Reader_Cmd.Text)
                f.TB_DSTAES_Param3.Text = "7"
                ' B2 is bank 3 lock at page 00, then lock byte 07 and its CRC.
                Assert.Equal("B200074A63", f.TB_DSTAES_Transponder_Data.Text)

                ' A new command sets page and data / lock byte before bank 3: bank-7 values are not checked against it.
                Dim bank7 = Sub()
                                Reset(f)
                                f.CB_DSTAES_Command.SelectedItem = "General Program"
                                ' Page 20 and an 8-digit value are valid only for bank 7, and both
                                ' are set while the bank is 7.
                                f.TB_DSTAES_Param1.Text = "7" : f.TB_DSTAES_Param2.Text = "20" : f.TB_DSTAES_Param3.Text = "CAFE0042"
                            End Sub
                bank7()
                ' The reset to 3, 0, 1 replaces page 20 before bank 3 is set; checked the other
                ' way round, page 20 would exceed bank 3's maximum of 12 and raise a message.
                Assert.Empty(Answered(Sub() f.CB_DSTAES_Command.SelectedItem = "General Lock"))
                Assert.Equal({"3", "0", "1"}, {f.TB_DSTAES_Param1.Text, f.TB_DSTAES_Param2.Text, f.TB_DSTAES_Param3.Text})
                bank7()
                Assert.Empty(Answered(Sub() f.CB_DSTAES_Command.SelectedItem = "General Read"))

                ' Memory grid bytes: at most two hex digits; one digit is padded.
                Dim cell = f.DataGridView_DSTAES_Bank3.Rows(0).Cells(1)
                f.DSTAES_Memory.Validate_Write_Data_Bank3(0, 1, "123")
                Assert.Equal("Input Error (more then 2 digits)!", cell.ErrorText)
                f.DSTAES_Memory.Validate_Write_Data_Bank3(0, 1, "G1")
                Assert.Equal("Not a valid hex number!", cell.ErrorText)
                f.DSTAES_Memory.Validate_Write_Data_Bank3(0, 1, "a")
                ' The single digit is padded and upper-cased into the table, and the error text is
                ' cleared.
                Assert.Equal({"", "0A"}, {cell.ErrorText, f.DSTAES_Memory.MemInfoTable_Bank3.Rows(0)(1)})
            End Sub)
    End Sub

    <Fact>
    Public Sub UplinkStatusIsDecodedPerCommandAndCheckedByCrc()
        Job(Sub(f)
                ' The protocol note's example: CRC over key, data, address and page, low byte first.
                Assert.Equal("E32E", Global.Cylator.Utility.Calc_DSTAES_CRC_16("011122334455667788B100"))
                ' Sets the uplink box, runs the private decoder through reflection and returns the
                ' description it writes.
                Dim decode = Function(uplink As String)
                                 f.TB_DSTAES_Transponder_Uplink.Text = uplink
                                 Invoke(f, "Decode_DSTAES_Uplink")
                                 Return f.TB_DSTAES_ReadStatusDescription.Text
                             End Function
                Reset(f)
                f.CB_DSTAES_Command.SelectedItem = "General Read"
                ' Bank 7 (address Fx): 4 data bytes; status 3 = read, page locked.
                Assert.Equal("Successful Read - Page is locked", decode("7E01DEADBEEFF302CEFB"))
                Assert.Equal({"DEADBEEF", "F3", "02", "CEFB"}, {f.TB_DSTAES_ReadData.Text, f.TB_DSTAES_ReadAddress.Text, f.TB_DSTAES_ReadAddressExt.Text, f.TB_DSTAES_ReadFrameBCC.Text})
                Assert.Equal("Read Frame BCC Error", decode("7E01DEADBEEFF302CEFC"))
                ' Nine bytes is one short of the bank-7 frame (7E, key, 4 data, address, page, 2
                ' CRC), and the previous decode's fields are cleared.
                Assert.Equal("", decode("7E01DEADBEEFF302CE"))   ' under 10 bytes: nothing decoded
                Assert.Equal("", f.TB_DSTAES_ReadAddress.Text)

                ' Bank 3: the same locked status fails a program and passes a lock; 5 (LF off) is reserved here.
                Reset(f)
                f.CB_DSTAES_Command.SelectedItem = "General Program"
                ' The same status 3 is a failure for a program but the expected result of a lock,
                ' so the chosen command decides the text.
                Assert.Equal("Programming not successful - Page is locked", decode("7E010000000000000000B307F53D"))
                Reset(f)
                f.CB_DSTAES_Command.SelectedItem = "General Lock"
                Assert.Equal("Successful Locking", decode("7E010000000000000000B307F53D"))
                Assert.Equal("Invalid Status Code", decode("7E010000000000000000B5072569"))

                ' The memory tab's decoding of the status byte: page and status colours.
                Dim memory = Function(command As String, status As String)
                                 ' The two Color.Empty slots receive the ByRef colours, read back
                                 ' from args after the call.
                                 Dim args() As Object = {command, status, Color.Empty, Color.Empty}
                                 Dim text = Invoke(f.DSTAES_Memory, "Decode_Memory_Access_Status_Codes", args)
                                 Return String.Join(" ", text, CType(args(2), Color).Name, CType(args(3), Color).Name)
                             End Function
                Assert.Equal("Successful Lock (LF off) White LightGreen", memory("General Lock", "B5"))
                ' B2 has the locked bit without the ok bit, so the lock counts as failed.
                Assert.Equal("Lock NOT successful Tomato White", memory("General Lock", "B2"))
                Assert.Equal("Prog. NOT succesful - Page is locked Wheat Tomato", memory("General Program", "FB"))
                ' B4 has LF off without the ok bit, which a read does not accept.
                Assert.Equal("Invalid Status Code White Tomato", memory("General Read", "B4"))
            End Sub)
    End Sub

End Class
