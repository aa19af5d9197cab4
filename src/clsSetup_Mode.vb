Public Class clsSetup_Mode

    'This user control reads and writes the reader's setup registers (command 83h).

    ''' <summary>
    ''' Raised at the end of every rebuild, once the BCC is in place.
    ''' </summary>
    Public Event SetupMode_Changed()

    ''' <summary>
    ''' Start, CmdLength, CmdField1 (83), CmdField2 (register), Data(0) (FF, the value or "") and
    ''' BCC are used; the other fields stay Nothing.
    ''' </summary>
    Private pProtocolDataBytes As clsLegacy_Cylator_LMP.structProtocolData
    Private pProtocolString As String

    Private Delegate Sub GenStr(ByRef Result As Object, ByRef Resultstring As Object)

    ''' <summary>
    ''' One entry per combo item, in the same order. ReadFF marks the read form 01 03 83 RR FF,
    ''' OneByte the registers that may be written, as Reader_Status.vb reads them.
    ''' </summary>
    Private Structure structRegister
        Dim Register As String
        Dim ReadFF As Boolean
        Dim OneByte As Boolean
        Dim Decode As GenStr
    End Structure
    Private Registers As New List(Of structRegister)

    Public ReadOnly Property ProtocolString() As String
        Get
            Return pProtocolString
        End Get
    End Property

    ''' <summary>
    ''' The reply between the length byte and the BCC, as hex. Setup replies carry no status byte.
    ''' A write is acknowledged with 01 (Cylator.DstAesMemoryEsr.vb, DSTAES_Setup_SOF_Pattern); a
    ''' read is decoded for the selected register.
    ''' </summary>
    Public WriteOnly Property ReturnValues() As String
        Set(ByVal value As String)
            ' GenStr_* may overwrite their first argument with "COM Error", so they get a copy.
            Dim Result As Object = value
            Dim Resultstring As Object = ""

            TextBox_Reply.Text = value
            If Not Utility.IsHexStr(value) Then
                ' Text such as "RX error" reaches here cut to its middle characters.
                Resultstring = "Communication error"
            ElseIf RadioButton_Write.Checked Then
                If value = "01" Then Resultstring = "Write accepted" Else Resultstring = "Wrong Reader Response"
            Else
                Registers(ComboBox_Register.SelectedIndex).Decode(Result, Resultstring)
            End If
            TextBox_Decoded.Text = Resultstring
        End Set
    End Property

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Texts as Reader_Status.vb labels them.
        AddRegister("00", "Firmware Version", False, False, AddressOf GenStr_Firmware_Version)
        AddRegister("01", "Protocol Version", False, False, AddressOf GenStr_Protocol_Version)
        AddRegister("02", "Hardware Type", False, False, AddressOf GenStr_HW_Type)
        AddRegister("03", "Serial Number", False, False, AddressOf GenStr_Serialnumber)
        AddRegister("04", "PWM (Automotive) Timing", False, False, AddressOf GenStr_PWM_Timing)
        AddRegister("06", "PWM RW MPT Timing", False, False, AddressOf GenStr_PWM_RW_Timing)
        AddRegister("08", "PPM Timing", False, False, AddressOf GenStr_PPM_Timing)
        AddRegister("0A", "BLC (HDX+) Timing", False, False, AddressOf GenStr_BLC_HDXplus_Timing)
        AddRegister("0C", "BLC (Automotive) Timing", False, False, AddressOf GenStr_BLC_Auto_Timing)
        AddRegister("11", "Duration Power Burst 1", False, False, AddressOf GenStr_Duration_Powerburst1)
        AddRegister("13", "Duration Power Burst 2", False, False, AddressOf GenStr_Duration_Powerburst2)
        AddRegister("20", "Downlink CRC HDX+", True, True, AddressOf GenStr_Downlink_CRC_HDXplus)
        AddRegister("21", "Uplink CRC HDX+", True, True, AddressOf GenStr_Uplink_CRC_HDXplus)
        AddRegister("23", "Check RW Data CRC", True, True, AddressOf GenStr_Check_RW_DataCRC_ECM)
        AddRegister("24", "Check MPT Data BCC", True, True, AddressOf GenStr_Check_MPT_DataBCC_ECM)
        AddRegister("25", "BLC (Auto) SOF Pattern", True, True, AddressOf GenStr_BLC_Auto_SOF_Pattern)
        AddRegister("40", "Serial Port Speed", True, True, AddressOf GenStr_Serial_Port_Speed)
        AddRegister("45", "Duration of OKT Signal", True, True, AddressOf GenStr_OKT_Signal_Timing)
        AddRegister("46", "STAT Signal Mode", True, True, AddressOf GenStr_STAT_Signal_Mode)
        AddRegister("47", "Status SIG_IN_0", False, True, AddressOf GenStr_Status_SIG_IN0)
        AddRegister("48", "Status SIG_IN_1", False, True, AddressOf GenStr_Status_SIG_IN1)
        AddRegister("49", "Status SIG_OUT_0", True, True, AddressOf GenStr_Status_SIG_OUT0)
        AddRegister("4A", "Status SIG_OUT_1", True, True, AddressOf GenStr_Status_SIG_OUT1)
        AddRegister("4B", "BSP send Low Bit Freq", True, True, AddressOf GenStr_BSP_send_LowBitFreq)
        AddRegister("4C", "Demod. Threshold Mode", True, True, AddressOf GenStr_Demodulation_Threshold)
        AddRegister("4D", "External Power RFM", True, True, AddressOf GenStr_External_RFM)
        AddRegister("F0", "FW Build Date & Time", False, False, AddressOf GenStr_Build_DateTime)

        ' Raises SelectedIndexChanged, so the firmware read frame is built here already.
        ComboBox_Register.SelectedIndex = 0
    End Sub

    Private Sub AddRegister(ByVal Register As String, ByVal Text As String, ByVal ReadFF As Boolean, ByVal OneByte As Boolean, ByVal Decode As GenStr)
        Registers.Add(New structRegister With {.Register = Register, .ReadFF = ReadFF, .OneByte = OneByte, .Decode = Decode})
        ComboBox_Register.Items.Add("0x" & Register & "  " & Text)
    End Sub

    ' Builds 01 LEN 83 RR [FF | value] BCC.
    Private Sub BuildProtocolString()
        Dim i, j As Int32

        ' The designer's value text fires TextChanged before any register is listed.
        If ComboBox_Register.SelectedIndex < 0 Then Exit Sub
        Dim Reg As structRegister = Registers(ComboBox_Register.SelectedIndex)

        pProtocolDataBytes.Start = "01"
        pProtocolDataBytes.CmdField1 = "83"
        pProtocolDataBytes.CmdField2 = Reg.Register
        ReDim pProtocolDataBytes.Data(0)
        If RadioButton_Write.Checked Then
            pProtocolDataBytes.Data(0) = TextBox_Value.Text.PadLeft(2, "0"c)
        ElseIf Reg.ReadFF Then
            pProtocolDataBytes.Data(0) = "FF"
        Else
            pProtocolDataBytes.Data(0) = ""
        End If

        pProtocolString = pProtocolDataBytes.CmdField1 & pProtocolDataBytes.CmdField2 & pProtocolDataBytes.Data(0)
        ' CmdLength counts the bytes after Start and CmdLength, before the BCC.
        pProtocolDataBytes.CmdLength = Hex(Len(pProtocolString) \ 2).PadLeft(2, "0"c)
        pProtocolString = pProtocolDataBytes.Start & pProtocolDataBytes.CmdLength & pProtocolString
        ' calculate BCC: starting i at 1 leaves the Start byte out of the XOR.
        j = 0
        For i = 1 To Len(pProtocolString)
            j = j Xor Utility.HexToByte(Mid(pProtocolString, i * 2 + 1, 2))
        Next

        pProtocolDataBytes.BCC = Mid(Utility.DecToHex(j), 3, 2)
        pProtocolString = pProtocolString & pProtocolDataBytes.BCC
        RaiseEvent SetupMode_Changed()
    End Sub

    Private Sub ComboBox_Register_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Register.SelectedIndexChanged
        ' Only the 1-byte registers can be written.
        RadioButton_Write.Enabled = Registers(ComboBox_Register.SelectedIndex).OneByte
        If Not RadioButton_Write.Enabled Then RadioButton_Read.Checked = True
        BuildProtocolString()
    End Sub

    ' Read and Write are one group, so this runs on every switch between them.
    Private Sub RadioButton_Write_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_Write.CheckedChanged
        TextBox_Value.Enabled = RadioButton_Write.Checked
        BuildProtocolString()
    End Sub

    Private Sub TextBox_Value_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Value.TextChanged
        ' Assigning Text moves the caret, so its position is restored after upper-casing.
        Dim prevSelStart As Integer = TextBox_Value.SelectionStart
        TextBox_Value.Text = TextBox_Value.Text.ToUpper
        TextBox_Value.SelectionStart = prevSelStart
        ' Invalid hex only turns the box red. The frame is not rebuilt and keeps the last valid
        ' value.
        If Utility.IsHexStr(TextBox_Value.Text) Then
            TextBox_Value.BackColor = SystemColors.Control
            BuildProtocolString()
        Else
            TextBox_Value.BackColor = Color.Tomato
        End If
    End Sub

End Class
