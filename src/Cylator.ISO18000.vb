Partial Public Class Cylator
    Inherits System.Windows.Forms.Form

#Region "HDX+ ISO18000-2"

    Private Sub RadioButton_ISO18_DM64_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_ISO18_DM64.CheckedChanged

        ' InitializeComponent checks DM64 before the data box has its text; saving then would
        ' overwrite the stored 80-bit data with an empty box.
        If Not FormLoaded Then Exit Sub

        ' Only DM64 is handled: a switch unchecks one radio and checks the other, so this runs
        ' once per switch. The box keeps the data of the mode just left.
        If RadioButton_ISO18_DM64.Checked Then
            Last_ISO18_Data80 = TextBox_ISO18_ProgData.Text
            TextBox_ISO18_ProgData.MaxLength = 16
            TextBox_ISO18_ProgData.Text = Last_ISO18_Data64
            Label_ISO18_Prog_Data_Help.Text = "Hex (8 Bytes)"
        Else
            Last_ISO18_Data64 = TextBox_ISO18_ProgData.Text
            TextBox_ISO18_ProgData.MaxLength = 20
            TextBox_ISO18_ProgData.Text = Last_ISO18_Data80
            Label_ISO18_Prog_Data_Help.Text = "Hex (10 Bytes)"
        End If

        Label_ISO18_ReadData_Help.Text = Label_ISO18_Prog_Data_Help.Text

        ' In 80-bit mode the ten bytes are all data, so there is no CRC to show.
        Label_ISO18_ProgCRC.Visible = RadioButton_ISO18_DM64.Checked
        TextBox_ISO18_ProgCRC.Visible = RadioButton_ISO18_DM64.Checked
        Label_ISO18_ProgCRC_Help.Visible = RadioButton_ISO18_DM64.Checked
        Label_ISO18_ReadCRC.Visible = RadioButton_ISO18_DM64.Checked
        TextBox_ISO18_ReadCRC.Visible = RadioButton_ISO18_DM64.Checked
        Label_ISO18_ReadCRC_Help.Visible = RadioButton_ISO18_DM64.Checked

    End Sub

    Private Sub Button_ISO18_CheckType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ISO18_CheckType.Click

        Dim ReaderReply As String
        Dim Status As Integer

        ' The hidden legacy control builds its frame with the CMD2 page still enabled while it is
        ' constructed; an update rebuilds its default charge-only read frame (01 02 08 32 38).
        ClsLegacy_Cylator_LMP1.UpdateProtocol = True
        ReaderReply = SendReceive_ReaderCommand(ClsLegacy_Cylator_LMP1.ProtocolString)

        Button_ISO18_Prog.Enabled = False

        If ReaderReply = "?" Then
            TB_ISO18_TrpType.Text = "Communication Error"
            Exit Sub
        End If

        CheckBCC(ReaderReply)

        ' Decode_RX names the type from the status byte of the reply in TB_Tab_RX_RX.
        TB_Tab_RX_RX.Text = ReaderReply
        Decode_RX()
        TB_ISO18_TrpType.Text = TB_Tab_RX_Statustext.Text

        Status = HexToByte(Mid(ReaderReply, 5, 2))

        ' Exactly 03 is No Read; any other answer came from a transponder.
        If Status <> 3 Then
            If (Status And 3) = 0 Then RadioButton_ISO18_RO.Checked = True
            If (Status And 3) = 1 Then RadioButton_ISO18_RW.Checked = True
            Button_ISO18_Prog.Enabled = True
        End If

    End Sub

    Private Sub Button_ISO18_Prog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ISO18_Prog.Click

        Dim ProgData As String = TextBox_ISO18_ProgData.Text
        Dim ReaderCommand As String
        Dim ReaderReply As String
        Dim CRC16 As String
        Dim BCC As Integer
        Dim i As Integer

        TextBox_ISO18_ProgStatus.Text = ""
        TextBox_ISO18_ProgCRC.Text = ""

        If RadioButton_ISO18_DM64.Checked Then
            If Not CheckAID(ProgData) Then
                MessageBox.Show("Data must be 16 hex characters")
                Exit Sub
            End If
            ReaderCommand = "010B800317" & ProgData    'HDX+ write AID
        Else
            If Not (Len(ProgData) = 20 And IsHexStr(ProgData)) Then
                MessageBox.Show("Data must be 20 hex characters")
                Exit Sub
            End If
            ReaderCommand = "010D800318" & ProgData    'HDX+ write R/W transponder
        End If

        ' The BCC is the XOR of every byte after the start byte.
        For i = 1 To Len(ReaderCommand) / 2 - 1
            BCC = BCC Xor HexToByte(Mid(ReaderCommand, i * 2 + 1, 2))
        Next

        ReaderReply = SendReceive_ReaderCommand(ReaderCommand & DecToHexByte(BCC))

        If ReaderReply = "?" Then
            TextBox_ISO18_ProgStatus.Text = "Communication Error"
            Exit Sub
        End If

        CheckBCC(ReaderReply)

        ' S1 S2 follow the start and length bytes; both are 00 when the write worked.
        If Mid(ReaderReply, 5, 4) <> "0000" Then
            TextBox_ISO18_ProgStatus.Text = "Status " & Mid(ReaderReply, 5, 4)
            Exit Sub
        End If

        TextBox_ISO18_ProgStatus.Text = "OK"

        If RadioButton_ISO18_DM64.Checked Then
            ' The ID goes into the CRC byte by byte, each LSB first, as CheckAID converts it
            ' (HexToBin). The CRC comes out LSB first and is shown low byte first, as the reader
            ' sends it.
            CRC16 = Calc_HDX_CRC_16(HexToBin(ProgData, 64))
            TextBox_ISO18_ProgCRC.Text = BinToHex2(Mid(CRC16, 1, 8)) & BinToHex2(Mid(CRC16, 9, 8))
            Last_ISO18_Data64 = ProgData
        Else
            Last_ISO18_Data80 = ProgData
        End If

    End Sub

    Private Sub Button_ISO18_Read_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ISO18_Read.Click

        Dim ReaderReply As String

        TextBox_ISO18_ReadCRC.Text = ""
        TextBox_ISO18_ReadData.Text = ""

        ReaderReply = SendReceive_ReaderCommand("010380030080")    'HDX+ charge only read (Easy Code Mode)

        If ReaderReply = "?" Then
            TextBox_ISO18_ReadData.Text = "Communication Error"
        Else
            CheckBCC(ReaderReply)

            ' 01 0C S1 S2 CRC(2) ID(8) BCC is 30 characters.
            If Mid(ReaderReply, 5, 4) <> "0000" Or Len(ReaderReply) <> 30 Then
                TextBox_ISO18_ReadData.Text = "Status " & Mid(ReaderReply, 5, 4)
            ElseIf RadioButton_ISO18_DM64.Checked Then
                TextBox_ISO18_ReadCRC.Text = Mid(ReaderReply, 9, 4)
                TextBox_ISO18_ReadData.Text = Mid(ReaderReply, 13, 16)
            Else
                TextBox_ISO18_ReadData.Text = Mid(ReaderReply, 9, 20)
            End If
        End If

        ' Get_Lowbit_Frequency returns Hz; the box is labelled kHz.
        If CheckBox_ISO18_DispLowBitFreq.Checked Then
            TextBox_ISO18_LowBitFreq.Text = Get_Lowbit_Frequency() / 1000
        Else
            TextBox_ISO18_LowBitFreq.Text = ""
        End If

    End Sub

#End Region

End Class
