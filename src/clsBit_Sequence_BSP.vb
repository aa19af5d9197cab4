''' <summary>
''' Turns the state of the form's check boxes, combo boxes and text boxes into one command frame,
''' written as a string of hex digit pairs. Each control event bound with Handles calls
''' GenerateProtocolData. That routine empties pProtocolDataBytes, fills it through the three
''' Build_Command_Field routines and then passes it to BuildProtocolString. BuildProtocolString
''' joins the fields, patches in the length byte, appends an XOR checksum and raises
''' BitSequence_Changed, so listeners read ProtocolString or ProtocolBytes only after the frame is
''' complete. An invalid entry becomes a "??" pair rather than stopping the build.
''' </summary>
Public Class clsBit_Sequence_BSP

    ''' <summary>
    ''' Combo box item texts. The Select Case in Build_Command_Field_3 compares the selected Text
    ''' against these same constants, so editing a string here changes which bits are set.
    ''' </summary>
    Const TXMode_Normal = "Normal"
    Const TXMode_TX_on_after_downlink = "TX on after downlink"
    Const TXMode_TX_on_after_uplink = "TX on after uplink"

    ''' <summary>
    ''' Downlink timing choices, matched by text in Build_Command_Field_2 to pick bits 3 to 5 of
    ''' command field 2.
    ''' </summary>
    Const PWM = "PWM (RW & MPT)"
    Const PWM_Auto = "PWM (Auto)"
    Const PPM = "PPM"
    Const BLC_HDXplus = "BLC (HDX+)"
    Const BLC_Auto_SOF_EOF = "BLC (Auto) with SOF/EOF"
    Const BLC_Auto_SOF = "BLC (Auto) with SOF without EOF"

    ''' <summary>
    ''' Raised only as the last step of BuildProtocolString, after CmdLength and BCC are final.
    ''' </summary>
    Public Event BitSequence_Changed()

    ''' <summary>
    ''' Field order matches the concatenation order in BuildProtocolString. Each field holds two
    ''' hex digits or an empty string, and empty fields drop out of the frame. PowerPause carries
    ''' the low byte of Power Burst 1 and toffLowLSB the low byte of Power Burst 2.
    ''' </summary>
    Structure structProtocolData
        Dim Start As String
        Dim CmdLength As String
        Dim CmdField1 As String
        Dim CmdField2 As String
        Dim CmdField3 As String
        Dim PowerBurst1 As String
        Dim PowerPause As String
        Dim PowerBurst2 As String
        Dim toffLowLSB As String
        Dim toffLowMSB As String
        Dim tonLowLSB As String
        Dim tonLowMSB As String
        Dim toffHighLSB As String
        Dim toffHighMSB As String
        Dim tonHighLSB As String
        Dim tonHighMSB As String
        Dim DataLenght As String
        ''' <summary>
        ''' ClearProtocolData sizes this to 22 entries (0 to 21). Entry 0 holds the TX bit count
        ''' when data is enabled and the expected RX count otherwise; data bytes start at entry 1.
        ''' </summary>
        Dim Data() As String
        Dim BCC As String
    End Structure

    ''' <summary>
    ''' Returns a copy of the structure, but the copy's Data still refers to the same array, so
    ''' writing its entries alters this object's stored data.
    ''' </summary>
    Public ReadOnly Property ProtocolBytes() As structProtocolData
        Get
            ProtocolBytes = pProtocolDataBytes
        End Get
    End Property
    Public ReadOnly Property ProtocolString() As String
        Get
            ProtocolString = pProtocolString
        End Get
    End Property
    ''' <summary>
    ''' Written only by ClearProtocolData, the Build_Command_Field routines and BuildProtocolString;
    ''' each rebuild starts it from scratch.
    ''' </summary>
    Private pProtocolDataBytes As structProtocolData
    Private pProtocolString As String


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ComboBox_Cmd_Field_2_DownlinkTiming.Items.Add(PWM)
        ComboBox_Cmd_Field_2_DownlinkTiming.Items.Add(PWM_Auto)
        ComboBox_Cmd_Field_2_DownlinkTiming.Items.Add(PPM)
        ComboBox_Cmd_Field_2_DownlinkTiming.Items.Add(BLC_HDXplus)
        ComboBox_Cmd_Field_2_DownlinkTiming.Items.Add(BLC_Auto_SOF_EOF)
        ComboBox_Cmd_Field_2_DownlinkTiming.Items.Add(BLC_Auto_SOF)
        ' Setting SelectedIndex raises SelectedIndexChanged, whose bound handler rebuilds the
        ' frame. At that moment the TX mode combo has no items yet, so Build_Command_Field_3 falls
        ' into Case Else and adds no bits.
        ComboBox_Cmd_Field_2_DownlinkTiming.SelectedIndex = 0

        ComboBox_Cmd_Field_3_Special_TX_Mode.Items.Add(TXMode_Normal)
        ComboBox_Cmd_Field_3_Special_TX_Mode.Items.Add(TXMode_TX_on_after_downlink)
        ComboBox_Cmd_Field_3_Special_TX_Mode.Items.Add(TXMode_TX_on_after_uplink)
        ' This second rebuild includes the TX mode, so ProtocolString holds a full frame before
        ' the constructor returns.
        ComboBox_Cmd_Field_3_Special_TX_Mode.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Must run after the three Build_Command_Field routines, because it reads every field and then
    ''' rewrites CmdLength and BCC in pProtocolDataBytes.
    ''' </summary>
    Private Sub BuildProtocolString()
        Dim BCC As Integer
        Dim i As Integer

        pProtocolString = pProtocolDataBytes.Start & _
                          pProtocolDataBytes.CmdLength & _
                          pProtocolDataBytes.CmdField1 & _
                          pProtocolDataBytes.CmdField2 & _
                          pProtocolDataBytes.CmdField3 & _
                          pProtocolDataBytes.PowerBurst1 & _
                          pProtocolDataBytes.PowerPause & _
                          pProtocolDataBytes.PowerBurst2 & _
                          pProtocolDataBytes.toffLowLSB & _
                          pProtocolDataBytes.toffLowMSB & _
                          pProtocolDataBytes.tonLowLSB & _
                          pProtocolDataBytes.tonLowMSB & _
                          pProtocolDataBytes.toffHighLSB & _
                          pProtocolDataBytes.toffHighMSB & _
                          pProtocolDataBytes.tonHighLSB & _
                          pProtocolDataBytes.tonHighMSB & _
                          pProtocolDataBytes.DataLenght

        ' Data(0) to Data(21) are appended; the unused ones are "".
        For i = 0 To 21
            pProtocolString = pProtocolString & pProtocolDataBytes.Data(i)
        Next

        'Update CmdLenght Field
        pProtocolDataBytes.CmdLength = Hex((Len(pProtocolString) - 4) \ 2).PadLeft(2, "0")
        ' The length counts hex pairs after Start and CmdLength, so four characters are dropped
        ' and the rest halved. For Start 01, fields 80, 80, 00 and Data(0) FF the string is 12
        ' characters long. That gives (12 - 4) \ 2 = 4, and "04" replaces the "00" placeholder at
        ' characters 3 and 4.
        pProtocolString = Mid(pProtocolString, 1, 2) & _
                          pProtocolDataBytes.CmdLength & _
                          Mid(pProtocolString, 5, Len(pProtocolString) - 4)

        'Calculate the BCC
        BCC = 0
        ' XORs the hex pairs starting with the length byte. Index 1 reads characters 3 and 4, so
        ' the Start byte is never included, and the BCC is appended only afterwards.
        For i = 1 To Len(pProtocolString)
            BCC = BCC Xor Utility.HexToByte(Mid(pProtocolString, i * 2 + 1, 2))
        Next
        ' Keeps characters 3 and 4 of Utility.DecToHex's result as the two-digit BCC pair.
        pProtocolDataBytes.BCC = Mid(Utility.DecToHex(BCC), 3, 2)
        pProtocolString = pProtocolString & pProtocolDataBytes.BCC

        RaiseEvent BitSequence_Changed()
    End Sub

    Private Sub ComboBox_TX_CommandMode_CMD1_Mode_Cmd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GenerateProtocolData()
    End Sub

    ''' <summary>
    ''' Clearing first resets every field, so options turned off since the last build leave empty
    ''' strings that drop out of the frame. BuildProtocolString must stay last because it reads the
    ''' finished fields.
    ''' </summary>
    Private Sub GenerateProtocolData()
        ClearProtocolData()

        Build_Command_Field_1()

        Build_Command_Field_2()

        Build_Command_Field_3()

        BuildProtocolString()
    End Sub

    Private Sub ClearProtocolData()
        Dim i As Integer
        ' ReDim Preserve creates the 22-entry array on the first call and keeps that size
        ' afterwards; the loop below blanks every entry.
        ReDim Preserve pProtocolDataBytes.Data(21)

        ' "01" is the fixed start byte. "00" is only a placeholder that BuildProtocolString
        ' overwrites.
        pProtocolDataBytes.Start = "01"
        pProtocolDataBytes.CmdLength = "00"
        pProtocolDataBytes.CmdField1 = ""
        pProtocolDataBytes.CmdField2 = ""
        pProtocolDataBytes.CmdField3 = ""
        pProtocolDataBytes.PowerBurst1 = ""
        pProtocolDataBytes.PowerPause = ""
        pProtocolDataBytes.PowerBurst2 = ""
        pProtocolDataBytes.toffLowLSB = ""
        pProtocolDataBytes.toffLowMSB = ""
        pProtocolDataBytes.tonLowLSB = ""
        pProtocolDataBytes.tonLowMSB = ""
        pProtocolDataBytes.toffHighLSB = ""
        pProtocolDataBytes.toffHighMSB = ""
        pProtocolDataBytes.tonHighLSB = ""
        pProtocolDataBytes.tonHighMSB = ""
        pProtocolDataBytes.DataLenght = ""
        pProtocolDataBytes.BCC = ""

        For i = 0 To 21
            pProtocolDataBytes.Data(i) = ""
        Next

    End Sub

    ''' <summary>
    ''' Sets bits 3, 5 and 6 of command field 1 and fills the optional burst and data fields they
    ''' announce; bit 7 is always added. Example: Power Burst 1 and Data checked give 8 + 64 + 128 =
    ''' 200, written as "C8"; nothing checked gives "80".
    ''' </summary>
    Private Sub Build_Command_Field_1()
        Dim X As Integer
        Dim Power_Burst_2_Timing_HB As Byte
        Dim Power_Burst_1_Timing_HB As Byte
        Dim Power_Burst_2_Timing_LB As Byte
        Dim Power_Burst_1_Timing_LB As Byte
        Dim i As Integer
        Dim j As Integer

        'Build Command Field 1
        Dim CMD_Field_1 As Integer = 0

        CMD_Field_1 = 0

        'Bit 3
        If CheckBox_CMD1_Power_Burst_1.Checked = True Then
            CMD_Field_1 = CMD_Field_1 + 8

            Textbox_Power_Burst_1_Timing.Enabled = True

            If IsNumeric(Textbox_Power_Burst_1_Timing.Text) AndAlso CDbl(Textbox_Power_Burst_1_Timing.Text) >= 0 Then

                If CUInt(Textbox_Power_Burst_1_Timing.Text) < 65536 Then

                    ' The 16-bit burst time is split into two bytes, high byte first: 50 gives
                    ' "00" then "32", 300 gives "01" then "2C". Values of 65536 or more are sent
                    ' as "FF FF", non-numeric or negative text as "??".
                    Power_Burst_1_Timing_LB = CUInt(Textbox_Power_Burst_1_Timing.Text) And &HFF
                    ' Masking with &HFF00 leaves a multiple of 256, so the division yields a whole
                    ' number that fits in the Byte.
                    Power_Burst_1_Timing_HB = (CUInt(Textbox_Power_Burst_1_Timing.Text) And &HFF00) / 256

                    pProtocolDataBytes.PowerBurst1 = Convert.ToString(Power_Burst_1_Timing_HB, 16).PadLeft(2, "0").ToUpper
                    pProtocolDataBytes.PowerPause = Convert.ToString(Power_Burst_1_Timing_LB, 16).PadLeft(2, "0").ToUpper

                Else
                    pProtocolDataBytes.PowerBurst1 = "FF"
                    pProtocolDataBytes.PowerPause = "FF"
                End If
            Else
                pProtocolDataBytes.PowerBurst1 = "??"
                pProtocolDataBytes.PowerPause = "??"
            End If

        Else
            Textbox_Power_Burst_1_Timing.Enabled = False
            ' PowerPause needs no reset here because ClearProtocolData already left it empty.
            pProtocolDataBytes.PowerBurst1 = ""

        End If

        'Bit 5
        If CheckBox_CMD1_Power_Burst_2.Checked = True Then
            CMD_Field_1 = CMD_Field_1 + 32

            Textbox_Power_Burst_2_Timing.Enabled = True

            If IsNumeric(Textbox_Power_Burst_2_Timing.Text) AndAlso CDbl(Textbox_Power_Burst_2_Timing.Text) >= 0 Then

                ' Same split as Power Burst 1: 300 puts "01" in PowerBurst2 and "2C" in
                ' toffLowLSB.
                If CInt(Textbox_Power_Burst_2_Timing.Text) < 65536 Then

                    Power_Burst_2_Timing_LB = CUInt(Textbox_Power_Burst_2_Timing.Text) And &HFF
                    Power_Burst_2_Timing_HB = (CUInt(Textbox_Power_Burst_2_Timing.Text) And &HFF00) / 256

                    pProtocolDataBytes.PowerBurst2 = Convert.ToString(Power_Burst_2_Timing_HB, 16).PadLeft(2, "0").ToUpper
                    pProtocolDataBytes.toffLowLSB = Convert.ToString(Power_Burst_2_Timing_LB, 16).PadLeft(2, "0").ToUpper

                Else
                    pProtocolDataBytes.PowerBurst2 = "FF"
                    pProtocolDataBytes.toffLowLSB = "FF"
                End If
            Else
                pProtocolDataBytes.PowerBurst2 = "??"
                pProtocolDataBytes.toffLowLSB = "??"
            End If

        Else
            Textbox_Power_Burst_2_Timing.Enabled = False
            ' toffLowLSB likewise stays empty from ClearProtocolData.
            pProtocolDataBytes.PowerBurst2 = ""
        End If

        'Bit 6
        If CheckBox_CMD1_Data.Checked = True Then
            TextBox_Data_Data.Enabled = True
            TextBox_Data_TX_Bits.Enabled = True
            TextBox_Data_DataLength.Enabled = True

            CMD_Field_1 = CMD_Field_1 + 64
            ' Byte count of the hex text, rounding an odd digit count up: "ABC" gives (3 + 1) \ 2
            ' = 2. It is shown in the DataLength box.
            X = (Len(TextBox_Data_Data.Text) + 1) \ 2
            TextBox_Data_DataLength.Text = X

            ' Data(0) carries the TX bit count in hex, "00" when the box is blank: 12 gives "0C".
            If Len(TextBox_Data_TX_Bits.Text) = 0 Then
                pProtocolDataBytes.Data(0) = "00"
            ElseIf Not IsNumeric(TextBox_Data_TX_Bits.Text) Then
                pProtocolDataBytes.Data(0) = "??"
            Else
                pProtocolDataBytes.Data(0) = Hex(CLng(TextBox_Data_TX_Bits.Text)).PadLeft(2, "0")
            End If

            ' A single digit is padded to one byte, so "7" becomes "07", and the expected RX count
            ' follows directly in Data(2).
            If Len(TextBox_Data_Data.Text) = 1 Then
                pProtocolDataBytes.Data(1) = Mid(TextBox_Data_Data.Text, 1, 1).PadLeft(2, "0")
                If Len(TextBox_Expected_RX_Bytes.Text) = 0 Then
                    pProtocolDataBytes.Data(2) = "00"
                ElseIf Not IsNumeric(TextBox_Expected_RX_Bytes.Text) Then
                    pProtocolDataBytes.Data(2) = "??"
                Else
                    pProtocolDataBytes.Data(2) = Hex(TextBox_Expected_RX_Bytes.Text).PadLeft(2, "0")
                End If
            Else
                j = 1
                ' Walks the hex text from its end in steps of two, storing bytes last pair first
                ' from Data(1): "1234" gives 34 then 12. For an odd length the loop reaches i = 2
                ' and pads the lone leading digit, so "ABC" gives BC then 0A. Empty text skips the
                ' loop and leaves j at 1.
                For i = Len(TextBox_Data_Data.Text) - 1 To 1 Step -2
                    pProtocolDataBytes.Data(j) = Mid(TextBox_Data_Data.Text, i, 2)
                    j = j + 1
                    If i = 2 Then
                        pProtocolDataBytes.Data(j) = Mid(TextBox_Data_Data.Text, 1, 1).PadLeft(2, "0")
                        j = j + 1
                        Exit For
                    End If
                Next
                ' j now points just past the last data byte, where the expected RX count goes.
                If Len(TextBox_Expected_RX_Bytes.Text) = 0 Then
                    pProtocolDataBytes.Data(j) = "00"
                ElseIf Not IsNumeric(TextBox_Expected_RX_Bytes.Text) Then
                    pProtocolDataBytes.Data(j) = "??"
                Else
                    pProtocolDataBytes.Data(j) = Hex(TextBox_Expected_RX_Bytes.Text).PadLeft(2, "0")
                End If
            End If
        Else
            TextBox_Data_Data.Enabled = False
            TextBox_Data_TX_Bits.Enabled = False
            TextBox_Data_DataLength.Enabled = False

            ' Without data, Data(0) holds the expected RX count instead, defaulting to "FF" when
            ' blank.
            If Len(TextBox_Expected_RX_Bytes.Text) = 0 Then
                pProtocolDataBytes.Data(0) = "FF"
            ElseIf Not IsNumeric(TextBox_Expected_RX_Bytes.Text) Then
                pProtocolDataBytes.Data(0) = "??"
            Else
                pProtocolDataBytes.Data(0) = Hex(TextBox_Expected_RX_Bytes.Text).PadLeft(2, "0")
            End If
        End If

        'Bit 7
        CMD_Field_1 = CMD_Field_1 + 128
        ' Because bit 7 is always added, the field ranges from "80" with nothing checked to "E8"
        ' with all three options checked.
        pProtocolDataBytes.CmdField1 = Hex(CMD_Field_1).PadLeft(2, "0")
    End Sub

    ''' <summary>
    ''' Bit 1 marks wireless sync and bit 7 is always set. Bits 3 to 5 encode downlink timing: PWM
    ''' 0, PWM Auto 8, PPM 16, BLC HDX+ 24, BLC with SOF/EOF 32 and BLC with SOF only 40. Example:
    ''' wireless sync with PPM gives 2 + 16 + 128 = 146, "92"; the largest sum, 170, fits the Byte.
    ''' </summary>
    Private Sub Build_Command_Field_2()
        Dim CMD_Field_2 As Byte = 0

        'Bit 1
        If CheckBox_CMD2_Wireless_Sync.Checked = True Then
            CMD_Field_2 = CMD_Field_2 + 2
        End If

        'Bit 3 to 6
        Select Case ComboBox_Cmd_Field_2_DownlinkTiming.Text

            Case PWM
            Case PWM_Auto
                CMD_Field_2 = CMD_Field_2 + 8
            Case PPM
                CMD_Field_2 = CMD_Field_2 + 16
            Case BLC_HDXplus
                CMD_Field_2 = CMD_Field_2 + 16 + 8
            Case BLC_Auto_SOF_EOF
                CMD_Field_2 = CMD_Field_2 + 32
            Case BLC_Auto_SOF
                CMD_Field_2 = CMD_Field_2 + 32 + 8
            ' Text matching none of the constants adds no bits, which gives the same result as
            ' PWM.
            Case Else
        End Select

        CMD_Field_2 = CMD_Field_2 + 128
        pProtocolDataBytes.CmdField2 = Hex(CMD_Field_2).PadLeft(2, "0")
    End Sub

    ''' <summary>
    ''' Bits 0 and 1 hold the TX mode (Normal 0, after downlink 1, after uplink 2) and bit 2 the
    ''' send-t_on-first flag; unlike fields 1 and 2, no high bit is set. Example: TX on after uplink
    ''' with send first checked gives 6, "06".
    ''' </summary>
    Private Sub Build_Command_Field_3()
        Dim CMD_Field_3 As Byte = 0

        Select Case ComboBox_Cmd_Field_3_Special_TX_Mode.Text

            Case TXMode_Normal
            Case TXMode_TX_on_after_downlink
                CMD_Field_3 = CMD_Field_3 + 1
            Case TXMode_TX_on_after_uplink
                CMD_Field_3 = CMD_Field_3 + 2
            Case Else
        End Select

        If CheckBox_CMD3_Send_t_on_First.Checked = True Then
            CMD_Field_3 = CMD_Field_3 + 4
        End If

        pProtocolDataBytes.CmdField3 = Hex(CMD_Field_3).PadLeft(2, "0")
    End Sub

    Private Sub CheckBox_TX_CommandMode_CMD1_FBCC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GenerateProtocolData()
    End Sub

    ''' <summary>
    ''' Here and below, each event bound with Handles rebuilds the whole frame through
    ''' GenerateProtocolData rather than patching a single field.
    ''' </summary>
    Private Sub CheckBox_TX_CommandMode_CMD1_Power_Burst_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_CMD1_Power_Burst_1.CheckedChanged
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_TX_CommandMode_CMD1_Power_Pause_Duration_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_TX_CommandMode_CMD1_Power_Burst_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_CMD1_Power_Burst_2.CheckedChanged
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_TX_CommandMode_CMD1_Data_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_CMD1_Data.CheckedChanged
        GenerateProtocolData()
    End Sub

    Private Sub Textbox_TX_CommandMode_Power_Burst_1_Timing_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Textbox_Power_Burst_1_Timing.TextChanged
        GenerateProtocolData()
    End Sub

    Private Sub Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GenerateProtocolData()
    End Sub

    Private Sub Textbox_TX_CommandMode_Power_Power_Burst_2_Timing_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Textbox_Power_Burst_2_Timing.TextChanged
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_TX_CommandMode_CMD2_Special_Write_Timing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_TX_CommandMode_CMD2_Wireless_Sync_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_CMD2_Wireless_Sync.CheckedChanged
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_TX_CommandMode_CMD2_DBCC_Calculation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GenerateProtocolData()
    End Sub

    Private Sub Textbox_TX_CommandMode_Power_toffLow_Timing_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GenerateProtocolData()
    End Sub

    Private Sub Textbox_TX_CommandMode_Power_tonLow_Timing_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GenerateProtocolData()
    End Sub

    Private Sub Textbox_TX_CommandMode_Power_toffHigh_Timing_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GenerateProtocolData()
    End Sub

    Private Sub Textbox_TX_CommandMode_Power_tonHigh_Timing_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_CMD3_Special_TX_MODE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_CMD3_Send_t_on_First_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_CMD3_Send_t_on_First.CheckedChanged
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_CMD3_Immo_Pass_Entry_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_CMD3_Immo_Pass_Entry_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_CMD3_Send_Raw_Data_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GenerateProtocolData()
    End Sub

    Private Sub TextBox_Data_Data_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ix As Integer

        ' Assigning Text moves the caret, so its position is saved and restored around the
        ' upper-casing.
        ix = TextBox_Data_Data.SelectionStart
        TextBox_Data_Data.Text = TextBox_Data_Data.Text.ToUpper
        TextBox_Data_Data.SelectionStart = ix

        ' Non-hex text only turns the box red and returns without rebuilding, so the previous
        ' frame stays in place.
        If Utility.IsHexStr(TextBox_Data_Data.Text) = True Then
            TextBox_Data_Data.BackColor = SystemColors.Window
            GenerateProtocolData()
        Else
            TextBox_Data_Data.BackColor = Color.Tomato
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Bound to the downlink timing combo of command field 2, whatever the name says.
    ''' </summary>
    Private Sub ComboBox_TX_CommandMode_Cmd_Field_3_Bit3to6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Cmd_Field_2_DownlinkTiming.SelectedIndexChanged
        GenerateProtocolData()
    End Sub

    Private Sub TextBox_Data_TX_Bits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Data_TX_Bits.TextChanged
        GenerateProtocolData()
    End Sub

    Private Sub TextBox_Expected_RX_Bytes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GenerateProtocolData()
    End Sub

    ''' <summary>
    ''' Rebuilds without the hex check and upper-casing done in TextBox_Data_Data_TextChanged.
    ''' </summary>
    Private Sub TextBox_Data_Data_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Data_Data.TextChanged
        GenerateProtocolData()
    End Sub

    Private Sub TextBox_Expected_RX_Bytes_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Expected_RX_Bytes.TextChanged
        GenerateProtocolData()
    End Sub

    Private Sub ComboBox_Cmd_Field_3_Special_TX_Mode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Cmd_Field_3_Special_TX_Mode.SelectedIndexChanged
        GenerateProtocolData()
    End Sub
End Class
