''' <summary>
''' Decodes hex-text request and response frames of a reader protocol and shows the response fields
''' in text boxes, coloring the raw response light green for success or tomato for an error. A
''' string assigned to RequestString is checked, and its device code and command are stored. A later
''' string assigned to ResponseString is checked for its start byte, BCC, status bytes and length,
''' then handed to one device-specific decoder chosen by that stored device code and command. The
''' matching request must therefore be set before its response. Both frame kinds share one layout:
''' start byte '01', a length byte, payload bytes and a final BCC checked against an XOR of every
''' byte after the start byte.
''' </summary>
Public Class clsECM_Response_Display_short

    ''' <summary>
    ''' pDeviceCode and pDeviceCommand are written only by DecodeRequest and steer DecodeResponse's
    ''' dispatch; until a request decodes, both stay 0. pResponseLength holds the payload byte count
    ''' last computed by CheckLength.
    ''' </summary>
    Private pDeviceCode, pDeviceCommand, pResponseLength As Integer
    ''' <summary>
    ''' pRXError is reset for each response and decides the background color; pRawDataResponse and
    ''' pLowBitFreqResponse are set by DecodeStatusCodes from status byte 2, so they are valid only
    ''' after it has run for the current frame.
    ''' </summary>
    Private pRXError, pRawDataRequested, pRawDataResponse, pLowBitFreqResponse As Boolean


    ''' <summary>
    ''' Assigning a string runs the whole response decode and redraws every display box; the result
    ''' is kept only in the text boxes and flags.
    ''' </summary>
    Public WriteOnly Property ResponseString() As String
        Set(value As String)
            DecodeResponse(value)
        End Set
    End Property

    ''' <summary>
    ''' Set this before the matching ResponseString so the response is decoded for the right device
    ''' and command.
    ''' </summary>
    Public WriteOnly Property RequestString() As String
        Set(value As String)
            DecodeRequest(value)
        End Set
    End Property

    ''' <summary>
    ''' The first data box is emptied at the start of each response decode, so this is empty
    ''' whenever the last response reached no decoder or failed its length check.
    ''' </summary>
    Public ReadOnly Property Data1() As String
        Get
            Return TextBox_Data1.Text
        End Get
    End Property


    Private Sub DecodeRequest(ByVal TXString As String)

        ' Accepts only a frame longer than four bytes whose BCC matches, that starts with '01',
        ' whose length byte times two equals the text length minus six (start, length and BCC
        ' chars), and whose first payload byte is 80, 81 or 82. A frame failing an earlier check
        ' leaves every field unchanged. Non-hex characters in the BCC or length positions make
        ' CLng throw, and no Try surrounds these conversions.
        If Len(TXString) > 8 Then
            If CheckBCC(TXString) Then
                If Mid(TXString, 1, 2) = "01" Then
                    ' Example: '0103800512' plus BCC '94' has length byte 3, and 3*2 = 12-6.
                    If CLng("&h" & Mid(TXString, 3, 2)) * 2 = Len(TXString) - 6 Then
                        If Mid(TXString, 5, 2) = "80" Or Mid(TXString, 5, 2) = "81" Or Mid(TXString, 5, 2) = "82" Then
                            ' A device byte with bit 80 set leaves device code and command
                            ' unchanged. With it clear, as in device byte 05, the low six bits
                            ' give pDeviceCode = 5, and the next byte gives pDeviceCommand = &H12
                            ' = 18.
                            If CLng("&h" & Mid(TXString, 7, 2)) And &H80 Then

                            Else
                                'Raw Data Request - no B128Device Bit
                                pDeviceCode = CLng("&h" & Mid(TXString, 7, 2)) And &H3F
                                If CLng("&h" & Mid(TXString, 7, 2)) And &H40 Then
                                    'Low Bit Frequency
                                    pRawDataRequested = True
                                Else
                                    pRawDataRequested = False
                                End If

                                ' The command is the whole byte at chars 9-10, read without
                                ' masking.
                                pDeviceCommand = CLng("&h" & Mid(TXString, 9, 2))

                            End If
                        Else
                            'Raw Data Request - B128Device Bit set
                            pRawDataRequested = True
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' XORs the hex pairs from char 3 (the length byte), two chars at a time, up to the pair just
    ''' before the last two chars, and compares the result with the last pair read as hex. For
    ''' '0103800512' + '94': 03 xor 80 xor 05 xor 12 = 94, so this returns True.
    ''' </summary>
    Private Function CheckBCC(ByVal ProtocolString As String) As Boolean
        Dim k, Summe, BCC As Integer
        Summe = 0
        For k = 3 To Len(ProtocolString) - 2 Step 2
            Summe = Summe Xor Utility.HexToByte(Mid(ProtocolString, k, 2))
        Next k
        BCC = CLng("&h" & Mid(ProtocolString, Len(ProtocolString) - 1, 2))
        If BCC = Summe Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' The checks run in a fixed order: start byte, BCC, status bytes, and only then a decoder. A
    ''' BCC mismatch only sets pRXError; decoding still runs, so fields can appear while the frame
    ''' is colored tomato.
    ''' </summary>
    Private Sub DecodeResponse(ByVal RXString As String)

        'Default - all Data-Text Boxes & description Invisable
        TextBox_Data1.Visible = False
        TextBox_Data1.Text = ""
        Help_Data1.Visible = False
        TextBox_Data2.Visible = False
        TextBox_Data2.Text = ""
        Help_Data2.Visible = False
        TextBox_Data3.Visible = False
        TextBox_Data3.Text = ""
        Help_Data3.Visible = False

        'Default Status Text
        TextBox_SelectionStatus.Text = ""

        'Copy RX string to text line of the decoder
        TextBox_RX_from_Reader.Text = RXString

        'Default - no Error
        pRXError = False

        'Startbyte
        If Mid(TextBox_RX_from_Reader.Text, 1, 2) = "01" Then

        Else
            pRXError = True
        End If

        ' Every later step reads the frame from the RX text box, not from RXString, so the copy
        ' above must come first.
        If Not pRXError Then
            CheckRXBCC()
            ' This call must come before the pRawDataResponse test, because it sets that flag and
            ' pLowBitFreqResponse from status byte 2 of this frame.
            If DecodeStatusCodes() Then
                If pRawDataResponse Then
                    If pLowBitFreqResponse Then
                        TextBox_SelectionStatus.Text = "Low Bit Freq. + Raw Data"
                        DecodeLowBitFreq_RAW()
                    Else
                        TextBox_SelectionStatus.Text = "Raw Data"
                        DecodeRAW()
                    End If
                Else
                    ' Without raw data, the device code from the last decoded request picks the
                    ' decoder, and each decoder then picks by pDeviceCommand. RW and its 256-bit
                    ' advanced variant share DecodeRW; HDXplus and its advanced variant share
                    ' DecodeHDXplus.
                    Select Case pDeviceCode
                        Case ProtocolEngine.B128Device.RO
                            DecodeRO()
                        Case ProtocolEngine.B128Device.RW
                            DecodeRW()
                        Case ProtocolEngine.B128Device.RW_256Bit_Advanced
                            DecodeRW()
                        Case ProtocolEngine.B128Device.MPT
                            DecodeMPT()
                        Case ProtocolEngine.B128Device.HDXplus
                            DecodeHDXplus()
                        Case ProtocolEngine.B128Device.HDXplus_Advanced
                            DecodeHDXplus()
                        Case ProtocolEngine.B128Device.PaLFI
                            DecodePaLFI()
                        Case Else
                            'Unknown Device - 
                            TextBox_SelectionStatus.Text = "Unknown Device Code"
                    End Select
                End If
            Else
                ' An error reply must carry only the two status bytes; any other length sets
                ' pRXError through CheckLength.
                CheckLength(2)
            End If
        End If

        'Response Data Background color
        If pRXError Then
            ' pRXError comes from the start byte, the BCC or a failed CheckLength; a status-byte
            ' error or an unknown device or command alone leaves it False.
            TextBox_RX_from_Reader.BackColor = Color.Tomato
        Else
            TextBox_RX_from_Reader.BackColor = Color.LightGreen
        End If

    End Sub

    ''' <summary>
    ''' Uses the same XOR as CheckBCC over the response text, but turns the sum into text with
    ''' Utility.DecToHex and compares chars 3-4 of that text with the last two response chars, so
    ''' the comparison is between strings. It can only set pRXError, never clear it.
    ''' </summary>
    Private Sub CheckRXBCC()
        Dim k, Summe As Integer
        Summe = 0
        For k = 3 To Len(TextBox_RX_from_Reader.Text) - 2 Step 2
            Summe = Summe Xor Utility.HexToByte(Mid(TextBox_RX_from_Reader.Text, k, 2))
        Next k
        'Low Byte of Summe is BCC
        If Mid(Utility.DecToHex(Summe), 3, 2) = Mid(TextBox_RX_from_Reader.Text, Len(TextBox_RX_from_Reader.Text) - 1, 2) Then

        Else
            pRXError = True
        End If
    End Sub

    ''' <summary>
    ''' Shows everything between the 8-char header (start, length and two status bytes) and the
    ''' 2-char BCC. For example, a 16-char frame gives 16-10 = 6 chars starting at char 9.
    ''' </summary>
    Private Sub DecodeRAW()
        DispData1(Mid(TextBox_RX_from_Reader.Text, 9, Len(TextBox_RX_from_Reader.Text) - 10), "Raw Data (LSB...MSB)")
    End Sub

    Private Sub DecodeLowBitFreq_RAW()
        ' The first three payload bytes are a frequency with the most significant byte first,
        ' shown in decimal: for example, '007D00' gives 32000.
        DispData1(CStr(CLng("&h" & Mid(TextBox_RX_from_Reader.Text, 9, 6))), "Hz Low Bit Frequency")
        ' The rest up to the BCC is raw data. Math.Max keeps the Mid length at zero or above,
        ' because Mid rejects a negative length, so a frame with no raw bytes shows an empty box.
        DispData2(Mid(TextBox_RX_from_Reader.Text, 15, Math.Max(Len(TextBox_RX_from_Reader.Text) - 16, 0)), "Raw Data (LSB...MSB)")
    End Sub
    ''' <summary>
    ''' Read Block must report 12 payload bytes: 2 status bytes, a 2-byte CRC (chars 9-12) and an
    ''' 8-byte ID (chars 13-28). CheckLength returns True on a mismatch, so the early exit shows
    ''' nothing.
    ''' </summary>
    Private Sub DecodeRO()
        Select Case pDeviceCommand
            Case ProtocolEngine.B128Command.RO_ReadBlock 'ReadBlock
                If CheckLength(12) Then
                    Exit Sub
                End If
                'RO does not have a status-byte on earlier Readers, so OldReaderFormat Bit is alwas set
                'Data Status 1 Brown Out
                If CLng(TextBox_Status1.Text) And 8 Then
                    ' Only status 1 values 00 and 08 reach a decoder, so this test marks the 08
                    ' case by coloring the CRC box. The else branch restores the default color,
                    ' because DecodeResponse does not reset it.
                    TextBox_Data1.BackColor = Color.Tomato
                Else
                    TextBox_Data1.BackColor = SystemColors.Window
                End If
                DispData1(Mid(TextBox_RX_from_Reader.Text, 9, 4), "CRC")
                DispData2(Mid(TextBox_RX_from_Reader.Text, 13, 16), "ID")
            Case Else
                'Unknown Command for selected Device - 
                TextBox_SelectionStatus.Text = "Unknown Command for selected Device"
        End Select
    End Sub

    ''' <summary>
    ''' Read Block and Fast Read use the same CRC-plus-ID layout as RO. Read Multipage returns 10
    ''' data bytes, shown as one 20-char field.
    ''' </summary>
    Private Sub DecodeRW()
        'RW or (RW_256Bit_Advanced)
        Select Case pDeviceCommand
            Case ProtocolEngine.B128Command.RW_ReadBlock, ProtocolEngine.B128Command.Fast_Read_Data
                If CheckLength(12) Then
                    Exit Sub
                End If
                'RW or RW_256Bit_Advanced has a Statusbyte on all readers
                'OldReaderFormat bit is set
                'Data Status 1 Brown Out
                If CLng(TextBox_Status1.Text) And 8 Then
                    TextBox_Data1.BackColor = Color.Tomato
                Else
                    TextBox_Data1.BackColor = SystemColors.Window
                End If
                DispData1(Mid(TextBox_RX_from_Reader.Text, 9, 4), "CRC")
                DispData2(Mid(TextBox_RX_from_Reader.Text, 13, 16), "ID")
            Case ProtocolEngine.B128Command.RW_ReadMultiPage
                If CheckLength(12) Then
                    Exit Sub
                End If
                DispData1(Mid(TextBox_RX_from_Reader.Text, 9, 20), "Data 80 Bits")
            Case Else
                'Unknown Command for selected Device - 
                TextBox_SelectionStatus.Text = "Unknown Command for selected Device"
        End Select
    End Sub

    ''' <summary>
    ''' Every listed read command shares one 13-byte payload: 2 status bytes, 10 data bytes (chars
    ''' 9-28) and one read-address byte (chars 29-30).
    ''' </summary>
    Private Sub DecodeMPT()
        Select Case pDeviceCommand
            Case ProtocolEngine.B128Command.Read_Page, ProtocolEngine.B128Command.MPT_Read_Page, _
                 ProtocolEngine.B128Command.MPT_Read_Multipage, ProtocolEngine.B128Command.Fast_Read_Data, _
                 ProtocolEngine.B128Command.MPT_Read_Page_with_External_Timing
                If CheckLength(13) Then
                    Exit Sub
                End If
                DispData1(Mid(TextBox_RX_from_Reader.Text, 9, 20), "Data 80 Bits")
                DispData2(Mid(TextBox_RX_from_Reader.Text, 29, 2), "Read Address")
            Case Else
                'Unknown Command for selected Device - 
                TextBox_SelectionStatus.Text = "Unknown Command for selected Device"
        End Select
    End Sub
    ''' <summary>
    ''' Each CheckLength value is 2 status bytes plus the data bytes its slices take. For example, 6
    ''' covers one 32-bit block (chars 9-16) and 10 covers two blocks (chars 9-24).
    ''' </summary>
    Private Sub DecodeHDXplus()
        Select Case pDeviceCommand
            Case ProtocolEngine.B128Command.HDXPlus_Select_Tag
                'Response of Select Tag is 4 Byte CRC, 8 Byte ID if OldReaderFormatBit is set in protocol-string
                'Response of Select Tag is only 8 Byte ID if OldReaderFormatBit is not set in protocol-string
                If CheckLength(12) Then
                    Exit Sub
                End If
                'Data Status 1 Brown Out
                If CLng(TextBox_Status1.Text) And 8 Then
                    TextBox_Data1.BackColor = Color.Tomato
                Else
                    TextBox_Data1.BackColor = SystemColors.Window
                End If
                DispData1(Mid(TextBox_RX_from_Reader.Text, 9, 4), "CRC")
                DispData2(Mid(TextBox_RX_from_Reader.Text, 13, 16), "ID")

            Case ProtocolEngine.B128Command.HDXPlus_Read_Block_32Bit, ProtocolEngine.B128Command.HDXPlush_Write_Transponder
                If CheckLength(6) Then
                    Exit Sub
                End If
                DispData1(Mid(TextBox_RX_from_Reader.Text, 9, 8), "Data 32 Bits")

            Case ProtocolEngine.B128Command.HDXplus_Read_Multiblock_32Bit, ProtocolEngine.B128Command.HDXplus_Write_Multiblock
                If CheckLength(10) Then
                    Exit Sub
                End If
                DispData1(Mid(TextBox_RX_from_Reader.Text, 9, 8), "Data First Block (32 Bits)")
                DispData2(Mid(TextBox_RX_from_Reader.Text, 17, 8), "Data Second Block (32 Bits)")

            Case ProtocolEngine.B128Command.HDXPlus_Get_Transponder_UID
                ' 8 minus the 2 status bytes leaves a 6-byte UID, shown as 12 hex chars.
                If CheckLength(8) Then
                    Exit Sub
                End If
                DispData1(Mid(TextBox_RX_from_Reader.Text, 9, 12), "UID")

            Case ProtocolEngine.B128Command.HDXPlush_End_of_Sequence, ProtocolEngine.B128Command.HDXPlush_Read_Config_Byte, _
                 ProtocolEngine.B128Command.HDXPLus_Write_Config_Byte, ProtocolEngine.B128Command.HDXPlus_Get_Transponder_PID, _
                 ProtocolEngine.B128Command.HDXPLUs_Set_Block_Lock, ProtocolEngine.B128Command.HDXplus_Initialize
                'All these commands have only the standard response of 2 Bytes - there is no special response

                'If commands below are executed correctly, the response is a simple 2 Byte response (first Byte = Status 1, second Byte = Status 2).
                'If there is no Transponder, the simple 2 Byte response (first Byte = Status 1, second Byte = Status 2) is used too.
                If CheckLength(2) Then
                    ' Nothing is displayed for these commands; after a passing length check, the
                    ' status boxes are the only result.
                    Exit Sub
                End If

            Case ProtocolEngine.B128Command.HXDPlush_Set_HT_Mode, ProtocolEngine.B128Command.HDXplush_Read_Multiblock_8Bit
                ' Two one-byte fields follow the status bytes, at chars 9-10 and 11-12.
                If CheckLength(4) Then
                    Exit Sub
                End If
                DispData1(Mid(TextBox_RX_from_Reader.Text, 9, 2), "Config Byte 1")
                DispData2(Mid(TextBox_RX_from_Reader.Text, 11, 2), "Config Byte 2")

            Case ProtocolEngine.B128Command.HDXPLus_Read_Page
                If CheckLength(12) Then
                    Exit Sub
                End If
                'Data Status 1 Brown Out
                If CLng(TextBox_Status1.Text) And 8 Then
                    TextBox_Data1.BackColor = Color.Tomato
                Else
                    TextBox_Data1.BackColor = SystemColors.Window
                End If
                DispData1(Mid(TextBox_RX_from_Reader.Text, 9, 4), "CRC")
                DispData2(Mid(TextBox_RX_from_Reader.Text, 13, 16), "ID")

            Case ProtocolEngine.B128Command.HDXPLUs_Trimm
                'Response of Trimm command is 1 Byte Trimm Value
                If CheckLength(3) Then
                    Exit Sub
                End If
                DispData1(Mid(TextBox_RX_from_Reader.Text, 9, 2), "Trimm Value")
            Case ProtocolEngine.B128Command.HDXplush_Read_Multipage
                'Response of Read_Multipage command is 80 Bit Data (10 Bytes)
                If CheckLength(12) Then
                    Exit Sub
                End If
                DispData1(Mid(TextBox_RX_from_Reader.Text, 9, 20), "Data 80 Bits")
            Case Else
                'Unknown Command for selected Device - 
                TextBox_SelectionStatus.Text = "Unknown Command for selected Device"
        End Select

    End Sub

    ''' <summary>
    ''' Every command in the first case must answer with 6 data bytes (CheckLength 8), shown as 12
    ''' hex chars, including the 8-bit index commands.
    ''' </summary>
    Private Sub DecodePaLFI()
        Select Case pDeviceCommand
            Case ProtocolEngine.B128Command.PaLFI_Select_Tag_48Bit_Data, _
                 ProtocolEngine.B128Command.PaLFI_Select_Tag_Index_8_Bit, _
                 ProtocolEngine.B128Command.PaLFI_Compare_48Bit_Data, _
                 ProtocolEngine.B128Command.PaLFI_Compare_Index_8Bit, _
                 ProtocolEngine.B128Command.PaLFI_Read_48Bit_Data, _
                 ProtocolEngine.B128Command.PaLFI_Write_48Bit_Data, _
                 ProtocolEngine.B128Command.PaLFI_Read_8Bit_Index, _
                 ProtocolEngine.B128Command.PaLFI_Write_8Bit_Index, _
                 ProtocolEngine.B128Command.PaLFI_LFI_OnOff
                If CheckLength(8) Then
                    Exit Sub
                End If
                DispData1(Mid(TextBox_RX_from_Reader.Text, 9, 12), "Data 48 Bits")
            Case ProtocolEngine.B128Command.PaLFI_Set_Delay_Times
                'Response of Read_Delay_Times command is 8 Bit Data (2 Bytes)
                If CheckLength(3) Then
                    Exit Sub
                End If
                DispData1(Mid(TextBox_RX_from_Reader.Text, 9, 2), "Data 8 Bits")

            Case ProtocolEngine.B128Command.PaLFI_Set_Button_On_Time
                'Response of HF_Logic is simple 2 Byte response (first Byte = Status 1, second Byte = Status 2).
                If CheckLength(2) Then
                    Exit Sub
                End If

            Case Else
                'Unknown Command for selected Device - 
                TextBox_SelectionStatus.Text = "Unknown Command for selected Device"

        End Select

    End Sub

    ''' <summary>
    ''' Status byte 1 is chars 5-6 and status byte 2 is chars 7-8; a pair CLng cannot read as hex
    ''' counts as 0. Returns False when status byte 1 is nonzero and not 08, which makes
    ''' DecodeResponse skip the data decoders; the descriptions are built either way. The raw-data
    ''' flags are set for every frame, so they never carry over from an earlier response.
    ''' </summary>
    Private Function DecodeStatusCodes() As Boolean
        Dim StatusByte1, StatusByte2 As Integer
        Dim ReturnValue As Boolean
        ReturnValue = True
        TextBox_Status1_Description.Text = ""
        TextBox_Status2_Description.Text = ""
        'Get Status Codes
        TextBox_Status1.Text = Mid(TextBox_RX_from_Reader.Text, 5, 2)
        Try
            StatusByte1 = CLng("&h" & TextBox_Status1.Text)
        Catch
            StatusByte1 = 0
        End Try
        If StatusByte1 Then
            If StatusByte1 = &H8 Then

                'Code update for Wrong Response String Format in small read field Fw version 3.45
            Else
                ReturnValue = False
            End If
        End If
        TextBox_Status2.Text = Mid(TextBox_RX_from_Reader.Text, 7, 2)
        Try
            StatusByte2 = CLng("&h" & TextBox_Status2.Text)
        Catch
            StatusByte2 = 0
        End Try


        'On Reader Response
        'intelligent, has a status byte - status byte1 Bit0 to Bit7 - Report macro Bits ******************************************************
        If StatusByte1 And 1 Then
            'Reader Firmware has a bit for Protocol Error on Host to Reader Receive
            'if, RXPE is set, write only status in Status bytes
            Status1Description("Host to Reader Protocol Error")
            ' With bit 1 set, only bits 2, 4 and 8 are described. For example, 05 gives 'Host to
            ' Reader Protocol Error; Unknown Device'.
            If StatusByte1 And 2 Then
                Status1Description("Unknown Command")
            End If
            If StatusByte1 And 4 Then
                Status1Description("Unknown Device")
            End If
            If StatusByte1 And 8 Then
                Status1Description("Parameter Error")
            End If
        Else
            'Reader Firmware has a bit for Protocol Error on Tag to Reader Receive
            'if, Status 1 contains a Status Response Message
            If StatusByte1 = &H80 Then
                Status1Description("Tag Status Message available")
            Else

                ' Exactly 80 means a tag status message. A value such as 84 falls through to these
                ' bit tests and gives only 'Tag to Reader Protocol Error', because bit 80 has no
                ' text here.
                If StatusByte1 And 2 Then
                    Status1Description("Wrong Startbyte detected")
                End If
                If StatusByte1 And 4 Then
                    Status1Description("Tag to Reader Protocol Error")
                End If
                If StatusByte1 And 8 Then
                    'show in data 1 box brown out
                    Status1Description("Data CRC Error")
                End If
                If StatusByte1 And 16 Then
                    Status1Description("Frame CRC (BCC) Error")
                End If
                If StatusByte1 And 32 Then
                    Status1Description("No Startbyte detected")
                End If
            End If
        End If

        'ISO format / TTF format (format used in the application)
        'intelligent, has a status byte - status byte2 Bit0 to Bit7 - RF-Status ******************************************************
        If StatusByte2 And &H80 Then
            ' Bit 80 marks a raw data response whatever the low bits hold, so a value such as 81
            ' never reaches the RF status table.
            pRawDataResponse = True
            pLowBitFreqResponse = False
            Status2Description("Raw Data Response")
            If StatusByte2 And &H10 Then
                pLowBitFreqResponse = True
                ' With bit 10 also set (for example, 90), the text just written is cleared and
                ' replaced by the combined description.
                TextBox_Status2_Description.Text = ""
                Status2Description("Low Bit Freq. + Raw Data Response")
            End If
        Else
            pRawDataResponse = False
            pLowBitFreqResponse = False
            'Analyse RF-Status
            Select Case StatusByte2
                Case 0
                    Status2Description("No Error")

                Case 1
                    Status2Description("Read locked page")
                Case 2
                    Status2Description("Page not available")

                    'Status 2 for tagwrite, on tags which can only decrement
                Case 17
                    Status2Description("Page is locked")
                Case 18
                    Status2Description("Page not available")
                Case 19
                    Status2Description("Programming not successful")
                Case 20
                    Status2Description("Prog. not successful (Fieldstrength to low)")

                    'Status 2 for lock command
                Case 33
                    Status2Description("Page is locked")
                Case 34
                    Status2Description("Page not available")
                Case 35
                    Status2Description("Locking not successful (unreliable)")
                Case 36
                    Status2Description("Locking not succesful (Fieldstrength to low)")

                Case Else
                    Status2Description("Unknown or RFU")
            End Select
        End If
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Returns True on a mismatch, not on success, and then also sets pRXError and the status text.
    ''' The payload count is the text length halved minus 3 (start, length and BCC bytes), and it
    ''' must equal both the expected count and the frame's own length byte. For example, a 30-char
    ''' frame gives 30/2-3 = 12, which passes CheckLength(12) only if chars 3-4 are '0C'.
    ''' </summary>
    Private Function CheckLength(ByVal Length As Integer) As Boolean
        'Check if length of response is correct
        pResponseLength = Len(TextBox_RX_from_Reader.Text) / 2 - 3
        If Length <> pResponseLength Or pResponseLength <> CLng("&h" & Mid(TextBox_RX_from_Reader.Text, 3, 2)) Then
            TextBox_SelectionStatus.Text = "Response length error"
            pRXError = True
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Makes the box and its label visible again after DecodeResponse hid them, so only fields that
    ''' a decoder fills appear.
    ''' </summary>
    Private Sub DispData1(ByVal Data As String, ByVal Help As String)
        Help_Data1.Visible = True
        Help_Data1.Text = Help
        TextBox_Data1.Visible = True
        TextBox_Data1.Text = Data
    End Sub

    ''' <summary>
    ''' Same pattern for the second box, which holds the later field of a two-field layout.
    ''' </summary>
    Private Sub DispData2(ByVal Data As String, ByVal Help As String)
        Help_Data2.Visible = True
        Help_Data2.Text = Help
        TextBox_Data2.Visible = True
        TextBox_Data2.Text = Data
    End Sub

    ''' <summary>
    ''' Same pattern for the third box and its label.
    ''' </summary>
    Private Sub DispData3(ByVal Data As String, ByVal Help As String)
        Help_Data3.Visible = True
        Help_Data3.Text = Help
        TextBox_Data3.Visible = True
        TextBox_Data3.Text = Data
    End Sub

    ''' <summary>
    ''' Joins descriptions with '; ' so that several bits of one status byte show together.
    ''' DecodeStatusCodes clears the box first; otherwise text from earlier frames would pile up.
    ''' </summary>
    Private Sub Status1Description(ByVal Description As String)
        If Len(TextBox_Status1_Description.Text) = 0 Then
            TextBox_Status1_Description.Text = Description
        Else
            TextBox_Status1_Description.Text = TextBox_Status1_Description.Text & "; " & Description
        End If
    End Sub
    ''' <summary>
    ''' Same joining for status byte 2, where the low-bit-frequency case clears the box to replace
    ''' its text rather than extend it.
    ''' </summary>
    Private Sub Status2Description(ByVal Description As String)
        If Len(TextBox_Status2_Description.Text) = 0 Then
            TextBox_Status2_Description.Text = Description
        Else
            TextBox_Status2_Description.Text = TextBox_Status2_Description.Text & "; " & Description
        End If
    End Sub

End Class
