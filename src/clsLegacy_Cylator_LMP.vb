' Turns the settings of a Windows Forms control into a command frame written as a string of
' two-character hex pairs, and exposes both the frame and its parts. Each handled check box, combo
' box or text box change (the data text box only when its text is hex) and each assignment to
' UpdateProtocol runs GenerateProtocolData. That method clears the parts, fills command field 1
' with its option bytes, fills command field 2 with its timing bytes, then joins everything in
' BuildProtocolString. The join patches in the byte count, appends an XOR check byte and raises
' LegacyCylator_Changed. Optional parts left empty drop out of the frame, and invalid entries
' appear as the markers "??" or "<>" instead of hex digits.
#Region " Imports "

Imports System.Windows.Forms

#End Region

''' <summary>
''' The constructor hides the second command field tab until the expansion check box is ticked.
''' Callers read the results through ProtocolBytes, ProtocolString and the LegacyCylator_Changed
''' event.
''' </summary>
Public Class clsLegacy_Cylator_LMP

#Region " Change Event "

    ''' <summary>
    ''' Raised at the end of each BuildProtocolString, after the length byte and the BCC are in
    ''' place, so handlers read the finished ProtocolString.
    ''' </summary>
    Public Event LegacyCylator_Changed()

#End Region

#Region " Public Structures "

    ''' <summary>
    ''' Each member holds one frame byte as two hex characters, an empty string when that part is
    ''' left out, or a marker such as "??" or "&lt;&gt;" for invalid input. The members are joined
    ''' in declaration order.
    ''' </summary>
    Public Structure structProtocolData
        Public Start As String
        Public CmdLength As String
        Public CmdField1 As String
        Public CmdField2 As String
        Public CmdField3 As String
        Public PowerBurst1 As String
        Public PowerPause As String
        Public PowerBurst2 As String
        ''' <summary>
        ''' The 16-bit timings are stored LSB first, so 1700 (hex 06A4) appears in the frame as
        ''' "A406".
        ''' </summary>
        Public toffLowLSB As String
        Public toffLowMSB As String
        Public tonLowLSB As String
        Public tonLowMSB As String
        Public toffHighLSB As String
        Public toffHighMSB As String
        Public tonHighLSB As String
        Public tonHighMSB As String
        ''' <summary>
        ''' Number of data bytes in hex. It is "00" when data is on but the text box is empty, and
        ''' empty when the data option is off.
        ''' </summary>
        Public DataLenght As String
        ''' <summary>
        ''' Holds the data bytes in reverse order of the typed hex text, last pair first.
        ''' ClearProtocolData sizes it to 19 entries, and indices 0 to 17 are the ones cleared and
        ''' appended.
        ''' </summary>
        Public Data() As String
        Public BCC As String
    End Structure

#End Region

#Region " Private Variables "

    ''' <summary>
    ''' Rebuilt on each GenerateProtocolData pass. ProtocolBytes hands out a copy of this structure,
    ''' but the copy shares the same Data array.
    ''' </summary>
    Private pProtocolDataBytes As structProtocolData
    ''' <summary>
    ''' Concatenation of the structure's fields, ending with the BCC.
    ''' </summary>
    Private pProtocolString As String

#End Region

