' Drives a serial reader from the main form. Hex commands typed by the user can be given a length
' byte and an XOR check byte (BCC), are parsed into a byte frame, and go either over the serial
' link through SerialUtil or to the simulator form; each reply frame is echoed as hex and its BCC
' is checked. Frames share one layout: a 0x01 start byte, a length byte, the data, then a BCC that
' XORs everything after the start byte. The status button runs a fixed series of Get_/GenStr_
' pairs that each query one setting and format it into the config box. The trim button searches
' for a six-bit value by successive approximation, sending each candidate in a fixed command frame
' and comparing low-bit frequency readings.
Imports System.IO.Ports

Partial Public Class Cylator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one command frame from TB_Reader_Command, sends it, then shows the reply and any
    ''' further frames the reader sends. TB_Reader_TX shows the exact hex that was sent, and
    ''' TB_Reader_RX accumulates replies and errors.
    ''' </summary>
    Private Sub Button_Reader_Send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Reader_Send.Click
        Dim temp As String = ""
        ' Frames hold up to 101 bytes (indices 0 to 100), and the receive loops below stop at
        ' index 100.
        Dim tx_frame(100) As Byte
        Dim rx_frame(100) As Byte
        Dim bcc_value As String
        Dim WaitUntil As DateTime
        Const LoopDelay = 100
        Dim i As Integer
        Dim n As Integer
        Dim length As Integer
        Dim input As String

        TB_Reader_TX.Text = ""

        'Delay
        WaitUntil = Now.AddMilliseconds(LoopDelay)
        ' Pauses 100 ms while pumping window messages, so the cleared TX box repaints and the form
        ' stays responsive.
        Do While Now.Ticks <= WaitUntil.Ticks
            Application.DoEvents()
        Loop

        input = TB_Reader_Command.Text
        ' Overwrites the second byte (characters 3-4) with the count of data bytes after the start
        ' and length bytes. When a BCC is to be added, the whole tail counts: 0100AABB gives
        ' (8-4)/2 = 2. Without it, the input is taken to end in a BCC already, which is left out:
        ' 0100AABBCC gives (10-6)/2 = 2.
        If CB_Reader_Calc_Length.Checked Then
            If CB_Reader_AddBCC.Checked Then
                length = (Len(input) - 4) / 2
            Else
                length = (Len(input) - 6) / 2
            End If
            ' Characters 3 and 4 of the DecToHex result become the two-digit length byte, and the
            ' input from character 5 on is kept unchanged.
            input = Mid$(input, 1, 2) & Mid$(DecToHex(length), 3, 2) & Mid$(input, 5, Len(input) - 4)
        End If

        ' XORs the byte pairs from character 3 onward, so the 0x01 start byte is excluded and the
        ' length byte is included. CheckBCC applies the same rule to replies.
        If CB_Reader_AddBCC.Checked Then
            'Calculate BBC
            bcc_value = 0
            For i = 1 To Len(input)
                bcc_value = bcc_value Xor HexToByte(Mid$(input, (i * 2) + 1, 2))
            Next i
            input = input & Mid$(DecToHex(bcc_value), 3, 2)
        End If

        TB_Reader_TX.Text = input

        ' Parses the hex two characters at a time into tx_frame. Any conversion failure reports
        ' the 1-based position of the bad pair and returns before anything is sent. A lone
        ' trailing character is ignored because the loop stops at Len-2.
        For n = 0 To (Len(input) - 2) Step 2
            Try
                tx_frame((n \ 2)) = CLng("&H" & Mid$(input, n + 1, 2))
            Catch ex As Exception
                MessageBox.Show("Syntax Error at character: " + CStr(n + 1))
                Exit Sub
            End Try
        Next n

        ' In simulation mode, the hex command goes to the simulator form together with the current
        ' RX text, and the serial port is not touched.
        If Debug.RadioButton_ReaderSim_On.Checked = True Then 'Simulation
            Debug.SearchConvertData(input, TB_Reader_RX.Text)
        Else

            ' A False result means no reply arrived, so the error is appended and the RX box is
            ' scrolled to its end.
            If (Not SerialUtil.Send_Receive_Bin_COM(tx_frame, 30, 100, rx_frame)) Then 'no response from reader
                TB_Reader_RX.Text = TB_Reader_RX.Text & "RX error" & vbCrLf

                TB_Reader_RX.SelectionStart = Len(TB_Reader_RX.Text)
                TB_Reader_RX.ScrollToCaret()
            Else

                ' A reply starts with 0x01 and carries its data length in byte 1, so the frame
                ' spans bytes 0 to length+2 (start, length, data, BCC). For length 3, that is six
                ' bytes. The check at 100 stops at the end of the buffer.
                If rx_frame(0) = &H1 Then
                    temp = ""
                    For i = 0 To rx_frame(1) + 2
                        temp = temp & Convert.ToString(rx_frame(i), 16).PadLeft(2, "0").ToUpper
                        If i = 100 Then
                            Exit For
                        End If
                    Next i
                    TB_Reader_RX.Text = TB_Reader_RX.Text & temp & vbCrLf

                    TB_Reader_RX.SelectionStart = Len(TB_Reader_RX.Text)
                    TB_Reader_RX.ScrollToCaret()

                    ' The check runs on the hex text just displayed, so any BCC error message
                    ' appears after the frame is already shown.
                    CheckBCC(temp)

                    Application.DoEvents()

                    ' Shows any further frames the reader sends after the first reply, handled the
                    ' same way, until Receive_Bin_COM returns False. These later frames are not
                    ' checked for the 0x01 start byte.
                    Do While SerialUtil.Receive_Bin_COM(rx_frame)
                        temp = ""
                        For n = 0 To rx_frame(1) + 2
                            temp = temp & Convert.ToString(rx_frame(n), 16).PadLeft(2, "0").ToUpper
                            If n = 100 Then
                                Exit For
                            End If
                        Next n
                        TB_Reader_RX.Text = TB_Reader_RX.Text & temp & vbCrLf

                        TB_Reader_RX.SelectionStart = Len(TB_Reader_RX.Text)
                        TB_Reader_RX.ScrollToCaret()

                        CheckBCC(temp)
                        Application.DoEvents()
                    Loop
                Else
                    ' When the start byte is missing, none of the reply bytes are displayed.
                    TB_Reader_RX.Text = TB_Reader_RX.Text & "Startbyte (0x01) not detected" & vbCrLf
                    TB_Reader_RX.SelectionStart = Len(TB_Reader_RX.Text)
                    TB_Reader_RX.ScrollToCaret()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the simulator form, brings it to the front and restores it from a minimised or
    ''' maximised state.
    ''' </summary>
    Private Sub ReaderSimulatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReaderSimulatorToolStripMenuItem.Click
        Debug.Show()
        Debug.BringToFront()
        Debug.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Recomputes the XOR over the hex pairs from character 3 up to, but not including, the last
    ''' pair, and compares it with that last pair. Example: 0101AAAB gives 01 xor AA = AB, which
    ''' matches. A mismatch only shows a message, and the caller carries on.
    ''' </summary>
    Private Sub CheckBCC(ByVal StringToCheck As String)
        Dim n As Integer
        Dim bcc_value As Integer
        bcc_value = 0
        For n = 3 To (Len(StringToCheck) - 2) Step 2
            bcc_value = bcc_value Xor HexToByte(Mid$(StringToCheck, n, 2))
        Next n

        If Mid(DecToHex(bcc_value), 3, 2) <> Mid(StringToCheck, Len(StringToCheck) - 1, 2) Then
            MessageBox.Show("Reader Response BCC Error.")
        End If

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    Private Sub Button_Get_Reader_Status_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Get_Reader_Status.Click
        Display_Reader_Status()
    End Sub

    ''' <summary>
    ''' Queries the reader one setting at a time and writes one formatted line per setting to
    ''' TB_Reader_Config, with blank lines grouping related settings. Each Get_ call fills Version,
    ''' which the paired GenStr_ call then formats into TempString, so each pair must keep this
    ''' order.
    ''' </summary>
    Private Sub Display_Reader_Status()
        Dim TempString As String = ""
        Dim Version As String = ""

        TB_Reader_Config.Clear()
        Application.DoEvents()

        Get_Firmware_Version(Version)

        ' The firmware query doubles as a connection test: if it returns either failure value,
        ' nothing else is queried.
        If Version = "----" Or Version = "COM Error" Then
            TB_Reader_Config.Text = TB_Reader_Config.Text & "Reader Communication Error" & vbCrLf
        Else
            GenStr_Firmware_Version(Version, TempString)
            ' Assigns rather than appends, so the text starts afresh here, and every later line
            ' appends.
            TB_Reader_Config.Text = TempString & vbCrLf

            Get_Protocol_Version(Version)
            GenStr_Protocol_Version(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            Get_HW_Type(Version)
            GenStr_HW_Type(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            Get_Build_DateTime(Version)
            GenStr_Build_DateTime(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            TB_Reader_Config.Text = TB_Reader_Config.Text & vbCrLf

            Get_Serialnumber(Version)
            GenStr_Serialnumber(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            TB_Reader_Config.Text = TB_Reader_Config.Text & vbCrLf

            Get_Serial_Port_Speed(Version)
            GenStr_Serial_Port_Speed(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            TB_Reader_Config.Text = TB_Reader_Config.Text & vbCrLf

            Get_OKT_Signal_Timing(Version)
            GenStr_OKT_Signal_Timing(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            TB_Reader_Config.Text = TB_Reader_Config.Text & vbCrLf

            Get_STAT_Signal_Mode(Version)
            GenStr_STAT_Signal_Mode(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            TB_Reader_Config.Text = TB_Reader_Config.Text & vbCrLf

            Get_PWM_Timing(Version)
            GenStr_PWM_Timing(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            Get_PWM_RW_Timing(Version)
            GenStr_PWM_RW_Timing(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            Get_PPM_Timing(Version)
            GenStr_PPM_Timing(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            Get_BLC_HDXplus_Timing(Version)
            GenStr_BLC_HDXplus_Timing(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            Get_BLC_Auto_Timing(Version)
            GenStr_BLC_Auto_Timing(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            TB_Reader_Config.Text = TB_Reader_Config.Text & vbCrLf

            Get_Duration_Powerburst1(Version)
            GenStr_Duration_Powerburst1(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            Get_Duration_Powerburst2(Version)
            GenStr_Duration_Powerburst2(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            TB_Reader_Config.Text = TB_Reader_Config.Text & vbCrLf

            Get_Downlink_CRC_HDXplus(Version)
            GenStr_Downlink_CRC_HDXplus(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            Get_Uplink_CRC_HDXplus(Version)
            GenStr_Uplink_CRC_HDXplus(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            TB_Reader_Config.Text = TB_Reader_Config.Text & vbCrLf

            Get_Check_RW_DataCRC_ECM(Version)
            GenStr_Check_RW_DataCRC_ECM(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            Get_Check_MPT_DataBCC_ECM(Version)
            GenStr_Check_MPT_DataBCC_ECM(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            TB_Reader_Config.Text = TB_Reader_Config.Text & vbCrLf

            Get_BLC_Auto_SOF_Pattern(Version)
            GenStr_BLC_Auto_SOF_Pattern(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            TB_Reader_Config.Text = TB_Reader_Config.Text & vbCrLf

            Get_Status_SIG_IN0(Version)
            GenStr_Status_SIG_IN0(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            Get_Status_SIG_IN1(Version)
            GenStr_Status_SIG_IN1(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            TB_Reader_Config.Text = TB_Reader_Config.Text & vbCrLf

            Get_Status_SIG_OUT0(Version)
            GenStr_Status_SIG_OUT0(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            Get_Status_SIG_OUT1(Version)
            GenStr_Status_SIG_OUT1(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            TB_Reader_Config.Text = TB_Reader_Config.Text & vbCrLf

            Get_BSP_send_LowBitFreq(Version)
            GenStr_BSP_send_LowBitFreq(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            TB_Reader_Config.Text = TB_Reader_Config.Text & vbCrLf

            Get_Demodulation_Threshold(Version)
            GenStr_Demodulation_Threshold(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

            TB_Reader_Config.Text = TB_Reader_Config.Text & vbCrLf

            Get_External_RFM(Version)
            GenStr_External_RFM(Version, TempString)
            TB_Reader_Config.Text = TB_Reader_Config.Text & TempString & vbCrLf

        End If
    End Sub

    ''' <summary>
    ''' Finds a six-bit trim value by successive approximation. The low-bit frequency at trim 0 is
    ''' the reference. Bits 5 down to 0 are tried in turn, and a bit is kept only while the new
    ''' reading stays within 100 of that reference. Example: if 32 stays within 100 but 48 does not,
    ''' 40 is tried next, and so on down to bit 0.
    ''' </summary>
    Private Sub Button_Determine_C_Trim_Value_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Determine_C_Trim_Value.Click
        Dim i As Integer
        Dim Current_C_Trim_Value As Long
        Dim Lowbit_Freq_ch0 As Long
        Dim Lowbit_Freq_ch1 As Long

        Current_C_Trim_Value = 0
        ECM_Successive_Approximation_C_Trim(0)
        Lowbit_Freq_ch0 = Get_Lowbit_Frequency()

        For i = 5 To 0 Step -1
            Current_C_Trim_Value = Current_C_Trim_Value + (2 ^ i)
            ECM_Successive_Approximation_C_Trim(Current_C_Trim_Value)
            Lowbit_Freq_ch1 = Get_Lowbit_Frequency()
            If Math.Abs(Lowbit_Freq_ch0 - Lowbit_Freq_ch1) > 100 Then Current_C_Trim_Value = Current_C_Trim_Value - (2 ^ i)
        Next

        ' Shows the result (0 to 63) in hex without padding, so values below 16 show a single
        ' digit.
        TextBox_Determined_C_Trim_Value.Text = Hex(Current_C_Trim_Value)

    End Sub

    ''' <summary>
    ''' Sends one fixed command with the trim value appended as its last data byte, then a BCC
    ''' computed as in the send button, with the start byte excluded. Both the send result and the
    ''' reply are discarded.
    ''' </summary>
    Private Sub ECM_Successive_Approximation_C_Trim(ByVal Trim_Value As Integer)

        Dim TempString As String
        Dim BCC_Value As Integer
        Dim i As Integer
        Dim n As Integer
        Dim tx_frame(100) As Byte
        Dim rx_frame(100) As Byte

        TempString = "0104800336"
        ' PadLeft keeps the trim byte at two hex digits, which covers the 0 to 63 range the search
        ' uses.
        TempString = TempString & Hex(Trim_Value).PadLeft(2, "0")

        'Calculate BBC
        BCC_Value = 0
        For i = 1 To Len(TempString)
            BCC_Value = BCC_Value Xor HexToByte(Mid$(TempString, (i * 2) + 1, 2))
        Next i

        TempString = TempString & Mid$(DecToHex(BCC_Value), 3, 2)

        ' The string is built only from fixed hex and Hex output, so this parse has no error
        ' handling, unlike the send button.
        For n = 0 To (Len(TempString) - 2) Step 2
            tx_frame((n \ 2)) = CLng("&H" & Mid$(TempString, n + 1, 2))
        Next n

        SerialUtil.Send_Receive_Bin_COM(tx_frame, 30, 100, rx_frame)

    End Sub

    ''' <summary>
    ''' Clears only the received log, since the TX box is already cleared on each send.
    ''' </summary>
    Private Sub Button_Reader_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Reader_Clear.Click
        TB_Reader_RX.Clear()
    End Sub

End Class
