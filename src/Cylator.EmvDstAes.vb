' Drives three serial test panels on the form. The EMV reader panel sends a hex command once or in
' a loop and compares each reply against a reference. XON/XOFF buttons serve two other panels. The
' DST AES panel turns bank, page and data fields into a transponder downlink and a reader command.
' Replies are read as a 0x01 start byte, a length byte, that many payload bytes and one trailing
' byte, and are shown as uppercase hex. In the DST AES panel, choosing a command sets up the
' parameter fields, and Update_DSTAES_Fields validates them, encodes the downlink and stores the
' reader command in TB_DSTAES_Reader_Cmd. Send parses that box back into bytes, so what goes out
' is whatever the box last held. The EMV loop relies on DoEvents and the shared Continuous_active
' flag so that a second click can stop it.
Partial Public Class Cylator
    Inherits System.Windows.Forms.Form

    'global variables Form 1
    Public Const General_Read As String = "General Read"
    ''' <summary>
    ''' These strings are compared with CB_DSTAES_Command.Text in the selection handler and in
    ''' Update_DSTAES_Fields, so they must equal the combo items exactly.
    ''' </summary>
    Public Const General_Program As String = "General Program"
    Public Const General_Lock As String = "General Lock"


#Region "EMV Reader"

    ''' <summary>
    ''' Acts as a Start/Stop toggle. While a continuous run is active, a click only clears
    ''' Continuous_active and returns. The invocation still looping below sees the flag at its next
    ''' check, because DoEvents inside that loop lets this second click be processed.
    ''' </summary>
    Private Sub Button_EMV_Reader_Send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_EMV_Reader_Send.Click
        Dim CommandBytes(100) As Byte
        Dim ResponseBytes(100) As Byte
        Dim ResponseString As String = ""
        Dim ResponseChar As Integer
        Dim ReaderChar As Integer
        Dim LB, LC As Integer
        Dim STime As DateTime

        LB = 0
        LC = 0

        If Continuous_active = True Then
            Button_EMV_Reader_Send.Text = "Start"
            Continuous_active = False
            Exit Sub
        Else
            TB_EMV_Reader_RX.Clear()
            TB_EMV_Reader_RX_Reference.BackColor = Color.White
            TB_EMV_LoopCount.Clear()
            TB_EMV_ErrorCount.Clear()

            ' The roughly 100 ms DoEvents wait lets the cleared boxes and the reset colour repaint
            ' before the serial call blocks the UI thread.
            STime = Now.AddMilliseconds(100)
            Do While Now.Ticks <= STime.Ticks
                System.Windows.Forms.Application.DoEvents()
            Loop

            'construct reader command
            Dim EMV_Command As String = TB_EMV_Reader_Command.Text
            ' Pairs of hex characters become bytes, e.g. "0102083238" gives 01 02 08 32 38 in
            ' CommandBytes(0..4). A trailing odd character is ignored because the loop stops at
            ' Len - 2, and bytes past the command stay zero.
            For ReaderChar = 0 To Len(EMV_Command) - 2 Step 2
                CommandBytes((ReaderChar / 2)) = CLng("&H" & Mid(EMV_Command, ReaderChar + 1, 2))
            Next


            'Start looping
            If Me.CB_EMV_Reader_Continuous.Checked = True Then
                Me.CB_EMV_Reader_Continuous.Focus()
                Continuous_active = True
                Button_EMV_Reader_Send.Text = "Stop"
            Else
                Continuous_active = False
            End If


            ' Runs at least once. LB counts passes and LC counts replies whose text differs from
            ' the reference.
            Do
                LB = LB + 1
                TB_EMV_LoopCount.Text = LB
                TB_EMV_ErrorCount.Text = LC
                TB_EMV_Reader_RX.Clear()

                ' A failed exchange puts the text "RX error" in the box instead of hex, and that
                ' text then takes part in the reference comparison below.
                If SerialUtil.Send_Receive_Bin_COM(CommandBytes, 30, 100, ResponseBytes) = False Then
                    TB_EMV_Reader_RX.Text += "RX error"
                Else
                    If ResponseBytes(0) = &H1 Then
                        ResponseString = ""
                        ' The length byte at index 1 decides how many bytes are read. Indexes 0 to
                        ' length+2 cover the start byte, the length byte, the payload and one
                        ' trailing byte, e.g. 01 02 AA BB CC becomes "0102AABBCC".
                        For ResponseChar = 0 To (ResponseBytes(1) + 2) Step 1

                            ResponseString += Convert.ToString(ResponseBytes(ResponseChar), 16).PadLeft(2, "0").ToUpper
                        Next
                        TB_EMV_Reader_RX.Text += ResponseString
                        ' CheckBCC receives the full hex string, including the trailing byte.
                        CheckBCC(ResponseString)
                    Else
                        TB_EMV_Reader_RX.Text += "Startbyte (0x01) not detected"
                    End If
                End If

                System.Windows.Forms.Application.DoEvents()

                ' With the reference option on, the first reply (or its error text) becomes the
                ' reference. The first pass therefore always matches, and later passes are
                ' compared to it.
                If LB = 1 Then
                    If Me.CheckBox_EMV_FirstResponseReference.Checked = True Then
                        Me.TB_EMV_Reader_RX_Reference.Text = Me.TB_EMV_Reader_RX.Text
                    End If
                End If

                ' Error texts count here too: "RX error" or the missing-start-byte text differs
                ' from a hex reference and raises LC.
                If TB_EMV_Reader_RX.Text = TB_EMV_Reader_RX_Reference.Text Then
                    TB_EMV_Reader_RX_Reference.BackColor = Color.LightGreen
                Else
                    TB_EMV_Reader_RX_Reference.BackColor = Color.Tomato
                    LC = LC + 1
                    TB_EMV_ErrorCount.Text = LC
                End If

                ' Stop-on-error ends the loop after the current pass. The loop condition is only
                ' tested at the bottom, so a single send also passes through here.
                If Me.CB_EMV_Reader_StopOnError.Checked = True Then
                    If LC > 0 Then
                        Continuous_active = False
                    End If
                End If

            Loop While Continuous_active = True
            Button_EMV_Reader_Send.Text = "Start"
        End If


    End Sub

    ''' <summary>
    ''' Each preset has the layout the reply parser expects: 0x01, a length byte, that many payload
    ''' bytes and one trailing byte, e.g. 01 04 then 80 03 01 03 then 85. "User defined" empties the
    ''' box so a command can be typed.
    ''' </summary>
    Private Sub ComboBox_EMV_SelectCommand_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_EMV_SelectCommand.SelectedIndexChanged

        Select Case ComboBox_EMV_SelectCommand.SelectedItem
            Case "User defined"
                TB_EMV_Reader_Command.Text = ""

            Case "Charge only read"
                TB_EMV_Reader_Command.Text = "0102083238"

            Case "HDX+ read page 3"
                TB_EMV_Reader_Command.Text = "01048003010385"
        End Select

    End Sub