#Region " Read-Only Properties "

    ''' <summary>
    ''' Protocol data as structured values.
    ''' </summary>
    Public ReadOnly Property ProtocolBytes() As structProtocolData
        Get
            Return pProtocolDataBytes
        End Get
    End Property

    ''' <summary>
    ''' Complete protocol data as string.
    ''' </summary>
    Public ReadOnly Property ProtocolString() As String
        Get
            Return pProtocolString
        End Get
    End Property

    ''' <summary>
    ''' Used in Cylator tab to initiate an ObjectUpdate of this control.
    ''' </summary>
    Public WriteOnly Property UpdateProtocol() As Boolean
        Set(ByVal value As Boolean)
            'Nur dieser Methoden-Aufruf ist in der Cylator tab notwendig
            RaiseEvent LegacyCylatorUpdate()
        End Set
    End Property
#End Region

#Region " Subsroutines "

    ''' <summary>
    ''' Links the UpdateProtocol setter to GenerateProtocolData. The assigned Boolean is ignored, so
    ''' any assignment triggers a full rebuild.
    ''' </summary>
    Private Event LegacyCylatorUpdate()

    ''' <summary>
    ''' Setting SelectedIndex and checking power burst 1 can raise their change handlers, which
    ''' rebuild the frame during construction. The second command field tab is then taken out of the
    ''' TabControl and kept in TempCmd2Tab, so the expansion check box can put it back at index 1.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer
        InitializeComponent()
        ComboBox_TX_CommandMode_CMD1_Mode_Cmd.SelectedIndex = 0
        ' Requirement 002_03
        CheckBox_TX_CommandMode_CMD1_Power_Burst_1.Checked = True
        ' Must run after InitializeComponent so the page exists. The expansion handler relies on
        ' this page being stored before its first reinsertion.
        TempCmd2Tab = TabControl_TX_CommandMode_Command_Fields.TabPages(1)
        TabControl_TX_CommandMode_Command_Fields.TabPages.RemoveAt(1)
        ' Build_Command_Field_2 tests this flag, not whether the tab is present, to decide whether
        ' CmdField2 and the timing bytes are written.
        TabPage_TX_CommandMode_Command_Field_2.Enabled = False
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ' This routine builds the Cylator CMD Protocol 
    Private Sub BuildProtocolString()
        Dim i, j As Int32

        ' Parts left empty by the builders add nothing, so only enabled options take up space.
        ' CmdLength is still "00" here and is patched below.
        Me.pProtocolString = pProtocolDataBytes.Start & pProtocolDataBytes.CmdLength _
            & pProtocolDataBytes.CmdField1 & pProtocolDataBytes.CmdField2 & pProtocolDataBytes.CmdField3 _
            & pProtocolDataBytes.PowerBurst1 & pProtocolDataBytes.PowerPause & pProtocolDataBytes.PowerBurst2 _
            & pProtocolDataBytes.toffLowLSB & pProtocolDataBytes.toffLowMSB _
            & pProtocolDataBytes.tonLowLSB & pProtocolDataBytes.tonLowMSB _
            & pProtocolDataBytes.toffHighLSB & pProtocolDataBytes.toffHighMSB _
            & pProtocolDataBytes.tonHighLSB & pProtocolDataBytes.tonHighMSB _
            & pProtocolDataBytes.DataLenght
        ' Only Data(0) to Data(17) are appended, so at most 18 data bytes reach the frame.
        For i = 0 To 17 ' old Max -> 18
            pProtocolString = pProtocolString & pProtocolDataBytes.Data(i)
        Next

        ' Counts the bytes after Start and CmdLength: the character count minus those four
        ' characters, halved. Example: "01"+"00"+"08"+"32" is 8 characters, giving (8-4)\2 = 2,
        ' written as "02".
        pProtocolDataBytes.CmdLength = Hex((Len(ProtocolString) - 4) \ 2).PadLeft(2, "0"c)
        ' Splices the new length over characters 3 and 4. With the example above, the string
        ' becomes "01020832".
        pProtocolString = Mid(pProtocolString, 1, 2) & pProtocolDataBytes.CmdLength & Mid(pProtocolString, 5, Len(pProtocolString) - 4)
        ' calculate BCC:
        j = 0
        ' XORs the two-character pairs read from character 3 onward, so Start is left out and
        ' CmdLength is included. For the pairs 02, 08 and 32 the running value ends at hex 38.
        For i = 1 To Len(ProtocolString)
            j = j Xor Utility.HexToByte(Mid(ProtocolString, i * 2 + 1, 2))
        Next

        ' Keeps characters 3 and 4 of Utility.DecToHex's result as the BCC, which is appended as
        ' the final pair.
        pProtocolDataBytes.BCC = Mid(Utility.DecToHex(j), 3, 2)
        pProtocolString = pProtocolString & pProtocolDataBytes.BCC
        RaiseEvent LegacyCylator_Changed()
    End Sub

    ''' <summary>
    ''' Runs on the private event raised by the UpdateProtocol setter.
    ''' </summary>
    Private Sub LegacyCylator_LegacyCylatorUpdate() Handles Me.LegacyCylatorUpdate
        GenerateProtocolData()
    End Sub

    Private Sub ComboBox_TX_CommandMode_CMD1_Mode_Cmd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles ComboBox_TX_CommandMode_CMD1_Mode_Cmd.SelectedIndexChanged
        GenerateProtocolData()
    End Sub

    ''' <summary>
    ''' The order matters. Clearing first drops the parts of options that are now off, and both
    ''' field builders must finish before BuildProtocolString joins and measures the parts.
    ''' </summary>
    Private Sub GenerateProtocolData()
        ClearProtocolData()
        Build_Command_Field_1()
        Build_Command_Field_2()
        BuildProtocolString()
    End Sub

    Private Sub ClearProtocolData()
        ' ReDim Preserve creates the array on the first call and keeps 19 entries after that.
        ReDim Preserve pProtocolDataBytes.Data(18)

        ' Start is the only fixed byte. CmdLength is a placeholder until BuildProtocolString
        ' patches it.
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

        For intIndex As Int32 = 0 To 17 ' old Max -> 18
            pProtocolDataBytes.Data(intIndex) = ""
        Next
    End Sub

    ''' <summary>
    ''' Build hex string of CMD Byte 1. Use TextBox Cylator Mode CMD to calculate the value.
    ''' </summary>
    Private Sub Build_Command_Field_1()
        Dim bytTemp As Int32 = 0
        Dim intIndex, intEnd, dataLen As Int32

        ' The low two bits select the mode, and the option check boxes below add bits 2 to 7.
        ' Example: Cont. Line Mode (2) with power burst 1 (8) and data (64) gives 74, written as
        ' "4A". An unlisted or missing selection leaves the mode bits at 0.
        Select Case ComboBox_TX_CommandMode_CMD1_Mode_Cmd.SelectedItem
            Case "Single"
                bytTemp = 0
            Case "Cont. Normal Mode"
                bytTemp = 1
            Case "Cont. Line Mode"
                bytTemp = 2
            Case "Send SW version"
                bytTemp = 3
        End Select

        If CheckBox_TX_CommandMode_CMD1_FBCC.Checked Then
            bytTemp = bytTemp + 4
        End If

        ' Ticking an option also enables its text box. Unticking disables the box and leaves its
        ' byte empty.
        If CheckBox_TX_CommandMode_CMD1_Power_Burst_1.Checked Then
            bytTemp = bytTemp + 8
            Textbox_TX_CommandMode_Power_Burst_1_Timing.Enabled = True
            ' TryParse only tests the text. The value is then read again with CDbl and
            ' Convert.ToByte.
            If UInteger.TryParse(Textbox_TX_CommandMode_Power_Burst_1_Timing.Text, Nothing) Then
                ' Values of 256 or more are clamped to "FF". Text that is no whole number is sent as
                ' the "??" marker. Example: "50" gives "32".
                If CDbl(Textbox_TX_CommandMode_Power_Burst_1_Timing.Text) < 256 Then
                    pProtocolDataBytes.PowerBurst1 = Convert.ToString(Convert.ToByte(Textbox_TX_CommandMode_Power_Burst_1_Timing.Text), 16).PadLeft(2, "0"c).ToUpper
                Else
                    pProtocolDataBytes.PowerBurst1 = "FF"
                End If
            Else
                pProtocolDataBytes.PowerBurst1 = "??"
            End If
        Else
            Textbox_TX_CommandMode_Power_Burst_1_Timing.Enabled = False
            pProtocolDataBytes.PowerBurst1 = ""
        End If

        ' Pause and power burst 2 follow the same parse rules as power burst 1, with the same "FF"
        ' clamp and "??" marker.
        If CheckBox_TX_CommandMode_CMD1_Power_Pause_Duration.Checked Then
            bytTemp = bytTemp + 16
            Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing.Enabled = True
            If UInteger.TryParse(Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing.Text, Nothing) Then
                If CDbl(Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing.Text) < 256 Then
                    pProtocolDataBytes.PowerPause = Convert.ToString(Convert.ToByte(Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing.Text), 16).PadLeft(2, "0"c).ToUpper
                Else
                    pProtocolDataBytes.PowerPause = "FF"
                End If
            Else
                pProtocolDataBytes.PowerPause = "??"
            End If
        Else
            Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing.Enabled = False
            pProtocolDataBytes.PowerPause = ""
        End If

        If CheckBox_TX_CommandMode_CMD1_Power_Burst_2.Checked Then
            bytTemp = bytTemp + 32
            Textbox_TX_CommandMode_Power_Power_Burst_2_Timing.Enabled = True
            If UInteger.TryParse(Textbox_TX_CommandMode_Power_Power_Burst_2_Timing.Text, Nothing) Then
                If CDbl(Textbox_TX_CommandMode_Power_Power_Burst_2_Timing.Text) < 256 Then
                    pProtocolDataBytes.PowerBurst2 = Convert.ToString(Convert.ToByte(Textbox_TX_CommandMode_Power_Power_Burst_2_Timing.Text), 16).PadLeft(2, "0"c).ToUpper
                Else
                    pProtocolDataBytes.PowerBurst2 = "FF"
                End If
            Else
                pProtocolDataBytes.PowerBurst2 = "??"
            End If
        Else
            Textbox_TX_CommandMode_Power_Power_Burst_2_Timing.Enabled = False
            pProtocolDataBytes.PowerBurst2 = ""
        End If

        ' The data bytes follow the timing bytes in the frame. When this option is off, DataLenght
        ' and Data stay as cleared and drop out.
        If CheckBox_TX_CommandMode_CMD1_Data.Checked Then
            TextBox_Data_Data.Enabled = True
            TextBox_Data_DataLength.Enabled = True
            bytTemp = bytTemp + 64
            pProtocolDataBytes.DataLenght = "00"

            ' New length calculation: 03_002_06
            dataLen = (Len(TextBox_Data_Data.Text) + 1) \ 2
            ' Shows the byte count in decimal while DataLenght gets it in hex. "ABC" gives (3+1)\2
            ' = 2, because an odd digit count rounds up for the padded leading digit.
            TextBox_Data_DataLength.Text = CStr(dataLen)
            pProtocolDataBytes.DataLenght = Hex(dataLen).PadLeft(2, "0"c)

            ' A single digit is padded to one byte, so "A" becomes "0A". An empty text skips the
            ' loop below, leaving DataLenght "00" and no data bytes.
            If Len(TextBox_Data_Data.Text) = 1 Then
                pProtocolDataBytes.Data(0) = Mid(TextBox_Data_Data.Text, 1, 1).PadLeft(2, "0"c)
            Else
                intIndex = 0
                ' Walks pairs from the end of the text, so the last two digits go to Data(0).
                ' Example: "ABCDE" gives Data(0)="DE" and Data(1)="BC", and the leftover leading
                ' digit becomes Data(2)="0A". Even lengths end with intEnd = 1, which takes the
                ' first pair whole.
                For intEnd = Len(TextBox_Data_Data.Text) - 1 To 1 Step -2
                    pProtocolDataBytes.Data(intIndex) = Mid(TextBox_Data_Data.Text, intEnd, 2)
                    intIndex = intIndex + 1
                    ' intEnd reaches 2 only for odd lengths, where one leading digit remains and
                    ' is padded to a byte.
                    If intEnd = 2 Then
                        pProtocolDataBytes.Data(intIndex) = Mid(TextBox_Data_Data.Text, 1, 1).PadLeft(2, "0"c)
                        Exit For
                    End If
                Next
            End If
        Else
            TextBox_Data_Data.Enabled = False
            TextBox_Data_DataLength.Enabled = False
        End If

        ' Sets bit 7. The expansion handler separately shows and enables the field 2 tab, which is
        ' what Build_Command_Field_2 checks.
        If CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion.Checked Then
            bytTemp = bytTemp + 128
        End If

        ' The value is at most 255, so padding to two characters always yields one byte.
        pProtocolDataBytes.CmdField1 = Hex(bytTemp).PadLeft(2, "0"c)
    End Sub


    ''' <summary>
    ''' Build hex string of CMD Byte 2 and tonLow, toffLow, toffHigh, tonHigh
    ''' </summary>
    Private Sub Build_Command_Field_2()
        Dim bytTemp As Byte = 0

        ' This flag follows the expansion check box. When it is off, CmdField2 is empty and the
        ' timing bytes stay cleared, so none of them reach the frame.
        If TabPage_TX_CommandMode_Command_Field_2.Enabled Then
            ' Bit 0 also fills the four 16-bit timing values. Without it, those eight bytes stay
            ' empty.
            If CheckBox_TX_CommandMode_CMD2_Special_Write_Timing.Checked Then
                bytTemp = CByte(bytTemp + 1)
                Special_Write_Timing_Data()
            End If

            If CheckBox_TX_CommandMode_CMD2_Wireless_Sync.Checked Then
                bytTemp = CByte(bytTemp + 2)
            End If

            If CheckBox_TX_CommandMode_CMD2_DBCC_Calculation.Checked Then
                bytTemp = CByte(bytTemp + 4)
            End If

            ' The value is at most 7, so the result runs from "00" to "07".
            pProtocolDataBytes.CmdField2 = Hex(bytTemp).PadLeft(2, "0"c)
        Else
            pProtocolDataBytes.CmdField2 = ""
        End If
    End Sub

    ''' <summary>
    ''' Fills toffLow, tonLow, toffHigh and tonHigh in that order, splitting each into LSB and MSB
    ''' pairs taken from a four-digit hex string.
    ''' </summary>
    Private Sub Special_Write_Timing_Data()
        Dim strTemp0, strTemp1, strTemp2, strTemp3 As String

        If UInteger.TryParse(Textbox_TX_CommandMode_Power_toffLow_Timing.Text, Nothing) Then
            ' Accepted range is 28 to 2044. Out-of-range values give "<>" in both bytes and
            ' text that is no whole number gives "??". Example: 1700 gives "06A4", so LSB "A4" and MSB "06".
            If CDbl(Textbox_TX_CommandMode_Power_toffLow_Timing.Text) >= 28 And CDbl(Textbox_TX_CommandMode_Power_toffLow_Timing.Text) <= 2044 Then
                ' Padding to four digits means the MSB and LSB can always be taken as characters
                ' 1-2 and 3-4. For example, 28 gives "001C", so LSB "1C" and MSB "00".
                strTemp0 = Convert.ToString(Convert.ToUInt16(Textbox_TX_CommandMode_Power_toffLow_Timing.Text), 16).PadLeft(4, "0"c).ToUpper
                pProtocolDataBytes.toffLowLSB = Mid(strTemp0, 3, 2)
                pProtocolDataBytes.toffLowMSB = Mid(strTemp0, 1, 2)
            Else
                pProtocolDataBytes.toffLowLSB = "<>"
                pProtocolDataBytes.toffLowMSB = "<>"
            End If
        Else
            pProtocolDataBytes.toffLowLSB = "??"
            pProtocolDataBytes.toffLowMSB = "??"
        End If

        ' tonLow, toffHigh and tonHigh use the same range and marker rules as toffLow.
        If UInteger.TryParse(Textbox_TX_CommandMode_Power_tonLow_Timing.Text, Nothing) Then
            If CDbl(Textbox_TX_CommandMode_Power_tonLow_Timing.Text) >= 28 And CDbl(Textbox_TX_CommandMode_Power_tonLow_Timing.Text) <= 2044 Then
                strTemp1 = Convert.ToString(Convert.ToUInt16(Textbox_TX_CommandMode_Power_tonLow_Timing.Text), 16).PadLeft(4, "0"c).ToUpper
                pProtocolDataBytes.tonLowLSB = Mid(strTemp1, 3, 2)
                pProtocolDataBytes.tonLowMSB = Mid(strTemp1, 1, 2)
            Else
                pProtocolDataBytes.tonLowLSB = "<>"
                pProtocolDataBytes.tonLowMSB = "<>"
            End If
        Else
            pProtocolDataBytes.tonLowLSB = "??"
            pProtocolDataBytes.tonLowMSB = "??"
        End If

        If UInteger.TryParse(Textbox_TX_CommandMode_Power_toffHigh_Timing.Text, Nothing) Then
            If CDbl(Textbox_TX_CommandMode_Power_toffHigh_Timing.Text) >= 28 And CDbl(Textbox_TX_CommandMode_Power_toffHigh_Timing.Text) <= 2044 Then
                strTemp2 = Convert.ToString(Convert.ToUInt16(Textbox_TX_CommandMode_Power_toffHigh_Timing.Text), 16).PadLeft(4, "0"c).ToUpper
                pProtocolDataBytes.toffHighLSB = Mid(strTemp2, 3, 2)
                pProtocolDataBytes.toffHighMSB = Mid(strTemp2, 1, 2)
            Else
                pProtocolDataBytes.toffHighLSB = "<>"
                pProtocolDataBytes.toffHighMSB = "<>"
            End If
        Else
            pProtocolDataBytes.toffHighLSB = "??"
            pProtocolDataBytes.toffHighMSB = "??"
        End If

        If UInteger.TryParse(Textbox_TX_CommandMode_Power_tonHigh_Timing.Text, Nothing) Then
            If CDbl(Textbox_TX_CommandMode_Power_tonHigh_Timing.Text) >= 28 And CDbl(Textbox_TX_CommandMode_Power_tonHigh_Timing.Text) <= 2044 Then
                strTemp3 = Convert.ToString(Convert.ToUInt16(Textbox_TX_CommandMode_Power_tonHigh_Timing.Text), 16).PadLeft(4, "0"c).ToUpper
                pProtocolDataBytes.tonHighLSB = Mid(strTemp3, 3, 2)
                pProtocolDataBytes.tonHighMSB = Mid(strTemp3, 1, 2)
            Else
                pProtocolDataBytes.tonHighLSB = "<>"
                pProtocolDataBytes.tonHighMSB = "<>"
            End If
        Else
            pProtocolDataBytes.tonHighLSB = "??"
            pProtocolDataBytes.tonHighMSB = "??"
        End If
    End Sub

    ''' <summary>
    ''' This handler, like the other check box and timing text box handlers, rebuilds the whole
    ''' frame, since every byte is derived from the current control states.
    ''' </summary>
    Private Sub CheckBox_TX_CommandMode_CMD1_FBCC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles CheckBox_TX_CommandMode_CMD1_FBCC.CheckedChanged
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_TX_CommandMode_CMD1_Power_Burst_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles CheckBox_TX_CommandMode_CMD1_Power_Burst_1.CheckedChanged
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_TX_CommandMode_CMD1_Power_Pause_Duration_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles CheckBox_TX_CommandMode_CMD1_Power_Pause_Duration.CheckedChanged
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_TX_CommandMode_CMD1_Power_Burst_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles CheckBox_TX_CommandMode_CMD1_Power_Burst_2.CheckedChanged
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_TX_CommandMode_CMD1_Data_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles CheckBox_TX_CommandMode_CMD1_Data.CheckedChanged
        GenerateProtocolData()
    End Sub

    ''' <summary>
    ''' Holds the tab page taken out of the TabControl while expansion is off, so it can be
    ''' reinserted at index 1.
    ''' </summary>
    Private TempCmd2Tab As TabPage
    Private Sub CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion.CheckedChanged
        ' The page is shown and enabled before GenerateProtocolData runs, so Build_Command_Field_2
        ' sees the new state. Unticking stores whatever page sits at index 1 before removing it.
        If CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion.Checked Then
            TabControl_TX_CommandMode_Command_Fields.TabPages.Insert(1, TempCmd2Tab)
            TabPage_TX_CommandMode_Command_Field_2.Enabled = True
        Else
            TempCmd2Tab = TabControl_TX_CommandMode_Command_Fields.TabPages(1)
            TabControl_TX_CommandMode_Command_Fields.TabPages.RemoveAt(1)
            TabPage_TX_CommandMode_Command_Field_2.Enabled = False
        End If
        GenerateProtocolData()
    End Sub

    Private Sub Textbox_TX_CommandMode_Power_Burst_1_Timing_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles Textbox_TX_CommandMode_Power_Burst_1_Timing.TextChanged
        GenerateProtocolData()
    End Sub

    Private Sub Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing.TextChanged
        GenerateProtocolData()
    End Sub

    Private Sub Textbox_TX_CommandMode_Power_Power_Burst_2_Timing_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles Textbox_TX_CommandMode_Power_Power_Burst_2_Timing.TextChanged
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_TX_CommandMode_CMD2_Special_Write_Timing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles CheckBox_TX_CommandMode_CMD2_Special_Write_Timing.CheckedChanged
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_TX_CommandMode_CMD2_Wireless_Sync_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles CheckBox_TX_CommandMode_CMD2_Wireless_Sync.CheckedChanged
        GenerateProtocolData()
    End Sub

    Private Sub CheckBox_TX_CommandMode_CMD2_DBCC_Calculation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles CheckBox_TX_CommandMode_CMD2_DBCC_Calculation.CheckedChanged
        GenerateProtocolData()
    End Sub

    Private Sub Textbox_TX_CommandMode_Power_toffLow_Timing_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles Textbox_TX_CommandMode_Power_toffLow_Timing.TextChanged
        GenerateProtocolData()
    End Sub

    Private Sub Textbox_TX_CommandMode_Power_tonLow_Timing_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles Textbox_TX_CommandMode_Power_tonLow_Timing.TextChanged
        GenerateProtocolData()
    End Sub

    Private Sub Textbox_TX_CommandMode_Power_toffHigh_Timing_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles Textbox_TX_CommandMode_Power_toffHigh_Timing.TextChanged
        GenerateProtocolData()
    End Sub

    Private Sub Textbox_TX_CommandMode_Power_tonHigh_Timing_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles Textbox_TX_CommandMode_Power_tonHigh_Timing.TextChanged
        GenerateProtocolData()
    End Sub

    ''' <summary>
    ''' Assigning Text moves the caret, so its position is saved before the uppercase conversion and
    ''' restored after it.
    ''' </summary>
    Private Sub TextBox_Data_Data_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Data_Data.TextChanged
        Dim prevSelStart As Integer = TextBox_Data_Data.SelectionStart
        TextBox_Data_Data.Text = TextBox_Data_Data.Text.ToUpper
        TextBox_Data_Data.SelectionStart = prevSelStart
        ' Only hex text rebuilds the frame. Otherwise the box turns tomato-coloured, and the frame
        ' keeps its last state until another handled change rebuilds it with the current text.
        If Utility.IsHexStr(TextBox_Data_Data.Text) Then
            TextBox_Data_Data.BackColor = SystemColors.Control
            GenerateProtocolData()
        Else
            TextBox_Data_Data.BackColor = Color.Tomato
        End If
    End Sub

#End Region
End Class
