' Decodes DST AES transponder uplink frames, checks their CRC and shows their status. It also
' drives the DST AES memory buttons and the ESR display commands, and runs or saves reader
' scripts. Memory actions go to DSTAES_Memory; every read first sends the SOF setup command to the
' reader. The ESR commands all go through SendCommand_and_add_BCC, which appends an XOR checksum,
' sends the bytes through SerialUtil and shows the hex reply. Script stepping keeps its position
' in Script_Active_Line across clicks and shares the script state with Script_Line_Execute.
Imports System.Threading
Imports System.IO.Ports
Imports System.Security.Permissions
Imports System.Runtime.InteropServices

Partial Public Class Cylator
    Inherits System.Windows.Forms.Form

    Private Sub Decode_DSTAES_Uplink()

        Dim CRC16 As String = ""
        Dim stringLength As Integer
        Dim uplinkData As String

        ' uplinkData is a hex string with two characters per byte, so all Mid positions below
        ' count characters, not bytes.
        uplinkData = TB_DSTAES_Transponder_Uplink.Text               'no CRC yet (only if a transponder is detected)
        ' Halves the character count, e.g. 20 hex characters give 10 bytes; the "/" result is
        ' converted back to Integer.
        stringLength = Len(uplinkData) / 2                           'length of uplink string = byteIndex

        Clear_DSTAES_Uplink_Fields()

        ' Only read, program and lock replies are split into fields; for any other command CRC16
        ' stays empty.
        Select Case CB_DSTAES_Command.Text
            Case General_Read, General_Program, General_Lock    'read / write / lock command

                If stringLength >= 10 Then      'minimum length is 10 bytes

                    TB_DSTAES_StartByte.Text = Mid(uplinkData, 1, 2)            'Start byte
                    TB_DSTAES_KeyNr.Text = Mid(uplinkData, 3, 2)                'Key Nr
                    ' The last 8 characters are always address, address ext and a 4-character CRC,
                    ' so their positions are counted from the end and do not depend on the data
                    ' length.
                    TB_DSTAES_ReadAddress.Text = Mid(uplinkData, Len(uplinkData) - 7, 2)            'Address byte
                    TB_DSTAES_ReadAddressExt.Text = Mid(uplinkData, Len(uplinkData) - 5, 2)         'Address ext byte
                    TB_DSTAES_ReadFrameBCC.Text = Mid(uplinkData, Len(uplinkData) - 3, 4)           'Frame CRC

                    ' The high nibble of the address selects the data length. If it is neither B
                    ' nor F, CRC16 stays empty and the comparison below reports a BCC error.
                    If Mid(TB_DSTAES_ReadAddress.Text, 1, 1) = "B" Then 'Bank3 (Datapage1 / Page1)

                        TB_DSTAES_ReadData.Text = Mid(uplinkData, 5, 16)    '8Bytes
                        ' The CRC covers the key number, 8 data bytes, address and address ext: 11
                        ' bytes, 22 characters from position 3. A full frame is 28 characters:
                        ' start 1-2, key 3-4, data 5-20, address 21-22, ext 23-24, CRC 25-28.
                        CRC16 = Calc_DSTAES_CRC_16(Mid(uplinkData, 3, (1 + 8 + 2) * 2))

                    End If

                    If Mid(TB_DSTAES_ReadAddress.Text, 1, 1) = "F" Then 'Bank7 (Datapage2 / Page2)

                        TB_DSTAES_ReadData.Text = Mid(uplinkData, 5, 8)    '4Bytes
                        ' Same layout with 4 data bytes: the CRC spans characters 3-16 (7 bytes),
                        ' and the whole frame is 20 characters, the 10-byte minimum checked above.
                        CRC16 = Calc_DSTAES_CRC_16(Mid(uplinkData, 3, (1 + 4 + 2) * 2))

                    End If

                End If

        End Select

        ' Status is decoded only when an address byte was taken from the frame.
        If Len(TB_DSTAES_ReadAddress.Text) = 2 Then

            ' The received CRC text must match Calc_DSTAES_CRC_16's hex string exactly; on a
            ' mismatch no status is decoded.
            If Not (TB_DSTAES_ReadFrameBCC.Text = CRC16) Then

                TB_DSTAES_ReadStatusDescription.Text = "Read Frame BCC Error"
                TB_DSTAES_ReadStatusDescription.BackColor = Color.Tomato
                Exit Sub

            End If

            Select Case CB_DSTAES_Command.Text

                Case General_Read           'Read command                               0xBn / 0x1n / 0x9n / 0x3n / 0xBn

                    ' The low nibble of the address byte carries the status. Across these cases
                    ' bit 0 means success, bit 1 means locked, bit 2 set means invalid, and bit 3
                    ' does not change the result; e.g. 9 (1001) reads as success, B (1011) as
                    ' success with the page locked.
                    Select Case Mid(TB_DSTAES_ReadAddress.Text, 2, 1)

                        Case "0", "8", "2", "A" 'Read not successful (Item 4.11.2 in DP95XRFID mit DST AES Profil Specification)
                            TB_DSTAES_ReadStatusDescription.Text = "Read not successful"
                            TB_DSTAES_ReadStatusDescription.BackColor = Color.Tomato

                        Case "1", "9"           'Successful Read
                            TB_DSTAES_ReadStatusDescription.Text = "Successful Read"
                            TB_DSTAES_ReadStatusDescription.BackColor = Color.LightGreen

                        Case "3", "B" 'Successful Read - Page is locked (Item 4.11.3 in DP95XRFID mit DST AES Profil Specification)
                            TB_DSTAES_ReadStatusDescription.Text = "Successful Read - Page is locked"
                            TB_DSTAES_ReadStatusDescription.BackColor = Color.LightGreen

                        Case "4", "5", "6", "7", "C", "D", "E", "F" 'Reserved for Transponder configuration
                            TB_DSTAES_ReadStatusDescription.Text = "Invalid Status Code"
                            TB_DSTAES_ReadStatusDescription.BackColor = Color.Tomato

                    End Select

                Case General_Program        'Program command                               0xAn / 0x1n / 0x9n / 0x3n / 0xBn

                    Select Case Mid(TB_DSTAES_ReadAddress.Text, 2, 1)

                        Case "0", "8", "2", "A" 'Programming not successful (Item 4.11.2 in DP95XRFID mit DST AES Profil Specification)
                            TB_DSTAES_ReadStatusDescription.Text = "Programming not successful"
                            TB_DSTAES_ReadStatusDescription.BackColor = Color.Tomato

                        Case "1", "9"           'Successful Programming
                            TB_DSTAES_ReadStatusDescription.Text = "Successful Programming"
                            TB_DSTAES_ReadStatusDescription.BackColor = Color.LightGreen

                        ' For programming, unlike reading, a locked page counts as a failure.
                        Case "3", "B" 'Programming not successful - Page is locked (Item 4.11.3 in DP95XRFID mit DST AES Profil Specification)
                            TB_DSTAES_ReadStatusDescription.Text = "Programming not successful - Page is locked"
                            TB_DSTAES_ReadStatusDescription.BackColor = Color.Tomato

                        Case "4", "5", "6", "7", "C", "D", "E", "F" 'Reserved for Transponder configuration
                            TB_DSTAES_ReadStatusDescription.Text = "Invalid Status Code"
                            TB_DSTAES_ReadStatusDescription.BackColor = Color.Tomato

                    End Select

                Case General_Lock        'Lock command                                   0xA, 0x1n / 0x9n / 0x3n / 0xBn

                    Select Case Mid(TB_DSTAES_ReadAddress.Text, 2, 1)

                        Case "0", "8", "2", "A" 'Locking not successful (Item 4.11.2 in DP95XRFID mit DST AES Profil Specification)
                            TB_DSTAES_ReadStatusDescription.Text = "Locking not successful"
                            TB_DSTAES_ReadStatusDescription.BackColor = Color.Tomato

                        ' For locking, a set lock bit still counts as success.
                        Case "1", "9", "3", "B" 'Successful Locking
                            TB_DSTAES_ReadStatusDescription.Text = "Successful Locking"
                            TB_DSTAES_ReadStatusDescription.BackColor = Color.LightGreen

                        Case "4", "5", "6", "7", "C", "D", "E", "F" 'Reserved for Transponder configuration
                            TB_DSTAES_ReadStatusDescription.Text = "Invalid Status Code"
                            TB_DSTAES_ReadStatusDescription.BackColor = Color.Tomato

                    End Select

            End Select

        End If

    End Sub

    Private Sub TB_DSTAES_Param1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DSTAES_Param1.TextChanged

        ' Each parameter field triggers Update_DSTAES_Fields only when it is non-empty, so
        ' clearing a field does not start an update.
        If Len(TB_DSTAES_Param1.Text) > 0 Then Update_DSTAES_Fields()

    End Sub

    Private Sub TB_DSTAES_Param2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DSTAES_Param2.TextChanged

        If Len(TB_DSTAES_Param2.Text) > 0 Then Update_DSTAES_Fields()

    End Sub

    Private Sub TB_DSTAES_Param3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DSTAES_Param3.TextChanged

        If Len(TB_DSTAES_Param3.Text) > 0 Then Update_DSTAES_Fields()

    End Sub

    Private Sub TB_DSTAES_Param4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_DSTAES_Param4.TextChanged

        If Len(TB_DSTAES_Param4.Text) > 0 Then Update_DSTAES_Fields()

    End Sub

    Private Sub TabPage_DSTAES_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TabPage_DSTAES.Enter
        'check FW version of connected reader
        Dim FW_Version As String = ""
        Dim Reader_Version_DecNr As Long

        Reader_Status.Get_Firmware_Version(FW_Version)

        ' "----" and "COM Error" are the two non-version results that skip the check.
        If Not (FW_Version = "----" Or FW_Version = "COM Error") Then
            ' Each two-digit hex part is weighted by 100, e.g. "0207" gives 2*100+7 = 207, i.e.
            ' V2.07.
            Reader_Version_DecNr = HexToDec(Mid(FW_Version, 1, 2)) * 100 + HexToDec(Mid(FW_Version, 3, 2))

            If Reader_Version_DecNr < 207 Then
                MessageBox.Show("Reader Firmware Version must be at least V2.07")
            End If

        End If

    End Sub

    Private Sub Button_DSTAES_SetupSOF_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_DSTAES_SetupSOF.Click

        DSTAES_Setup_SOF_Pattern()

    End Sub

    Private Sub DSTAES_Setup_SOF_Pattern()
        'used with FW V2.07
        Dim ReaderReply As String = ""
        Dim SOF_Setup As Byte() = {&H1, &H3, &H83, &H25, &H1, &HA4}

        ' A False return is treated as a completed exchange whose reply must be exactly 01010100;
        ' a True return is reported as a communication error.
        If Not Reader_Status.Send_Receive_Setup_Command(SOF_Setup, ReaderReply) Then

            If ReaderReply = "01010100" Then Button_DSTAES_SetupSOF.BackColor = Color.LightGreen Else MessageBox.Show("Wrong Reader Response (Firmware Version ok?)")

        Else
            MessageBox.Show("Communication Error")
        End If

    End Sub

    Private Sub DataGridView_DSTAES_Bank3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_DSTAES_Bank3.CellContentClick

    End Sub

    Private Sub Button_DSTAES_Memory_Read_Bank3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_DSTAES_Memory_Read_Bank3.Click

        ' The SOF setup is sent again before every bank read.
        DSTAES_Setup_SOF_Pattern()
        DSTAES_Memory.DSTAES_Read_Memory_Bank3()

    End Sub

    Private Sub Button_DSTAES_Memory_Read_Bank7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_DSTAES_Memory_Read_Bank7.Click

        DSTAES_Setup_SOF_Pattern()
        DSTAES_Memory.DSTAES_Read_Memory_Bank7()

    End Sub

    ''' <summary>
    ''' Sends a hex command string as raw bytes and returns the reader reply as upper-case hex, or
    ''' "?" if sending fails or the reply does not start with 01.
    ''' </summary>
    Public Function SendReceive_ReaderCommand(ByVal ReaderCommand As String) As String

        Dim ReaderResponse_Hex As String
        Dim return_value As Boolean
        Dim Reader_Data_Structure(100) As Byte
        Dim Reader_Response_Structure(100) As Byte
        Dim HexIndex As Integer   'Byte to send: 2 digits hex format, e.g. "3C"
        Dim ByteIndex As Integer

        ReaderResponse_Hex = ""

        ' Converts each two-character hex pair into one byte. An odd trailing character is
        ' dropped, e.g. "01038" gives only 01 and 03. At most 101 bytes fit in the buffer.
        For HexIndex = 0 To Len(ReaderCommand) - 2 Step 2

            Reader_Data_Structure(HexIndex / 2) = CLng("&H" & Mid(ReaderCommand, HexIndex + 1, 2))

        Next HexIndex

        return_value = SerialUtil.Send_Receive_Bin_COM(Reader_Data_Structure, 30, 500, Reader_Response_Structure)

        If Not return_value Then

            SendReceive_ReaderCommand = "?"

        Else

            If Reader_Response_Structure(0) = 1 Then

                ReaderResponse_Hex = ""

                ' Reply byte 1 holds the payload length, so length+3 bytes are copied: the leading
                ' 01, the length byte, the payload and one more byte. E.g. a length byte of 4
                ' gives 7 bytes, 14 hex characters.
                For ByteIndex = 0 To Reader_Response_Structure(1) + 2   '1 byte for command echo, 1 byte for TX length
                    ReaderResponse_Hex &= Convert.ToString(Reader_Response_Structure(ByteIndex), 16).PadLeft(2, "0"c).ToUpper
                Next ByteIndex

                SendReceive_ReaderCommand = ReaderResponse_Hex

            Else

                SendReceive_ReaderCommand = "?"

            End If

        End If

    End Function

    Private Sub DataGridView_DSTAES_Bank3_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView_DSTAES_Bank3.CellValidating

        ' Each edited cell is passed to DSTAES_Memory with its row, column and formatted value for
        ' checking before it is committed.
        DSTAES_Memory.Validate_Write_Data_Bank3(e.RowIndex, e.ColumnIndex, e.FormattedValue)

    End Sub

    Private Sub DataGridView_DSTAES_Bank7_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView_DSTAES_Bank7.CellValidating

        DSTAES_Memory.Validate_Write_Data_Bank7(e.RowIndex, e.ColumnIndex, e.FormattedValue)

    End Sub

    Private Sub Button_DSTAES_Memory_Write_Bank3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_DSTAES_Memory_Write_Bank3.Click

        DSTAES_Memory.Write_Memory_Bank3()

    End Sub

    Private Sub Button_DSTAES_Memory_Lock_Bank3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_DSTAES_Memory_Lock_Bank3.Click

        DSTAES_Memory.Lock_Memory_Bank3()

    End Sub

    Private Sub Button_DSTAES_Memory_Write_Bank7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_DSTAES_Memory_Write_Bank7.Click

        DSTAES_Memory.Write_Memory_Bank7()

    End Sub

    Private Sub Button_DSTAES_Memory_Lock_Bank7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_DSTAES_Memory_Lock_Bank7.Click

        DSTAES_Memory.Lock_Memory_Bank7()

    End Sub

    Private Sub Button_ESR_ClearDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ESR_ClearDisplay.Click

        ' The byte after E3 selects the kind of payload: the text button sends 00 before each
        ' character, while this button and the command button send 01.
        Dim TX_String As String = "010483E30101"
        Dim RX_String As String

        RX_String = ""

        SendCommand_and_add_BCC(TX_String, RX_String)

    End Sub

    Private Sub RadioButton_ESR_Length_8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_ESR_Length_8.CheckedChanged

        ' FormLoaded keeps this handler from sending a display setup while the form is still
        ' initialising.
        If FormLoaded Then Setup_ESR()

    End Sub

    ''' <summary>
    ''' Builds the final frame, sends it and returns the reply through RX_String. If sending fails
    ''' or the reply does not start with 01, RX_String keeps the caller's value and the RX box shows
    ''' either "Communication Error" or its previous text.
    ''' </summary>
    Public Sub SendCommand_and_add_BCC(ByVal TX_String As String, ByRef RX_String As String)

        Dim checksum As String
        Dim index As Integer   'Byte to send: 2 digits hex format, e.g. "3C"
        Dim Reader_Data_Structure(100) As Byte
        Dim Reader_Response_Structure(100) As Byte

        checksum = 0

        ' Folds the hex byte pairs into checksum by XOR, using HexToByte on each two-character
        ' slice.
        For index = 1 To Len(TX_String)

            checksum = checksum Xor HexToByte(Mid(TX_String, index * 2 + 1, 2))

        Next

        ' Characters 3-4 of DecToHex's result are appended as the checksum byte.
        TX_String &= Mid(DecToHex(checksum), 3, 2)  'add checksum

        TB_ESR_TX_Data.Text = TX_String

        For index = 0 To Len(TX_String) - 2 Step 2

            Reader_Data_Structure(index / 2) = CLng("&H" & Mid(TX_String, index + 1, 2))

        Next

        If Not SerialUtil.Send_Receive_Bin_COM(Reader_Data_Structure, 30, 100, Reader_Response_Structure) Then

            TB_ESR_RX_Data.Text = "Communication Error"

        Else

            If Reader_Response_Structure(0) = 1 Then

                RX_String = ""

                ' Same reply layout as SendReceive_ReaderCommand: length byte plus 3 bytes are
                ' turned into hex.
                For index = 0 To Reader_Response_Structure(1) + 2   '1 byte for command echo, 1 byte for TX length
                    RX_String &= Convert.ToString(Reader_Response_Structure(index), 16).PadLeft(2, "0"c).ToUpper

                    ' The buffer ends at index 100, so copying stops there even if the length byte
                    ' claims more.
                    If index = 100 Then Exit For   'just to be sure, not to receive any unlimited data

                Next

                TB_ESR_RX_Data.Text = RX_String

            End If

        End If

        ' CheckBCC runs on every call, including when RX_String was left unchanged by a failed
        ' exchange.
        CheckBCC(RX_String)

    End Sub

    Private Sub TabPage_ESR_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TabPage_ESR.Enter

        Dim RX_String As String = ""
        Dim TX_String As String

        ' Unchecking the 8-digit button can raise its CheckedChanged handler, which sends a
        ' Setup_ESR command first; the explicit 16-digit, no-clock command below is sent after it
        ' either way.
        RadioButton_ESR_Length_8.Checked = False
        RadioButton_ESR_Length_16.Checked = True

        ' The second byte counts the bytes after it, not including the checksum: 83 E0 01 is 3,
        ' matching 03. The same rule holds for the other ESR frames here.
        TX_String = "010383E001"   'Command Byte
        SendCommand_and_add_BCC(TX_String, RX_String)

    End Sub

    Private Sub Button_ESR_SendText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ESR_SendText.Click

        Dim RX_String As String = ""
        Dim TX_String As String
        Dim ASCII_Code As String
        Dim Index As Integer

        ' Each character goes out in its own frame, e.g. "A" has code 65, hex "41", giving
        ' 010483E30041 before the checksum.
        For Index = 0 To Len(TB_ESR_LCD_Text.Text) - 1

            TX_String = "010483E300"

            ASCII_Code = Hex$(Asc(Mid(TB_ESR_LCD_Text.Text, Index + 1, 1)))

            TX_String &= ASCII_Code

            SendCommand_and_add_BCC(TX_String, RX_String)

        Next

    End Sub

    Private Sub Button_ESR_SendCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ESR_SendCommand.Click

        Dim RX_String As String = ""
        Dim TX_String As String

        ' Only a single two-digit hex byte is accepted; anything else shows an error and sends
        ' nothing.
        If Len(TB_ESR_CommandByte.Text) = 2 And IsHex(TB_ESR_CommandByte.Text) Then
            TX_String = "010483E301" & TB_ESR_CommandByte.Text   'Command Byte
            SendCommand_and_add_BCC(TX_String, RX_String)

        Else
            MessageBox.Show("Command byte error")

        End If

    End Sub

    Private Sub RadioButton_ESR_NoClock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_ESR_NoClock.CheckedChanged

        If FormLoaded Then Setup_ESR()

    End Sub

    Private Sub Setup_ESR()

        Dim RX_String As String = ""
        Dim TX_String As String

        ' The E0 data byte encodes both options: bit 0 selects 16 digits and bit 1 the blinking
        ' clock, giving 00, 01, 02 or 03.
        If RadioButton_ESR_Length_8.Checked = True Then 'Display Length: 8 Digit
            If RadioButton_ESR_NoClock.Checked = True Then
                TX_String = "010383E000"   'Command Byte   - No blinking clock
            Else
                TX_String = "010383E002"   'Command Byte   - blinking clock
            End If
        Else  'Display Length: 16 Digit
            If RadioButton_ESR_NoClock.Checked = True Then
                TX_String = "010383E001"   'Command Byte   - No blinking clock
            Else
                TX_String = "010383E003"   'Command Byte   - blinking clock
            End If
        End If

        SendCommand_and_add_BCC(TX_String, RX_String)

    End Sub

    Private Sub Button_ESR_SendCmd_0xE1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ESR_SendCmd_0xE1.Click

        Dim RX_String As String = ""
        Dim TX_String As String

        If Len(TB_ESR_DataOut_0xE1.Text) = 2 And IsHex(TB_ESR_DataOut_0xE1.Text) Then
            TX_String = "010383E1" & TB_ESR_DataOut_0xE1.Text   'Command Byte
            SendCommand_and_add_BCC(TX_String, RX_String)

            ' A valid reply is 4 bytes (8 characters): echo, length, one data byte and one more
            ' byte. The data byte is at characters 5-6.
            If Len(RX_String) = 8 Then
                TB_ESR_DataIn_0xE1.Text = Mid(RX_String, 5, 2)
            Else
                TB_ESR_DataIn_0xE1.Text = "Error"
            End If

        Else
            MessageBox.Show("Data byte error")

        End If

    End Sub

    Private Sub Button_ESR_SendCmd_0xE2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ESR_SendCmd_0xE2.Click

        Dim RX_String As String = ""
        Dim TX_String As String

        TX_String = "010283E2"   'Command Byte
        SendCommand_and_add_BCC(TX_String, RX_String)

        If Len(RX_String) = 8 Then
            TB_ESR_DataIn_0xE2.Text = Mid(RX_String, 5, 2)
        Else
            TB_ESR_DataIn_0xE2.Text = "Error"
        End If

    End Sub

    Private Sub Button_ESR_SendCmd_0xE3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ESR_SendCmd_0xE3.Click

        Dim RX_String As String = ""
        Dim TX_String As String

        If Len(TB_ESR_DataOut_0xE3.Text) = 4 And IsHex(TB_ESR_DataOut_0xE3.Text) Then
            TX_String = "010483E3" & TB_ESR_DataOut_0xE3.Text   'Command Byte
            SendCommand_and_add_BCC(TX_String, RX_String)

            ' A 5-byte reply carries two data bytes at characters 5-8.
            If Len(RX_String) = 10 Then
                TB_ESR_DataIn_0xE3.Text = Mid(RX_String, 5, 4)
            Else
                TB_ESR_DataIn_0xE3.Text = "Error"
            End If

        Else
            MessageBox.Show("Data byte error")

        End If

    End Sub

    Private Sub TabPage_ESR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TabPage_ESR.Click

    End Sub

    Private Sub Button_TabPage_Script_Step_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_TabPage_Script_Step.Click

        ' No single step is taken while a script is running.
        If Script_Active Then Exit Sub

        ' The lines are reread on every click, so edits made between steps apply to lines not yet
        ' run.
        textBoxLines = TB_Script_In.Lines

        If Script_Active_Line < textBoxLines.Length Then

            ' Output is cleared only at the start of a pass, so a step-by-step run collects all
            ' its output.
            If Script_Active_Line = 0 Then 'clear output windows
                TB_Script_Out.Clear()
                Application.DoEvents()
            End If

            Script_Line_Execute(textBoxLines(Script_Active_Line))
            Script_Active_Line += 1

            Application.DoEvents()

        Else

            Script_Active_Line = 0

        End If

    End Sub

    Private Sub Button_TabPage_Script_Save_File_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_TabPage_Script_Save_File.Click

        Dim MyStream As IO.FileStream

        With SaveFileDialog1

            .RestoreDirectory = True
            .AddExtension = True
            .Filter = "MRD2 Reader Script (*.mrs)|*.mrs|Alle Dateien (*.*)|*.*"
            .FilterIndex = 1
            .InitialDirectory = "C:\"
            .Title = "Save MRD2 Reader Script"
            .FileName = ""
            If (.ShowDialog() <> System.Windows.Forms.DialogResult.OK) Then Exit Sub

            ' A missing file is created and closed first. WriteAllText with append False then
            ' replaces any existing content with the script text.
            If Not IO.File.Exists(.FileName) Then
                MyStream = IO.File.Create(.FileName)
                MyStream.Close()
            End If

            My.Computer.FileSystem.WriteAllText(.FileName, TB_Script_In.Text, False)

        End With

    End Sub

    Private Sub Button_TabPage_Script_Open_File_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_TabPage_Script_Open_File.Click

        With OpenFileDialog1

            .RestoreDirectory = True
            .AddExtension = True
            .Filter = "MRD2 Reader Script (*.mrs)|*.mrs|Alle Dateien (*.*)|*.*"
            .FilterIndex = 1
            .InitialDirectory = "C:\"
            .Title = "Open MRD2 Reader Script"
            .FileName = ""
            If (.ShowDialog() <> System.Windows.Forms.DialogResult.OK) Then
                Exit Sub
            End If

            ' The whole file replaces the script box; Script_Active_Line is not reset here.
            TB_Script_In.Text = My.Computer.FileSystem.ReadAllText(.FileName)

        End With

    End Sub

End Class