#End Region

#Region "Special COM / Control"
    ''' <summary>
    ''' Sends the single XON control byte 0x11 and passes the reply through the same parsing and
    ''' protocol-tab decoding as a normal MR panel transmission.
    ''' </summary>
    Private Sub Button_Xon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Xon.Click
        Dim CommandBytes(100) As Byte
        Dim ResponseBytes(100) As Byte
        Dim ResponseString As String
        Dim ResponseChar As Integer
        Dim ByteLength As Integer

        ByteLength = 1 'Better use hex / bytes instead of ASCII due to possible cross conversion

        CommandBytes(0) = &H11

        If SerialUtil.Send_Receive_Bin_COM_Script(CommandBytes, ByteLength, 500, ResponseBytes) = False Then
            TB_MR_RX_Data.Text = "RX error"
        Else
            If ResponseBytes(0) = &H1 Then
                ResponseString = ""
                For ResponseChar = 0 To (ResponseBytes(1) + 2) Step 1

                    ResponseString += Convert.ToString(ResponseBytes(ResponseChar), 16).PadLeft(2, "0").ToUpper
                Next
                TB_MR_RX_Data.Text = ResponseString
                CheckBCC(TB_MR_RX_Data.Text)
            Else
                TB_MR_RX_Data.Text = "Startbyte (0x01) not detected"
            End If
        End If

        ' The RX tab and the decoder for the selected protocol receive the reply text, or the
        ' error text when no valid reply arrived.
        TB_Tab_RX_RX.Text = TB_MR_RX_Data.Text
        'Fill and decode protocol tabs
        Select Case SelectedProtocol
            Case ProtocolType.LegacyMR
                Decode_RX()
            Case ProtocolType.BitSequence
                ClsECM_Response_Display_short1.ResponseString = TB_MR_RX_Data.Text
            Case ProtocolType.EasyCodeMode
                ClsECM_Response_Display_short1.RequestString = TB_MR_TX_Data.Text
                ClsECM_Response_Display_short1.ResponseString = TB_MR_RX_Data.Text
            Case ProtocolType.SetupMode
                ' Strips the first four hex characters (start and length bytes) and the last two
                ' (trailing byte), e.g. "0103AABBCCDD" gives Mid(..., 5, 6) = "AABBCC".
                Setup_Mode1.ReturnValues = Mid(TB_MR_RX_Data.Text, 5, Len(TB_MR_RX_Data.Text) - 6)
        End Select

    End Sub

    ''' <summary>
    ''' Same path as Button_Xon_Click, but sends the XOFF control byte 0x13.
    ''' </summary>
    Private Sub Button_Xoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Xoff.Click
        Dim CommandBytes(100) As Byte
        Dim ResponseBytes(100) As Byte
        Dim ResponseString As String
        Dim ResponseChar As Integer
        Dim ByteLength As Integer

        ByteLength = 1 'Better use hex / bytes instead of ASCII due to possible cross conversion

        CommandBytes(0) = &H13

        If SerialUtil.Send_Receive_Bin_COM_Script(CommandBytes, ByteLength, 500, ResponseBytes) = False Then
            TB_MR_RX_Data.Text = "RX error"
        Else
            If ResponseBytes(0) = &H1 Then
                ResponseString = ""
                For ResponseChar = 0 To (ResponseBytes(1) + 2) Step 1

                    ResponseString += Convert.ToString(ResponseBytes(ResponseChar), 16).PadLeft(2, "0").ToUpper
                Next
                TB_MR_RX_Data.Text = ResponseString
                CheckBCC(TB_MR_RX_Data.Text)
            Else
                TB_MR_RX_Data.Text = "Startbyte (0x01) not detected"
            End If
        End If

        TB_Tab_RX_RX.Text = TB_MR_RX_Data.Text
        'Fill and decode protocol tabs
        Select Case SelectedProtocol
            Case ProtocolType.LegacyMR
                Decode_RX()
            Case ProtocolType.BitSequence
                ClsECM_Response_Display_short1.ResponseString = TB_MR_RX_Data.Text
            Case ProtocolType.EasyCodeMode
                ClsECM_Response_Display_short1.RequestString = TB_MR_TX_Data.Text
                ClsECM_Response_Display_short1.ResponseString = TB_MR_RX_Data.Text
            Case ProtocolType.SetupMode
                Setup_Mode1.ReturnValues = Mid(TB_MR_RX_Data.Text, 5, Len(TB_MR_RX_Data.Text) - 6)
        End Select
    End Sub

    ''' <summary>
    ''' Reader panel variant: only whether the exchange succeeded is logged, and the reply bytes are
    ''' not examined. Each log line is appended and the box is scrolled to its end.
    ''' </summary>
    Private Sub Button_Reader_Xon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Reader_Xon.Click
        Dim CommandBytes(100) As Byte
        Dim ResponseBytes(100) As Byte
        Dim ByteLength As Integer

        ByteLength = 1 'Better use hex / bytes instead of ASCII due to possible cross conversion

        CommandBytes(0) = &H11

        If SerialUtil.Send_Receive_Bin_COM_Script(CommandBytes, ByteLength, 100, ResponseBytes) = False Then
            TB_Reader_RX.Text += "RX error" & vbCrLf
            TB_Reader_RX.SelectionStart = Len(TB_Reader_RX.Text)
            TB_Reader_RX.ScrollToCaret()
        Else
            TB_Reader_RX.Text += "Xon send" & vbCrLf
            TB_Reader_RX.SelectionStart = Len(TB_Reader_RX.Text)
            TB_Reader_RX.ScrollToCaret()
        End If

    End Sub

    ''' <summary>
    ''' Reader panel XOFF (0x13), logged the same way as Button_Reader_Xon_Click.
    ''' </summary>
    Private Sub Button_Reader_Xoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Reader_Xoff.Click
        Dim CommandBytes(100) As Byte
        Dim ResponseBytes(100) As Byte
        Dim ByteLength As Integer

        ByteLength = 1 'Better use hex / bytes instead of ASCII due to possible cross conversion

        CommandBytes(0) = &H13

        If SerialUtil.Send_Receive_Bin_COM_Script(CommandBytes, ByteLength, 100, ResponseBytes) = False Then
            TB_Reader_RX.Text += "RX error" & vbCrLf
            TB_Reader_RX.SelectionStart = Len(TB_Reader_RX.Text)
            TB_Reader_RX.ScrollToCaret()
        Else
            TB_Reader_RX.Text += "Xoff send" & vbCrLf
            TB_Reader_RX.SelectionStart = Len(TB_Reader_RX.Text)
            TB_Reader_RX.ScrollToCaret()
        End If
    End Sub


