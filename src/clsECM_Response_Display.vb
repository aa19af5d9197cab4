''' <summary>
''' Decodes hex-text frames exchanged with a reader and shows their fields on a form, with two hex
''' characters per byte: start byte "01", a length byte, the payload, and a closing BCC byte.
''' Setting RequestString parses an outgoing frame and keeps its device code and command. Setting
''' ResponseString then checks the reply's start byte, BCC and status bytes and uses those kept
''' values to choose which data fields to show and how long the reply must be. The request must
''' therefore be set before its response, or the reply is decoded against the previous request. The
''' shared pRXError flag gathers every failed check for one response and finally colours the
''' received-frame box.
''' </summary>
Public Class clsECM_Response_Display
    Private pDeviceCode As Integer
    Private pDeviceCommand As Integer
    Private pResponseLength As Integer
    ''' <summary>
    ''' Cleared at the start of each DecodeResponse and set by the start-byte, BCC or length checks;
    ''' it is never cleared in between, so one failure marks the whole frame.
    ''' </summary>
    Private pRXError As Boolean
    Private pRawDataRequested As Boolean
    ''' <summary>
    ''' Rewritten from Status2 on every DecodeStatusCodes call, together with pLowBitFreqResponse.
    ''' </summary>
    Private pRawDataResponse As Boolean
    Private pLowBitFreqResponse As Boolean

    ''' <summary>
    ''' Setting this decodes the reply at once and updates the form; there is no getter.
    ''' </summary>
    Public WriteOnly Property ResponseString() As String
        Set(ByVal value As String)
            DecodeResponse(value)
        End Set
    End Property
    Public WriteOnly Property RequestString() As String
        Set(ByVal value As String)
            DecodeRequest(value)
        End Set
    End Property

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Runs only if the frame passes every nested check. Any other frame leaves the device code,
    ''' command and raw-data flag from the last accepted request, and shows no error.
    ''' </summary>
    Private Sub DecodeRequest(ByVal TXString As String)
        If Len(TXString) > 8 Then
            If CheckBCC(TXString) Then
                If Mid$(TXString, 1, 2) = "01" Then
                    ' The length byte counts payload bytes without the start, length and BCC
                    ' bytes, so the text must be 6 characters longer than twice that count. For
                    ' example, "01", "03", three payload bytes and a BCC make 12 characters, and
                    ' 3*2 = 12-6.
                    If CLng("&h" & Mid$(TXString, 3, 2)) * 2 = Len(TXString) - 6 Then
                        If Mid$(TXString, 5, 2) = "80" Or Mid$(TXString, 5, 2) = "81" Or Mid$(TXString, 5, 2) = "82" Then
                            ' Bit 7 of the device byte must be clear. The low six bits give the
                            ' device code and bit 6 asks for raw data, so 0x41 gives device 1 with
                            ' raw data requested, while 0xC1 is ignored.
                            If (CLng("&h" & Mid$(TXString, 7, 2)) And &H80) = 0 Then
                                pDeviceCode = CInt(CLng("&h" & Mid$(TXString, 7, 2)) And &H3F)
                                TextBox_Selected_Device.Text = Hex(pDeviceCode).PadLeft(2, "0"c)
                                If CLng("&h" & Mid$(TXString, 7, 2)) And &H40 Then
                                    pRawDataRequested = True
                                Else
                                    pRawDataRequested = False
                                End If
                                ' The next byte is the device command that the Decode* selects
                                ' branch on.
                                pDeviceCommand = CInt(CLng("&h" & Mid$(TXString, 9, 2)))
                                TextBox_Selected_Command.Text = Hex(pDeviceCommand).PadLeft(2, "0"c)
                            End If
                        End If
                    End If
                End If
            End If
        End If


    End Sub
    ''' <summary>
    ''' XORs every byte from the length byte up to the byte before the BCC, then compares the result
    ''' with the last byte as a number.
    ''' </summary>
    Private Function CheckBCC(ByVal ProtocolString As String) As Boolean
        Dim Result As Integer = 0
        Dim BCC As Integer
        For I = 3 To Len(ProtocolString) - 2 Step 2
            Result = Result Xor HexToByte(Mid$(ProtocolString, I, 2))
        Next I
        BCC = CLng("&h" & Mid$(ProtocolString, Len(ProtocolString) - 1, 2))

        If BCC = Result Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Hides all data fields first, so only the fields the chosen decoder fills are visible
    ''' afterwards.
    ''' </summary>
    Private Sub DecodeResponse(ByVal RXString As String)
        TextBox_Data1.Visible = False
        Help_Data1.Visible = False
        TextBox_Data2.Visible = False
        Help_Data2.Visible = False
        TextBox_Data3.Visible = False
        Help_Data3.Visible = False
        TextBox_SelectionStatus.Text = ""

        TextBox_RX_from_Reader.Text = RXString


        pRXError = False

        If Mid$(TextBox_RX_from_Reader.Text, 1, 2) = "01" Then
            Indicator_Startbyte.Text = "Start Byte Ok"
            Indicator_Startbyte.BackColor = Color.LightGreen
        Else
            Indicator_Startbyte.Text = "Start Byte Error"
            Indicator_Startbyte.BackColor = Color.Tomato
            pRXError = True
        End If

        If pRXError = False Then
            ' A BCC mismatch marks the frame as bad, but decoding still goes on, so fields are
            ' still shown.
            CheckRXBCC()
            ' Data is decoded only when Status1 is zero. The raw-data branches follow Status2 of
            ' this reply, not the raw bit of the request.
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
                    ' The device code comes from the last accepted request. Code 17 is decoded
                    ' like 1, and code 3 like 4.
                    Select Case pDeviceCode
                        Case 0 'RO
                            DecodeRO()
                        Case 1 'RW
                            DecodeRW()
                        Case 17 'RWMPTHitag1
                            DecodeRW()
                        Case 2 'MPT
                            DecodeMPT()
                        Case 3 'HDX
                            DecodeHDXplus()
                        Case 4 'HDXplus
                            DecodeHDXplus()
                        Case 7 'PaLFI
                            DecodePaLFI()
                        Case Else
                            TextBox_SelectionStatus.Text = "Unknown Device Code"
                    End Select
                End If
            Else
                ' A reply to a failed command must hold only the two status bytes, so its expected
                ' length is 2.
                CheckLength(2)
            End If

        End If

        If pRXError Then
            TextBox_RX_from_Reader.BackColor = Color.Tomato
        Else
            TextBox_RX_from_Reader.BackColor = Color.LightGreen
        End If

    End Sub
    ''' <summary>
    ''' Uses the same XOR as CheckBCC, but compares text: characters 3 and 4 of DecToHex's result
    ''' against the frame's last two characters.
    ''' </summary>
    Private Sub CheckRXBCC()
        Dim Result As Integer = 0
        For I = 3 To Len(TextBox_RX_from_Reader.Text) - 2 Step 2
            Result = Result Xor HexToByte(Mid$(TextBox_RX_from_Reader.Text, I, 2))
        Next I
        If Mid$(DecToHex(Result), 3, 2) <> Mid$(TextBox_RX_from_Reader.Text, Len(TextBox_RX_from_Reader.Text) - 1, 2) Then
            Indicator_BCC.Text = "BCC Error"
            Indicator_BCC.BackColor = Color.Tomato
            pRXError = True
            Exit Sub
        End If
        Indicator_BCC.Text = "BCC Ok"
        Indicator_BCC.BackColor = Color.LightGreen
    End Sub
    Private Sub DecodeRAW()
        ' Data starts at character 9, after the start, length and two status bytes. Len-10 drops
        ' those 8 characters and the 2-character BCC, so a 20-character frame gives 10 characters
        ' (5 bytes).
        DispData1(Mid$(TextBox_RX_from_Reader.Text, 9, Len(TextBox_RX_from_Reader.Text) - 10), "Raw Data (LSB...MSB)")
    End Sub
    Private Sub DecodeLowBitFreq_RAW()
        ' The first three data bytes (six hex characters) are read as one number, which is passed
        ' on as its decimal text.
        DispData1(CLng("&h" & Mid$(TextBox_RX_from_Reader.Text, 9, 6)), "Low Bit Frequency")
        ' Raw data follows at character 15. Len-16 removes the 14 leading characters and the BCC,
        ' and the value is clamped at 0 because Mid rejects a negative length; a frame with no raw
        ' bytes then shows an empty field.
        DispData2(Mid$(TextBox_RX_from_Reader.Text, 15, Math.Max(Len(TextBox_RX_from_Reader.Text) - 16, 0)), "Raw Data (LSB...MSB)")
    End Sub
    ''' <summary>
    ''' Each decoder first checks the length byte against the count its command expects. CheckLength
    ''' returns True on error, and decoding stops there. Here 12 is 2 status bytes, plus 2 CRC bytes
    ''' (4 characters), plus 8 ID bytes (16 characters).
    ''' </summary>
    Private Sub DecodeRO()
        Select Case pDeviceCommand
            Case 0 'Inventory
                If CheckLength(12) Then Exit Sub
                If CLng(TextBox_Status1.Text) And &H8 Then TextBox_Data1.BackColor = Color.Tomato Else TextBox_Data1.BackColor = SystemColors.Window
                DispData1(Mid$(TextBox_RX_from_Reader.Text, 9, 4), "CRC")
                DispData2(Mid$(TextBox_RX_from_Reader.Text, 13, 16), "ID")
            Case Else
                TextBox_SelectionStatus.Text = "Unknown Command for selected Device"
        End Select
    End Sub
    Private Sub DecodeRW()
        Select Case pDeviceCommand
            Case 0, 21
                If CheckLength(12) Then Exit Sub
                If CLng(TextBox_Status1.Text) And &H8 Then TextBox_Data1.BackColor = Color.Tomato Else TextBox_Data1.BackColor = SystemColors.Window
                DispData1(Mid$(TextBox_RX_from_Reader.Text, 9, 4), "CRC")
                DispData2(Mid$(TextBox_RX_from_Reader.Text, 13, 16), "ID")
            Case 17
                If CheckLength(12) Then Exit Sub
                DispData1(Mid$(TextBox_RX_from_Reader.Text, 9, 20), "Data 80 Bits")
            Case Else
                TextBox_SelectionStatus.Text = "Unknown Command for selected Device"
        End Select
    End Sub
    Private Sub DecodeMPT()
        Select Case pDeviceCommand
            Case 0, 1, 17, 21, 32
                ' 13 is 2 status bytes, plus 10 data bytes (20 characters), plus one address byte.
                If CheckLength(13) Then Exit Sub
                DispData1(Mid$(TextBox_RX_from_Reader.Text, 9, 20), "Data 80 Bits")
                DispData2(Mid$(TextBox_RX_from_Reader.Text, 29, 2), "Read Address")
            Case Else
                TextBox_SelectionStatus.Text = "Unknown Command for selected Device"
        End Select
    End Sub
    ''' <summary>
    ''' Each expected length is 2 status bytes plus the data shown: 6 for one 4-byte block, 10 for
    ''' two blocks, 8 for a 6-byte UID, 4 for two config bytes and 3 for one byte.
    ''' </summary>
    Private Sub DecodeHDXplus()
        Select Case pDeviceCommand
            Case 0 'Inventory
                If CheckLength(12) Then Exit Sub
                If CLng(TextBox_Status1.Text) And &H8 Then TextBox_Data1.BackColor = Color.Tomato Else TextBox_Data1.BackColor = SystemColors.Window
                DispData1(Mid$(TextBox_RX_from_Reader.Text, 9, 4), "CRC")
                DispData2(Mid$(TextBox_RX_from_Reader.Text, 13, 16), "ID")
            Case 1, 2 'Read Data Block
                If CheckLength(6) Then Exit Sub
                DispData1(Mid$(TextBox_RX_from_Reader.Text, 9, 8), "Data 32 Bits")
            Case 3, 4 'Page Read Both Blocks
                If CheckLength(10) Then Exit Sub
                DispData1(Mid$(TextBox_RX_from_Reader.Text, 9, 8), "Data First Block (32 Bits)")
                DispData2(Mid$(TextBox_RX_from_Reader.Text, 17, 8), "Data Second Block (32 Bits)")
            Case 5 'Page Read UID
                If CheckLength(8) Then Exit Sub
                DispData1(Mid$(TextBox_RX_from_Reader.Text, 9, 12), "UID")
            Case 6, 22
                If CheckLength(4) Then Exit Sub
                DispData1(Mid$(TextBox_RX_from_Reader.Text, 9, 2), "Config Byte 1")
                DispData2(Mid$(TextBox_RX_from_Reader.Text, 11, 2), "Config Byte 2")
            Case 25
                If CheckLength(3) Then Exit Sub
                DispData1(Mid$(TextBox_RX_from_Reader.Text, 9, 2), "Trimm Value")
            Case 23
                If CheckLength(12) Then Exit Sub
                If CLng(TextBox_Status1.Text) And &H8 Then TextBox_Data1.BackColor = Color.Tomato Else TextBox_Data1.BackColor = SystemColors.Window
                DispData1(Mid$(TextBox_RX_from_Reader.Text, 9, 4), "CRC")
                DispData2(Mid$(TextBox_RX_from_Reader.Text, 13, 16), "ID")
            Case 24
                If CheckLength(12) Then Exit Sub
                DispData1(Mid$(TextBox_RX_from_Reader.Text, 9, 20), "Data 80 Bits")
            ' Replies to these commands carry only the status bytes, so only the length is
            ' checked.
            Case 17, 18, 19, 20, 32, 34
                If CheckLength(2) Then Exit Sub
            Case Else
                TextBox_SelectionStatus.Text = "Unknown Command for selected Device"
        End Select
    End Sub
    Private Sub DecodePaLFI()
        Select Case pDeviceCommand
            Case 0
            Case Else
                TextBox_SelectionStatus.Text = "Unknown Command for selected Device"
        End Select
    End Sub
    ''' <summary>
    ''' Fills both status boxes and their descriptions, and sets the raw-data flags. It returns True
    ''' only when Status1 is zero; Status2 never affects the result. A status pair that can't be
    ''' parsed as hex, such as one cut short, counts as 0.
    ''' </summary>
    Private Function DecodeStatusCodes() As Boolean
        Dim CmdOk As Boolean = True
        TextBox_Status1_Description.Text = ""
        TextBox_Status2_Description.Text = ""
        TextBox_Status1.Text = Mid$(TextBox_RX_from_Reader.Text, 5, 2)
        Dim Status1 As Integer
        Dim Status2 As Integer
        Try
            Status1 = CLng("&h" & TextBox_Status1.Text)
        Catch
            Status1 = 0
        End Try
        If Status1 Then CmdOk = False
        TextBox_Status2.Text = Mid$(TextBox_RX_from_Reader.Text, 7, 2)
        Try
            Status2 = CLng("&h" & TextBox_Status2.Text)
        Catch
            Status2 = 0
        End Try

        ' Bit 0 of Status1 decides what bits 1 to 3 mean: host-to-reader errors when it is set,
        ' and reader or tag errors otherwise. Bits 4 and 5 are described only in the second case.
        If Status1 And &H1 Then
            Status1Description("Host to Reader Protocol Error")
            If Status1 And &H2 Then Status1Description("Unknown Command")
            If Status1 And &H4 Then Status1Description("Unknown Device")
            If Status1 And &H8 Then Status1Description("Parameter Error")
        Else
            ' This is an exact compare, so 0x80 combined with any other bit gets no tag-message
            ' description.
            If Status1 = &H80 Then Status1Description("Tag Status Message available")
            If Status1 And &H2 Then Status1Description("Wrong Startbyte detected")
            If Status1 And &H4 Then Status1Description("Tag to Reader Protocol Error")
            If Status1 And &H8 Then Status1Description("Data CRC Error")
            If Status1 And &H10 Then Status1Description("Frame CRC (BCC) Error")
            If Status1 And &H20 Then Status1Description("No Startbyte detected")
        End If

        ' A Status2 of 0x80 or more marks a raw-data reply, and bit 0x10 adds low bit frequency.
        ' So 0x90 sets both flags and 0x80 sets only raw. Both flags are reset here so that a
        ' previous reply's flags don't carry over.
        If Status2 >= &H80 Then
            pRawDataResponse = True
            pLowBitFreqResponse = False
            Status2Description("Raw Data Response")
            If Status2 And &H10 Then
                pLowBitFreqResponse = True
                Status2Description("Low Bit Freq. + Raw Data Response")
            End If
        Else
            pRawDataResponse = False
            pLowBitFreqResponse = False
            ' Values below 0x80 are whole codes, not bit sets.
            Select Case Status2
                Case 0
                    Status2Description("No Error")
                Case 1
                    Status2Description("Read locked page")
                Case 2
                    Status2Description("Page not available")
                Case 17
                    Status2Description("Page is locked")
                Case 18
                    Status2Description("Page not available")
                Case 19
                    Status2Description("Programming not successful")
                Case 20
                    Status2Description("Prog. not successful (Fieldstrength to low)")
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

        If CmdOk Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Returns True on error. The frame's byte count, minus the start, length and BCC bytes, must
    ''' equal both the expected Length and the length byte. A 30-character frame gives 15-3 = 12, so
    ''' it passes for Length 12 only if the length byte is "0C".
    ''' </summary>
    Private Function CheckLength(ByVal Length As Integer) As Boolean
        ' Len/2 is a floating-point value, and it is rounded when stored in the Integer field.
        pResponseLength = Len(TextBox_RX_from_Reader.Text) / 2 - 3

        If Length <> pResponseLength Or pResponseLength <> CLng("&h" & Mid$(TextBox_RX_from_Reader.Text, 3, 2)) Then
            TextBox_SelectionStatus.Text = "Response length error"
            Indicator_LengthByte.Text = "Length Byte Error"
            Indicator_LengthByte.BackColor = Color.Tomato
            pRXError = True
            Return True
        End If
        Indicator_LengthByte.Text = "Length Byte Ok"
        Indicator_LengthByte.BackColor = Color.LightGreen
        Return False
    End Function
    Private Sub DispData1(ByVal Data As String, ByVal Help As String)
        Help_Data1.Visible = True
        Help_Data1.Text = Help
        TextBox_Data1.Visible = True
        TextBox_Data1.Text = Data
    End Sub
    Private Sub DispData2(ByVal Data As String, ByVal Help As String)
        Help_Data2.Visible = True
        Help_Data2.Text = Help
        TextBox_Data2.Visible = True
        TextBox_Data2.Text = Data
    End Sub
    Private Sub DispData3(ByVal Data As String, ByVal Help As String)
        Help_Data3.Visible = True
        Help_Data3.Text = Help
        TextBox_Data3.Visible = True
        TextBox_Data3.Text = Data
    End Sub
    ''' <summary>
    ''' Descriptions build up with "; " between them during one decode, and DecodeStatusCodes
    ''' empties both boxes before adding any.
    ''' </summary>
    Private Sub Status1Description(ByVal Description As String)
        If (Len(TextBox_Status1_Description.Text) = 0) Then
            TextBox_Status1_Description.Text = Description

        Else
            TextBox_Status1_Description.Text = TextBox_Status1_Description.Text & "; " & Description
        End If

    End Sub
    Private Sub Status2Description(ByVal Description As String)
        If (Len(TextBox_Status2_Description.Text) = 0) Then
            TextBox_Status2_Description.Text = Description

        Else
            TextBox_Status2_Description.Text = TextBox_Status2_Description.Text & "; " & Description
        End If
    End Sub
End Class