#End Region

    ''' <summary>
    ''' Every parameter field and the CRC box are hidden first so fields from the previous command
    ''' do not linger. The fields the chosen command uses are then shown with defaults of bank 3 and
    ''' page 0. Param4 is shown by none of the three commands. Finally the downlink and reader
    ''' command are rebuilt from those defaults.
    ''' </summary>
    Private Sub CB_DSTAES_Command_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_DSTAES_Command.SelectedIndexChanged
        TB_DSTAES_Param1.Visible = False
        Label_DSTAES_Param1.Visible = False
        TB_DSTAES_Param2.Visible = False
        Label_DSTAES_Param2.Visible = False
        TB_DSTAES_Param3.Visible = False
        Label_DSTAES_Param3.Visible = False
        TB_DSTAES_Param4.Visible = False
        Label_DSTAES_Param4.Visible = False

        TB_DSTAES_CRC.Visible = False
        Label_DSTAES_BCC.Visible = False

        Select Case CB_DSTAES_Command.Text
            Case General_Read
                TB_DSTAES_Param1.Visible = True
                TB_DSTAES_Param1.MaxLength = 1
                Label_DSTAES_Param1.Visible = True
                Label_DSTAES_Param1.Text = "Bank Number (decimal))"
                TB_DSTAES_Param2.Visible = True
                TB_DSTAES_Param2.MaxLength = 2
                Label_DSTAES_Param2.Visible = True
                Label_DSTAES_Param2.Text = "Page Number (decimal)"
                TB_DSTAES_Param2.Text = "0"
                TB_DSTAES_Param1.Text = "3"

            Case General_Program
                TB_DSTAES_CRC.Visible = True
                Label_DSTAES_BCC.Visible = True
                TB_DSTAES_Param1.Visible = True
                Label_DSTAES_Param1.Visible = True
                TB_DSTAES_Param1.MaxLength = 1
                Label_DSTAES_Param1.Text = "Bank Number (decimal)"
                TB_DSTAES_Param2.Visible = True
                Label_DSTAES_Param2.Visible = True
                Label_DSTAES_Param2.Text = "Page Number (decimal)"
                TB_DSTAES_Param2.MaxLength = 2
                TB_DSTAES_Param3.Visible = True
                Label_DSTAES_Param3.Visible = True
                Label_DSTAES_Param3.Text = "Data (hex)"
                TB_DSTAES_Param2.Text = "0"
                ' Sixteen zeros match the length DSTAES_Check_WriteData demands for the default
                ' bank 3.
                TB_DSTAES_Param3.Text = "0000000000000000"
                TB_DSTAES_Param1.Text = "3"

            Case General_Lock
                TB_DSTAES_CRC.Visible = True
                Label_DSTAES_BCC.Visible = True
                TB_DSTAES_Param1.Visible = True
                TB_DSTAES_Param1.MaxLength = 1
                Label_DSTAES_Param1.Visible = True
                Label_DSTAES_Param1.Text = "Bank Number (decimal))"
                TB_DSTAES_Param2.Visible = True
                TB_DSTAES_Param2.MaxLength = 2
                Label_DSTAES_Param2.Visible = True
                Label_DSTAES_Param2.Text = "Page Number (decimal)"
                TB_DSTAES_Param3.Visible = True
                Label_DSTAES_Param3.Visible = True
                Label_DSTAES_Param3.Text = "Lock Byte (hex)"
                TB_DSTAES_Param3.Text = "1"
                TB_DSTAES_Param2.Text = "0"
                TB_DSTAES_Param1.Text = "3"
        End Select

        Update_DSTAES_Fields()

    End Sub

    ''' <summary>
    ''' A "?" in the reader command box marks an invalid or unset command. In that case nothing is
    ''' sent and the uplink fields are cleared.
    ''' </summary>
    Private Sub Button_DSTAES_Send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_DSTAES_Send.Click
        Dim CommandBytes(100) As Byte
        Dim ResponseBytes(100) As Byte
        Dim ResponseString As String = ""
        Dim ResponseChar As Integer
        Dim ReaderChar As Integer

        If TB_DSTAES_Reader_Cmd.Text <> "?" Then
            'Decode reader command
            For ReaderChar = 0 To Len(TB_DSTAES_Reader_Cmd.Text) - 2 Step 2
                ' Hex pairs become bytes the same way as in the EMV panel, e.g. "0102" gives 01
                ' 02.
                CommandBytes((ReaderChar / 2)) = CLng("&H" & Mid(TB_DSTAES_Reader_Cmd.Text, ReaderChar + 1, 2))
            Next

            'Send command
            If SerialUtil.Send_Receive_Bin_COM(CommandBytes, 30, 500, ResponseBytes) = False Then
                TB_MR_RX_Data.Text = "RX error"
                ' On failure the error text goes to the MR panel box rather than the DST AES
                ' panel, and the response display gets an empty string.
                ClsECM_Response_Display_short2.ResponseString = ""
            Else
                If ResponseBytes(0) = &H1 Then
                    ResponseString = ""
                    For ResponseChar = 0 To (ResponseBytes(1) + 2) Step 1

                        ResponseString += Convert.ToString(ResponseBytes(ResponseChar), 16).PadLeft(2, "0").ToUpper
                    Next
                    ClsECM_Response_Display_short2.ResponseString = ResponseString
                Else
                    ClsECM_Response_Display_short2.ResponseString = ""
                End If
            End If

            'Update uplink
            TB_DSTAES_Transponder_Uplink.Text = ClsECM_Response_Display_short2.Data1
            Decode_DSTAES_Uplink()
        Else
            Clear_DSTAES_Uplink_Fields()
        End If

    End Sub

    ''' <summary>
    ''' Validates the parameter boxes for the selected command, encodes the transponder downlink,
    ''' shows its address bytes and CRC, and builds the reader command. Any failed check leaves "?"
    ''' in the downlink and reader command boxes, which Send treats as nothing to send.
    ''' </summary>
    Private Sub Update_DSTAES_Fields()
        Dim DSTAES_Transponder_Downlink As String = ""
        Dim DSTAES_Reader_ExpectedBytes As Integer
        Dim DSTAES_BankNumber As Byte
        Dim DSTAES_PageNumber As Byte
        Dim DSTAES_Lockbyte As Byte
        ' The default of 31 is replaced through ByRef by DSTAES_Check_BankNumber: 12 for bank 3
        ' and 31 for bank 7.
        Dim MaxPageNum As Integer = 31
        Dim DSTAES_PB2_Used As Boolean = False


        If CB_DSTAES_Command.Text <> "-- select command --" Then
            ' Colours are reset first, so only fields that fail this pass end up red.
            TB_DSTAES_Param1.BackColor = SystemColors.Window
            TB_DSTAES_Param2.BackColor = SystemColors.Window
            TB_DSTAES_Param3.BackColor = SystemColors.Window
            TB_DSTAES_Param4.BackColor = SystemColors.Window


            Select Case CB_DSTAES_Command.Text
                Case General_Read
                    ' VB And does not short-circuit, so every check runs, and each failing one
                    ' marks its box and may show its own message. Left-to-right order matters
                    ' because the bank check fills BankNumber and MaxPageNum before the page check
                    ' reads them.
                    If DSTAES_Check_BankNumber(DSTAES_BankNumber, MaxPageNum) And DSTAES_Check_PageNumber(DSTAES_PageNumber, MaxPageNum) Then
                        DSTAES_Transponder_Downlink = DSTAES_General_Read(DSTAES_BankNumber, DSTAES_PageNumber)

                        If DSTAES_BankNumber = 3 Then
                            ' Bank 3 expects &HE (14) reply bytes and any other bank &HA (10);
                            ' this count goes into the reader command.
                            DSTAES_Reader_ExpectedBytes = &HE
                        Else
                            DSTAES_Reader_ExpectedBytes = &HA
                        End If

                    Else
                        DSTAES_Transponder_Downlink = "?"
                    End If

                Case General_Program
                    If DSTAES_Check_BankNumber(DSTAES_BankNumber, MaxPageNum) And DSTAES_Check_PageNumber(DSTAES_PageNumber, MaxPageNum) And DSTAES_Check_WriteData(DSTAES_BankNumber) Then
                        DSTAES_Transponder_Downlink = DSTAES_General_Program(DSTAES_BankNumber, DSTAES_PageNumber, TB_DSTAES_Param3.Text)

                        If DSTAES_BankNumber = 3 Then
                            DSTAES_Reader_ExpectedBytes = &HE
                        Else
                            DSTAES_Reader_ExpectedBytes = &HA
                        End If

                        ' Program and Lock set PB2_used for the reader command, while Read leaves
                        ' it False.
                        DSTAES_PB2_Used = True
                    Else
                        DSTAES_Transponder_Downlink = "?"
                    End If

                    ' Shows the last four characters of the downlink, where the result of
                    ' Calc_DSTAES_CRC_16 ends. After a failed check this is just "?".
                    TB_DSTAES_CRC.Text = Strings.Right(DSTAES_Transponder_Downlink, 4)

                Case General_Lock
                    If DSTAES_Check_BankNumber(DSTAES_BankNumber, MaxPageNum) And DSTAES_Check_PageNumber(DSTAES_PageNumber, MaxPageNum) And DSTAES_Check_LockByte(DSTAES_Lockbyte) Then
                        DSTAES_Transponder_Downlink = DSTAES_General_Lock(DSTAES_BankNumber, DSTAES_PageNumber, DSTAES_Lockbyte)

                        If DSTAES_BankNumber = 3 Then
                            DSTAES_Reader_ExpectedBytes = &HE
                        Else
                            DSTAES_Reader_ExpectedBytes = &HA
                        End If

                        DSTAES_PB2_Used = True
                    Else
                        DSTAES_Transponder_Downlink = "?"
                    End If

                    TB_DSTAES_CRC.Text = Strings.Right(DSTAES_Transponder_Downlink, 4)

                Case Else
                    DSTAES_Transponder_Downlink = "?"
            End Select

            If DSTAES_Transponder_Downlink <> "?" Then
                ' The first two hex characters are the write address (command plus bank) and the
                ' next two are the page, e.g. "B005" gives "B0" and "05".
                TB_DSTAES_WriteAddress.Text = Mid(DSTAES_Transponder_Downlink, 1, 2)
                TB_DSTAES_WriteAddressExt.Text = Mid(DSTAES_Transponder_Downlink, 3, 2)
            End If
            TB_DSTAES_Transponder_Data.Text = DSTAES_Transponder_Downlink
        Else
            DSTAES_Transponder_Downlink = "?"
        End If

        If DSTAES_Transponder_Downlink <> "?" Then
            TB_DSTAES_Reader_Cmd.Text = Construct_DSTAES_ReaderCommand(DSTAES_Transponder_Downlink, DSTAES_Reader_ExpectedBytes, DSTAES_PB2_Used)
        Else
            TB_DSTAES_Reader_Cmd.Text = "?"
        End If
    End Sub

    ''' <summary>
    ''' Reads Param1 into BankNumber and sets the page limit through ByRef. Only 3 and 7 are
    ''' accepted, and an empty box fails. A failure turns the box red and shows a message.
    ''' </summary>
    Private Function DSTAES_Check_BankNumber(ByRef BankNumber As Byte, ByRef MaxPageNum As Integer) As Boolean
        DSTAES_Check_BankNumber = True

        If Len(TB_DSTAES_Param1.Text) > 0 Then
            ' The text is converted implicitly to Byte, and MaxLength 1 keeps it to a single
            ' digit.
            BankNumber = TB_DSTAES_Param1.Text
            If (BankNumber <> 3) And (BankNumber <> 7) Then
                DSTAES_Check_BankNumber = False
            Else
                If BankNumber = 3 Then
                    MaxPageNum = 12
                End If
                If BankNumber = 7 Then
                    MaxPageNum = 31
                End If
            End If

        Else
            DSTAES_Check_BankNumber = False
        End If

        If DSTAES_Check_BankNumber = False Then
            TB_DSTAES_Param1.BackColor = Color.Tomato
            MessageBox.Show("Bank number out of range (only 3 or 7)")
        End If
    End Function

    ''' <summary>
    ''' PageNumber comes from Param2 and must not exceed MaxPageNum, e.g. page 13 fails for bank 3
    ''' (limit 12) but passes for bank 7 (limit 31). An empty box fails.
    ''' </summary>
    Private Function DSTAES_Check_PageNumber(ByRef PageNumber As Byte, ByVal MaxPageNum As Integer) As Boolean
        DSTAES_Check_PageNumber = True

        If Len(TB_DSTAES_Param2.Text) > 0 Then
            PageNumber = TB_DSTAES_Param2.Text
            If PageNumber > MaxPageNum Then
                DSTAES_Check_PageNumber = False
            End If
        Else
            DSTAES_Check_PageNumber = False
        End If

        If DSTAES_Check_PageNumber = False Then
            TB_DSTAES_Param2.BackColor = Color.Tomato
            MessageBox.Show("Page number out of range (max. " & MaxPageNum & ")")
        End If
    End Function

    ''' <summary>
    ''' Checks only the length of the hex data: 16 characters for bank 3 and 8 for bank 7. Unlike
    ''' the other checks it shows no message, and an empty box passes. A wrong length also sets
    ''' MaxLength to the required size.
    ''' </summary>
    Private Function DSTAES_Check_WriteData(ByVal BankNumber As Integer) As Boolean
        DSTAES_Check_WriteData = True

        If Len(TB_DSTAES_Param3.Text) > 0 Then
            If BankNumber = 3 Then
                If Len(TB_DSTAES_Param3.Text) <> 16 Then
                    TB_DSTAES_Param3.BackColor = Color.Tomato
                    TB_DSTAES_Param3.MaxLength = 16
                    DSTAES_Check_WriteData = False
                End If
            End If

            If BankNumber = 7 Then
                If Len(TB_DSTAES_Param3.Text) <> 8 Then
                    TB_DSTAES_Param3.BackColor = Color.Tomato
                    TB_DSTAES_Param3.MaxLength = 8
                    DSTAES_Check_WriteData = False
                End If
            End If
        End If


    End Function

    ''' <summary>
    ''' The lock byte from Param3 must be 0 to 7, and an empty box fails.
    ''' </summary>
    Private Function DSTAES_Check_LockByte(ByRef LockByte As Byte) As Boolean
        DSTAES_Check_LockByte = True

        If Len(TB_DSTAES_Param3.Text) > 0 Then
            LockByte = TB_DSTAES_Param3.Text
            If LockByte > 7 Then
                DSTAES_Check_LockByte = False
            End If
        Else
            DSTAES_Check_LockByte = False
        End If

        If DSTAES_Check_LockByte = False Then
            TB_DSTAES_Param3.BackColor = Color.Tomato
            MessageBox.Show("Lock Byte out of range")
        End If
    End Function

    ''' <summary>
    ''' Builds a four-hex-character downlink: the first byte is &amp;H80 with the bank in the high
    ''' nibble, the second is the page. For bank 3, page 5: &amp;H80 + &amp;H30 = &amp;HB0, giving
    ''' "B005"; bank 7 gives &amp;HF0.
    ''' </summary>
    Public Function DSTAES_General_Read(ByRef Bank As Byte, ByVal Page As Byte) As String
        Dim DSTAES_Write_Address As Integer
        Dim DSTAES_Downlink As String = ""

        DSTAES_Write_Address = &H80 'General read

        DSTAES_Write_Address += Bank << 4

        Dim DSTAES_Write_Address_Ext As Integer = Page

        DSTAES_Downlink = Hex(DSTAES_Write_Address).PadLeft(2, "0")
        DSTAES_Downlink += Hex(DSTAES_Write_Address_Ext).PadLeft(2, "0")

        Return DSTAES_Downlink
    End Function

    ''' <summary>
    ''' Uses the same address layout with base &amp;H81 (bank 3 gives B1). The hex data text follows
    ''' unchanged, then the CRC computed over everything before it, e.g. "B100" + 16 data characters
    ''' + CRC.
    ''' </summary>
    Public Function DSTAES_General_Program(ByRef Bank As Byte, ByVal Page As Byte, ByVal WriteData As String) As String
        Dim DSTAES_Write_Address As Integer
        Dim DSTAES_Downlink As String = ""

        DSTAES_Write_Address = &H81 'General program

        DSTAES_Write_Address += Bank << 4

        Dim DSTAES_Write_Address_Ext As Integer = Page

        DSTAES_Downlink = Hex(DSTAES_Write_Address).PadLeft(2, "0")
        DSTAES_Downlink += Hex(DSTAES_Write_Address_Ext).PadLeft(2, "0")
        DSTAES_Downlink += WriteData
        DSTAES_Downlink += Calc_DSTAES_CRC_16(DSTAES_Downlink) 'Uses Bank, BA,DA and data

        Return DSTAES_Downlink
    End Function

    ''' <summary>
    ''' Uses base &amp;H82 (bank 7 gives F2), then the lock byte as two hex characters, then the CRC
    ''' over all preceding characters, e.g. bank 7, page 2, lock 1 gives "F20201" + CRC.
    ''' </summary>
    Public Function DSTAES_General_Lock(ByRef Bank As Byte, ByVal Page As Byte, ByVal LockByte As Byte) As String
        Dim DSTAES_Write_Address As Integer
        Dim DSTAES_Downlink As String = ""

        DSTAES_Write_Address = &H82 'General lock

        DSTAES_Write_Address += Bank << 4

        Dim DSTAES_Write_Address_Ext As Integer = Page

        DSTAES_Downlink = Hex(DSTAES_Write_Address).PadLeft(2, "0")
        DSTAES_Downlink += Hex(DSTAES_Write_Address_Ext).PadLeft(2, "0")
        DSTAES_Downlink += Hex(LockByte).PadLeft(2, "0")
        DSTAES_Downlink += Calc_DSTAES_CRC_16(DSTAES_Downlink) 'Uses Bank, BA,DA and lockbyte

        Return DSTAES_Downlink
    End Function

    ''' <summary>
    ''' Wraps the downlink in a reader command through clsBSP_Protocol, with fixed timing
    ''' Timing_BLC_AUTO_SOF_EOF and Data_used set, passing on the expected reply length and the PB2
    ''' flag. The command string is read from ReadCommand only after ConstructReaderCommand has run.
    ''' </summary>
    Public Function Construct_DSTAES_ReaderCommand(ByVal Downlink As String, ByVal Expected_RX_Bytes As Integer, ByVal PB2_used As Boolean) As String
        Dim ClsAS3953_Protocol As New clsBSP_Protocol

        ClsAS3953_Protocol.Timing = clsBSP_Protocol.Timing_BLC_AUTO_SOF_EOF
        ClsAS3953_Protocol.Expected_RX_Bytes = Expected_RX_Bytes
        ClsAS3953_Protocol.PB2_used = PB2_used
        ClsAS3953_Protocol.Data_used = True
        ClsAS3953_Protocol.Data = Downlink

        ClsAS3953_Protocol.ConstructReaderCommand()


        Return ClsAS3953_Protocol.ReadCommand


    End Function

    ''' <summary>
    ''' Empties every uplink result box and resets the status colour; called when there is no valid
    ''' command to send.
    ''' </summary>
    Private Sub Clear_DSTAES_Uplink_Fields()
        TB_DSTAES_StartByte.Text = ""
        TB_DSTAES_KeyNr.Text = ""
        TB_DSTAES_ReadData.Text = ""
        TB_DSTAES_ReadAddress.Text = ""
        TB_DSTAES_ReadAddressExt.Text = ""
        TB_DSTAES_ReadFrameBCC.Text = ""
        TB_DSTAES_ReadStatusDescription.Text = ""
        TB_DSTAES_ReadStatusDescription.BackColor = SystemColors.Window
    End Sub

End Class
