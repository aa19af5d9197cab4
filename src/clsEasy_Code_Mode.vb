' A Windows Forms user control that turns a chosen transponder type, command, transmission mode
' and up to four parameter text boxes into an Easy Code frame held as one hex string. Picking a
' device refills the command list, and picking a command shows and labels the parameter boxes that
' command needs. Every device, command, mode or parameter text change ends in GenOutputData.
' GenOutputData clears the shared structure pProtocolDataBytes and writes the mode, device and
' command bytes, then splits the command data into two-digit bytes. It then calls
' BuildProtocolString, which adds the length byte and the XOR check byte. Callers read
' ProtocolString or ProtocolBytes when EasyCodeMode_Changed is raised.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Cylator.Utility
Imports System.Threading
Imports System
Imports System.Management
Imports Microsoft

''' <summary>
''' SelectedDevice, SelectedCommand, CommandMode, Device_Code and Device_Command are written by the
''' event handlers and read by GenOutputData, so each handler sets its own field before it calls
''' GenOutputData.
''' </summary>
Public Class clsEasy_Code_Mode

    'This user control's whole purpose is to enable Code Device Commands

    'Easy code mode sub structure
    Structure structProtocolData
        'Protocol Format
        Dim Start As String         'This does seem redundant, but it's nice to be able to track the field order and mimic the protocol
        ''' <summary>
        ''' BuildProtocolString overwrites this with the count of bytes after the start and length
        ''' bytes, e.g. '04' when the bytes 80 03 01 05 follow.
        ''' </summary>
        Dim CmdLength As String     'Number of bytes in the command field including the CmdLength field
        'Command Field
        Dim CmdField1 As String     'Transmission Mode field
        ''' <summary>
        ''' GenOutputData writes the device code here as two hex digits, with 64 added when
        ''' Send_Raw_Data is True, e.g. '03' or '43' for HDX+.
        ''' </summary>
        Dim CmdField2 As String     'transponder config field.
        ''' <summary>
        ''' ClearProtocolData empties this and GenOutputData does not assign it, so it adds no
        ''' characters; the command code travels as the first Data byte instead.
        ''' </summary>
        Dim CmdField3 As String     'device preceeds code
        'Power On Field
        Dim PowerBurst1 As String 'number of toff, ton, toff ton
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
        'Data field
        Dim DataLenght As String
        ''' <summary>
        ''' ClearProtocolData sizes this to indexes 0 to 18. Slots 0 to 17 are cleared and joined
        ''' into the frame, and GenOutputData puts one two-digit byte of CmdData in each slot,
        ''' starting at 0.
        ''' </summary>
        Dim Data() As String 'Data bytes as hex strings
        'End of frame
        Dim BCC As String   'Not a field to be compiled by the state machine
    End Structure

    ''' <summary>
    ''' Signature of the private EasyCodeModeUpdate event: no arguments and no return value.
    ''' </summary>
    Private Delegate Sub EasyCodeModeUpdateEventHandler()

#Region "Device Commands"
    'ConstantsFor Device Commands
    'Device types
    Const RO_Transponder As String = "0x00  Read Only Transponder"
    ''' <summary>
    ''' Each full display string is both the combo box item and the value the device handler
    ''' compares against, so editing the text keeps both in step. The hex prefix must still agree
    ''' with the number that handler assigns, e.g. '0x11' with 17 and '0x2F' with 47.
    ''' </summary>
    Const RW_Transponder As String = "0x01  Read Write Transponder"
    Const OTP_Transponder As String = "0x11  TMS37124 OTP Transponder"
    Const MPT_Transponder As String = "0x02  MPT 16/17 Transponder"
    Const HDXplus_Transponder As String = "0x03  TMS37190 (HDX+) Transponder"
    Const HDXplusB_Transponder As String = "0x04  TMS37190B (HDX+) Transponder"
    Const PaLFI_Transponder As String = "0x07  PaLFI Transponder"
    Const RepeatAsRawData As String = "0x2F  Repeat Last Response as Raw Data"
    'Extended commands For HDX+/PaLFI
    Const Charge_Only_Read As String = "Charge Only Read"
    ''' <summary>
    ''' Command names serve both as ComboBox_Command items and as Select Case labels in the command
    ''' handler and GenOutputData. If two constants had the same text, Select Case would route both
    ''' to whichever Case comes first.
    ''' </summary>
    Const General_Read As String = "General Read"
    Const Selective_Read As String = "Selective Read"
    Const Read_Multi_Block As String = "Read Multi Block"
    Const Selective_Read_Multi_Block As String = "Selective Read Multi Block"
    Const Read_UID As String = "Read UID"
    Const Read_Config As String = "Read_Config"
    Const Program As String = "Program"
    Const Selective_Program As String = "Selective Program"
    Const Program_Multi_Blocks As String = "Program Multi Blocks"
    Const Selective_Program_Multi_Blocks As String = "Selective Program Multi Blocks"
    Const Program_and_calc_CRC As String = "Program (CRC by Reader)"
    Const Write_Config As String = "Write Config"
    Const Write_AID As String = "Write AID"
    Const Write_TI_RW As String = "Write R/W Transponder"
    Const Write_C_Trim As String = "Write C-Trim"
    Const Lock As String = "Lock"
    Const Selective_Lock As String = "Selective Lock"
    Const Protect As String = "Protect"
    Const Selective_Protect As String = "Selective Protect"
    Const MSP_Access As String = "MSP Access"
    Const Battery_Check As String = "Battery Check"
    Const Battery_Charge As String = "Battery Charge"
    Const Successive_Approx_C_Trim As String = "Successive Approximation C-Triming"
    Const Stay_Quiet As String = "Stay Quiet"
#End Region


    ''' <summary>
    ''' When True, GenOutputData adds 64 (0x40) to the device code it writes to CmdField2.
    ''' </summary>
    Dim Send_Raw_Data As Boolean
    ''' <summary>
    ''' Rebuilt from scratch on every GenOutputData call through ClearProtocolData; ProtocolBytes
    ''' hands it out.
    ''' </summary>
    Dim pProtocolDataBytes As structProtocolData                    'A Easy Code protocol structure
    ''' <summary>
    ''' The whole frame as hex digits with no separators: start '01', length byte, mode, device,
    ''' command and parameter bytes, then the check byte.
    ''' </summary>
    Dim pProtocolString As String                                   'The protocol string that everything will actually read from

    'Declaration for the event that will be used in this class
    Event EasyCodeMode_Changed()

    ''' <summary>
    ''' The structure is a value type, so callers get a copy. The Data array inside is shared by
    ''' reference, but ReDim Preserve in the next ClearProtocolData allocates a new array, so a copy
    ''' taken earlier keeps its old bytes.
    ''' </summary>
    Public ReadOnly Property ProtocolBytes() As structProtocolData
        Get
            ProtocolBytes = pProtocolDataBytes
        End Get
    End Property

    ''' <summary>
    ''' Filled once GenOutputData has run. The constructor's SelectedIndex assignment starts the
    ''' chain of handlers that leads there, so the string is set by the time the control is
    ''' constructed.
    ''' </summary>
    Public ReadOnly Property ProtocolString() As String
        Get
            ProtocolString = pProtocolString
        End Get
    End Property

    ''' <summary>
    ''' Raised by the UpdateProtocol setter.
    ''' </summary>
    Private Event EasyCodeModeUpdate As EasyCodeModeUpdateEventHandler

    ''' <summary>
    ''' The assigned value is ignored: assigning True or False both just raise EasyCodeModeUpdate.
    ''' </summary>
    Public WriteOnly Property UpdateProtocol() As Boolean
        Set(ByVal bUpdate As Boolean)
            RaiseEvent EasyCodeModeUpdate()
        End Set
    End Property

    ''' <summary>
    ''' Numeric code of the selected device, e.g. 3 for HDX+ and 17 for the OTP entry; GenOutputData
    ''' writes it as two hex digits in CmdField2.
    ''' </summary>
    Dim Device_Code As Integer
    ''' <summary>
    ''' Command code set by the command handler. GenOutputData puts it first in CmdData, so
    ''' Program's 17 becomes '11' and ends up in Data(0).
    ''' </summary>
    Dim Device_Command As Integer
    Public ReadOnly Property DeviceCode() As Integer
        Get
            Return Device_Code
        End Get
    End Property

    Public ReadOnly Property DeviceCommand() As Integer
        Get
            Return Device_Command
        End Get
    End Property

    'Declarations
    Dim CmdLength As Integer
    ''' <summary>
    ''' Working hex string made of the command byte followed by parameter bytes. GenOutputData
    ''' rebuilds it each call and cuts it into Data two characters at a time.
    ''' </summary>
    Dim CmdData As String
    ''' <summary>
    ''' 0, 1 or 2 for the single, normal continuous and continuous line buttons. GenOutputData adds
    ''' 0x80, giving CmdField1 '80', '81' or '82'.
    ''' </summary>
    Dim CommandMode As Integer
    ''' <summary>
    ''' Compared with the device constants in the command handler and in GenOutputData. HDX+B stores
    ''' the HDX+ constant, so it takes every HDX+ branch. The repeat entry leaves this field at
    ''' whatever device was chosen before.
    ''' </summary>
    Dim SelectedDevice As String
    ''' <summary>
    ''' Copied from ComboBox_Command.Text. GenOutputData switches on it, so it must be current
    ''' before any rebuild.
    ''' </summary>
    Dim SelectedCommand As String

    Dim SavedRawDataCheckedState As Boolean

    ''' <summary>
    ''' InitializeComponent must run first because the combo boxes and parameter boxes it creates
    ''' are used immediately afterwards.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'Fill deice selection combobox_raw data
        ComboBox_Device.Items.Add(RO_Transponder)
        ComboBox_Device.Items.Add(RW_Transponder)
        ComboBox_Device.Items.Add(OTP_Transponder)
        ComboBox_Device.Items.Add(MPT_Transponder)
        ComboBox_Device.Items.Add(HDXplus_Transponder)
        ComboBox_Device.Items.Add(HDXplusB_Transponder)
        ComboBox_Device.Items.Add(PaLFI_Transponder)
        ComboBox_Device.Items.Add(RepeatAsRawData)
        ' Items were added in the order above, so index 0 is the read-only transponder. This
        ' assignment runs ComboBox_Device_SelectedIndexChanged, which fills the command list and
        ' selects Charge Only Read. That in turn clears the parameter boxes and builds the first
        ' frame.
        ComboBox_Device.SelectedIndex = 0

        ' These run after the first frame is built. They store the zeros the Integer fields
        ' already held by default, so that frame is unaffected.
        CommandMode = 0
        Device_Code = 0
        Device_Command = 0

        SavedRawDataCheckedState = False
    End Sub

    Private Property CheckBox_SendRawData As Object

    ''' <summary>
    ''' ReDim is what allocates Data, so this must run before anything writes to it; GenOutputData
    ''' calls it first on every rebuild.
    ''' </summary>
    Private Sub ClearProtocolData()
        'clears the y data byte array
        ReDim Preserve pProtocolDataBytes.Data(18)  'need to reinit the array after "New" has been called to reset the protocol structure

        ' Start is fixed at '01', and CmdLength gets a '00' placeholder that BuildProtocolString
        ' replaces once the frame length is known.
        pProtocolDataBytes.Start = "01"
        pProtocolDataBytes.CmdLength = "00"

        ' Fields left empty here and not written by GenOutputData contribute nothing when
        ' BuildProtocolString joins the structure.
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

        Dim X As Integer
        ' Indexes 0 to 17 are cleared, the same range BuildProtocolString joins, so stale bytes
        ' from a longer earlier command cannot reach a shorter new frame.
        For X = 0 To 17
            pProtocolDataBytes.Data(X) = ""
        Next X

    End Sub
    'BuildProtocolString buildsEasy Code Protocol string. This way it can easily be modified to use a different mode and simply call build protocoldata
    Private Sub BuildProtocolString()

        ' Empty fields add nothing, so with GenOutputData's values this yields '01', '00',
        ' CmdField1, CmdField2 and the Data bytes. For example, HDX+ General Read of block 5 in
        ' single mode starts as '010080030105'.
        pProtocolString = pProtocolDataBytes.Start & pProtocolDataBytes.CmdLength & pProtocolDataBytes.CmdField1 & pProtocolDataBytes.CmdField2 & pProtocolDataBytes.CmdField3 &
                        pProtocolDataBytes.PowerBurst1 & pProtocolDataBytes.PowerPause & pProtocolDataBytes.PowerBurst2 &
                        pProtocolDataBytes.toffLowLSB & pProtocolDataBytes.toffLowMSB & pProtocolDataBytes.tonLowLSB & pProtocolDataBytes.tonLowMSB & pProtocolDataBytes.toffHighLSB & pProtocolDataBytes.toffHighMSB & pProtocolDataBytes.tonHighLSB & pProtocolDataBytes.tonHighMSB &
                        pProtocolDataBytes.DataLenght
        Dim X As Integer
        ' Empty Data slots add nothing, so only the bytes GenOutputData filled appear, in slot
        ' order.
        For X = 0 To 17
            pProtocolString = pProtocolString & pProtocolDataBytes.Data(X)
        Next X

        ' Subtracting 4 removes the two characters of Start and the two of the placeholder, and
        ' dividing by 2 counts bytes. For the example, 12 characters give (12 - 4) \ 2 = 4, which
        ' is written as '04'.
        pProtocolDataBytes.CmdLength = Hex((Len(ProtocolString) - 4) \ 2).PadLeft(2, "0")

        ' Splices the real length over the '00' placeholder at characters 3 and 4, turning the
        ' example into '010480030105'.
        pProtocolString = Mid(ProtocolString, 1, 2) & pProtocolDataBytes.CmdLength & Mid(ProtocolString, 5, Len(ProtocolString) - 4)

        Dim I As Integer = 0
        Dim BCC As Integer = 0

        'Calculates the check sum as the XOR of every byte after the start byte
        For I = 1 To Len(ProtocolString)
            BCC = BCC Xor (HexToByte(Mid(ProtocolString, I * 2 + 1, 2)))
        Next
        ' Keeps characters 3 and 4 of DecToHex's result as the two-digit check byte.
        pProtocolDataBytes.BCC = Mid(DecToHex(BCC), 3, 2)

        ' Appending the check byte last keeps it out of both the length count and the XOR, which
        ' were computed above.
        pProtocolString = pProtocolString & pProtocolDataBytes.BCC

        ' Listeners get the event here, and again from GenOutputData after this returns.
        RaiseEvent EasyCodeMode_Changed()
    End Sub

    'Fill Command Selection ComboBox With RO Commands
    Private Sub Fill_RO_Command_Selection()
        ' Clearing the items drops the selected index. The SelectedIndex = 0 assignment below
        ' therefore always changes it and runs ComboBox_Command_SelectedIndexChanged for the first
        ' entry.
        ComboBox_Command.Items.Clear()
        ComboBox_Command.Items.Add(Charge_Only_Read)
        ComboBox_Command.SelectedIndex = 0
    End Sub

    'Fill Command Selection ComboBox With RW Commands
    Private Sub Fill_RW_Command_Selection()
        ' The RW list is identical to the OTP list; the command handler and GenOutputData tell the
        ' two apart through SelectedDevice.
        ComboBox_Command.Items.Clear()
        ComboBox_Command.Items.Add(Charge_Only_Read)
        ComboBox_Command.Items.Add(Program)
        ComboBox_Command.Items.Add(Program_and_calc_CRC)
        ComboBox_Command.SelectedIndex = 0
    End Sub

    'Fill Command Selection ComboBox With OTP Commands
    Private Sub Fill_OTP_Command_Selection()
        ComboBox_Command.Items.Clear()
        ComboBox_Command.Items.Add(Charge_Only_Read)
        ComboBox_Command.Items.Add(Program)
        ComboBox_Command.Items.Add(Program_and_calc_CRC)
        ComboBox_Command.SelectedIndex = 0
    End Sub
    'Fill Command Selection ComboBox With MPT1617 Commands
    Private Sub Fill_MPT_Command_Selection()
        ' MPT gets General Read and Lock in addition to the RW/OTP commands; both branches take a
        ' decimal page number.
        ComboBox_Command.Items.Clear()
        ComboBox_Command.Items.Add(Charge_Only_Read)
        ComboBox_Command.Items.Add(General_Read)
        ComboBox_Command.Items.Add(Program)
        ComboBox_Command.Items.Add(Program_and_calc_CRC)
        ComboBox_Command.Items.Add(Lock)
        ComboBox_Command.SelectedIndex = 0
    End Sub

    'Fill Command Selection ComboBox with HDX+ Commands
    Private Sub Fill_HDXplus_Command_Selection()
        ' Serves both HDX+ and HDX+B. Only HDX+ branches exist for these commands, and HDX+B
        ' reaches them because it also stores the HDX+ constant in SelectedDevice.
        ComboBox_Command.Items.Clear()

        ComboBox_Command.Items.Add(Charge_Only_Read)
        ComboBox_Command.Items.Add(General_Read)
        ComboBox_Command.Items.Add(Selective_Read)
        ComboBox_Command.Items.Add(Read_Multi_Block)
        ComboBox_Command.Items.Add(Selective_Read_Multi_Block)
        ComboBox_Command.Items.Add(Read_UID)
        ComboBox_Command.Items.Add(Read_Config)
        ComboBox_Command.Items.Add(Program)
        ComboBox_Command.Items.Add(Selective_Program)
        ComboBox_Command.Items.Add(Program_Multi_Blocks)
        ComboBox_Command.Items.Add(Selective_Program_Multi_Blocks)
        ComboBox_Command.Items.Add(Write_Config)
        ComboBox_Command.Items.Add(Write_AID)
        ComboBox_Command.Items.Add(Write_TI_RW)
        ComboBox_Command.Items.Add(Write_C_Trim)
        ComboBox_Command.Items.Add(Lock)
        ComboBox_Command.Items.Add(Selective_Lock)
        ComboBox_Command.Items.Add(Successive_Approx_C_Trim)
        ComboBox_Command.Items.Add(Stay_Quiet)
        ComboBox_Command.SelectedIndex = 0
    End Sub

    'Fill Command Selection ComboBox With PaLFI Commands
    Private Sub Fill_PaLFI_Command_Selection()
        ' Charge Only Read is not offered here, so choosing PaLFI selects and builds General Read
        ' first.
        ComboBox_Command.Items.Clear()

        ComboBox_Command.Items.Add(General_Read)
        ComboBox_Command.Items.Add(Selective_Read)
        ComboBox_Command.Items.Add(Program)
        ComboBox_Command.Items.Add(Selective_Program)
        ComboBox_Command.Items.Add(Lock)
        ComboBox_Command.Items.Add(Selective_Lock)
        ComboBox_Command.Items.Add(Protect)
        ComboBox_Command.Items.Add(Selective_Protect)
        ComboBox_Command.Items.Add(MSP_Access)
        ComboBox_Command.Items.Add(Battery_Check)
        ComboBox_Command.Items.Add(Battery_Charge)
        ComboBox_Command.SelectedIndex = 0
    End Sub

    'Fill Command Selection for RepeatAsRawData
    Private Sub Fill_Repeat_Command_Selection()
        ' The single placeholder matches no command constant, so the command handler falls to Case
        ' Else: command 0 and CmdLength 3.
        ComboBox_Command.Items.Clear()
        ComboBox_Command.Items.Add("dont care")
        ComboBox_Command.SelectedIndex = 0
    End Sub

    'Select Command Mode
    Private Sub Command_Mode()
        ' CheckedChanged fires for the button being unchecked as well as the one being checked, so
        ' this can run twice per click; both runs read the same final state. If no button is
        ' checked, CommandMode keeps its last value.
        If RadioButton_Mode_Single.Checked = True Then
            CommandMode = 0
        ElseIf RadioButton_Mode_NormalCont.Checked = True Then
            CommandMode = 1
        ElseIf RadioButton_Mode_ContLine.Checked = True Then
            CommandMode = 2
        End If
        GenOutputData()
    End Sub
    '*******************************************************************************************************************
    'Select Device Code
    Private Sub ComboBox_Device_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Device.SelectedIndexChanged
        Dim DeviceName As String
        ' Branches match on the full display text rather than the index, so reordering the
        ' constructor's Add calls does not change which code is assigned.
        DeviceName = ComboBox_Device.Text
        If DeviceName = RO_Transponder Then
            Device_Code = 0
            ' SelectedDevice is set before the Fill call because filling selects the first
            ' command, and the command handler reads SelectedDevice at that moment.
            SelectedDevice = RO_Transponder
            Call Fill_RO_Command_Selection()
        ElseIf DeviceName = RW_Transponder Then
            Device_Code = 1
            SelectedDevice = RW_Transponder
            Call Fill_RW_Command_Selection()
        ElseIf DeviceName = OTP_Transponder Then
            Device_Code = 17
            SelectedDevice = OTP_Transponder
            Call Fill_OTP_Command_Selection()
        ElseIf DeviceName = MPT_Transponder Then
            Device_Code = 2
            SelectedDevice = MPT_Transponder
            Call Fill_MPT_Command_Selection()
        ElseIf DeviceName = HDXplus_Transponder Then
            Device_Code = 3
            SelectedDevice = HDXplus_Transponder
            Call Fill_HDXplus_Command_Selection()
        ElseIf DeviceName = HDXplusB_Transponder Then
            Device_Code = 4
            ' The HDX+ constant is stored here, so the command handler and GenOutputData treat
            ' HDX+B like HDX+; only Device_Code 4 sets it apart in the frame.
            SelectedDevice = HDXplus_Transponder
            Call Fill_HDXplus_Command_Selection()
        ElseIf DeviceName = PaLFI_Transponder Then
            Device_Code = 7
            SelectedDevice = PaLFI_Transponder
            Call Fill_PaLFI_Command_Selection()
        ElseIf DeviceName = RepeatAsRawData Then
            ' 47 is 0x2F. SelectedDevice is not assigned in this branch, so it keeps the previous
            ' device's value.
            Device_Code = 47
            Call Fill_Repeat_Command_Selection()
        End If
        ' Rebuilds with the new Device_Code. The Fill call has already built a frame through the
        ' command handler, but that frame could still carry the old device code if the command
        ' handler ran before this point.
        GenOutputData()
    End Sub

    'Select Command
    '*******************************************************************************************************************

    Private Sub ComboBox_Command_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Command.SelectedIndexChanged
        SelectedCommand = ComboBox_Command.Text
        ' Hides every parameter box and resets it to '0' before the chosen command shows its own.
        ' Each Text change that actually alters a box fires its TextChanged handler, which runs
        ' GenOutputData with the state set so far.
        DisableParamFields()
        Select Case SelectedCommand
            'Reset Parameter Fields of Device_Command
            'Common Commands For Charge-Only Transponder
            Case Charge_Only_Read
                Device_Command = 0
                ' CmdLength holds the byte count of mode, device and command bytes plus parameter
                ' bytes: 3 here, because this command has no parameters.
                CmdLength = 3

            Case General_Read
                Device_Command = 1
                If SelectedDevice = MPT_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Page Number (decimal)"
                    ' A two-digit decimal page goes through Hex in GenOutputData, so 99 becomes
                    ' '63' and still fits one byte. That gives 3 + 1 = 4.
                    CmdLength = 4
                End If
                If SelectedDevice = PaLFI_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Page Number (decimal)"
                    CmdLength = 4
                End If
                If SelectedDevice = HDXplus_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Block Number (decimal)"
                    ' The HDX+ block number is handled like the page number: decimal text is
                    ' converted by Hex into one byte.
                    CmdLength = 4
                End If

            Case Selective_Read
                Device_Command = 2
                If SelectedDevice = HDXplus_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    ' The hex UID is padded to 12 digits, or six bytes. With the block byte, the
                    ' count is 3 + 6 + 1 = 10.
                    TextBox_Param1.MaxLength = 12
                    Help_Param1.Visible = True
                    Help_Param1.Text = "UID hex (48 bits)"
                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 2
                    Help_Param2.Visible = True
                    Help_Param2.Text = "Block Number (decimal)"
                    CmdLength = 10
                End If
                If SelectedDevice = PaLFI_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Selective Address hex (8 bits)"

                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 2
                    Help_Param2.Visible = True
                    Help_Param2.Text = "Page Nummber (decimal)"
                    ' One address byte plus one page byte gives 3 + 1 + 1 = 5.
                    CmdLength = 5
                End If

            Case Read_Multi_Block
                Device_Command = 3
                If SelectedDevice = HDXplus_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "First Block Nr. (decimal)"
                    CmdLength = 4
                End If

            Case Selective_Read_Multi_Block
                Device_Command = 4
                If SelectedDevice = HDXplus_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 12
                    Help_Param1.Visible = True
                    Help_Param1.Text = "UID hex (48 bits)"

                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 2
                    Help_Param2.Visible = True
                    Help_Param2.Text = "First Block Nr. (decimal)"
                    CmdLength = 10
                End If


            Case Read_UID
                Device_Command = 5
                CmdLength = 3

            Case Read_Config
                Device_Command = 6
                CmdLength = 3

            Case Program
                Device_Command = 17
                ' RW and OTP share this exact Program layout: keyword, password and a 20-digit ID,
                ' giving 3 + 1 + 1 + 10 = 15.
                If SelectedDevice = RW_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Keyword hex (8 bits)"

                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 2
                    Help_Param2.Visible = True
                    Help_Param2.Text = "Password hex (8 bits)"

                    'Parameter 3
                    TextBox_Param3.Visible = True
                    TextBox_Param3.MaxLength = 20
                    Help_Param3.Visible = True
                    Help_Param3.Text = "ID hex (80 bits)or(16 + 64 bits)"
                    CmdLength = 15
                End If
                If SelectedDevice = OTP_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Keyword hex (8 bits)"


                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 2
                    Help_Param2.Visible = True
                    Help_Param2.Text = "Password hex (8 bits)"

                    'Parameter 3
                    TextBox_Param3.Visible = True
                    TextBox_Param3.MaxLength = 20
                    Help_Param3.Visible = True
                    Help_Param3.Text = "ID hex (80 bits)or(16 + 64 bits)"
                    CmdLength = 15
                End If

                If SelectedDevice = MPT_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Page Number (decimal)"

                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 20
                    Help_Param2.Visible = True
                    Help_Param2.Text = "Write Data hex (80 bits)"
                    ' The page byte plus 10 data bytes (20 hex digits) gives 3 + 1 + 10 = 14.
                    CmdLength = 14
                End If

                If SelectedDevice = HDXplus_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Block Number (decimal)"

                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 8
                    Help_Param2.Visible = True
                    Help_Param2.Text = "Write Data hex (32 bits)"
                    ' The block byte plus four data bytes gives 3 + 1 + 4 = 8.
                    CmdLength = 8
                End If
                If SelectedDevice = PaLFI_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Page Number (decimal)"

                    'Parameter 2
                    TextBox_Param2.Visible = True
                    ' Starts at 10 hex digits (5 bytes). TextBox_Param1_TextChanged narrows it to
                    ' 2 digits when the page is 1 or 2.
                    TextBox_Param2.MaxLength = 10
                    Help_Param2.Visible = True
                    Help_Param2.Text = "Write Data hex (40 bits)"
                    ' Counted for the 40-bit case: 3 + 1 page byte + 5 data bytes = 9.
                    CmdLength = 9
                End If

            Case Selective_Program
                Device_Command = 18
                If SelectedDevice = HDXplus_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 12
                    Help_Param1.Visible = True
                    Help_Param1.Text = "UID hex (48 bits)"

                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 2
                    Help_Param2.Visible = True
                    Help_Param2.Text = "Block Number (decimal)"

                    'Parameter 3
                    TextBox_Param3.Visible = True
                    TextBox_Param3.MaxLength = 8
                    Help_Param3.Visible = True
                    Help_Param3.Text = "Write Data hex (32 bits)"
                    ' The UID, block and data bytes give 3 + 6 + 1 + 4 = 14.
                    CmdLength = 14

                End If
                If SelectedDevice = PaLFI_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Selective Address hex (8 bits)"

                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 2
                    Help_Param2.Visible = True
                    Help_Param2.Text = "Page Number (decimal)"

                    'Parameter 3
                    TextBox_Param3.Visible = True
                    TextBox_Param3.MaxLength = 10
                    Help_Param3.Visible = True
                    Help_Param3.Text = "Write Data hex (40 bits)"
                    CmdLength = 10
                End If

            Case Program_Multi_Blocks
                Device_Command = 19
                If SelectedDevice = HDXplus_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "First Block Nr. (decimal)"

                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 8
                    Help_Param2.Visible = True
                    Help_Param2.Text = "Data First Block hex (32 bits)"

                    'Parameter 3
                    TextBox_Param3.Visible = True
                    TextBox_Param3.MaxLength = 8
                    Help_Param3.Visible = True
                    Help_Param3.Text = "Data Second Block hex (32 bits)"
                    ' The first block byte plus two 4-byte blocks gives 3 + 1 + 4 + 4 = 12.
                    CmdLength = 12
                End If

            Case Selective_Program_Multi_Blocks
                If SelectedDevice = HDXplus_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 12
                    Help_Param1.Visible = True
                    Help_Param1.Text = "UID hex (48 bits)"

                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 2
                    Help_Param2.Visible = True
                    Help_Param2.Text = "First Block Nr. (decimal)"

                    'Parameter 3
                    TextBox_Param3.Visible = True
                    TextBox_Param3.MaxLength = 8
                    Help_Param3.Visible = True
                    Help_Param3.Text = "Data First Block hex (32 bits)"

                    'Parameter 4
                    TextBox_Param4.Visible = True
                    TextBox_Param4.MaxLength = 8
                    Help_Param4.Visible = True
                    Help_Param4.Text = "Data Second Block hex (32 bits)"
                    ' 3 + 6 + 1 + 4 + 4 = 18 is the longest count built here. The matching CmdData
                    ' is 16 bytes, which fits in Data slots 0 to 17.
                    CmdLength = 18

                End If
                ' This is assigned after the If, so command 20 applies whatever the device.
                Device_Command = 20

            Case Program_and_calc_CRC
                Device_Command = 21
                If SelectedDevice = RW_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Keyword hex (8 bits)"

                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 2
                    Help_Param2.Visible = True
                    Help_Param2.Text = "Password hex (8 bits)"

                    'Parameter 3
                    TextBox_Param3.Visible = True
                    TextBox_Param3.MaxLength = 16
                    Help_Param3.Visible = True
                    Help_Param3.Text = "ID hex (64 bits)"
                    ' The ID here is 64 bits, two bytes shorter than in Program, so the count is 3
                    ' + 1 + 1 + 8 = 13.
                    CmdLength = 13
                End If
                If SelectedDevice = OTP_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Keyword hex (8 bits)"

                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 2
                    Help_Param2.Visible = True
                    Help_Param2.Text = "Password hex (8 bits)"

                    'Parameter 3
                    TextBox_Param3.Visible = True
                    TextBox_Param3.MaxLength = 16
                    Help_Param3.Visible = True
                    Help_Param3.Text = "ID hex (64 bits)"
                    CmdLength = 13
                End If
                If SelectedDevice = MPT_Transponder Then

                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Page Number (decimal)"

                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 16
                    Help_Param2.Visible = True
                    Help_Param2.Text = "Write Data hex (64 bits)"
                    CmdLength = 12
                End If


            Case Write_Config
                Device_Command = 22
                If SelectedDevice = HDXplus_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Config. Byte 1 hex (8 bits)"

                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 2
                    Help_Param2.Visible = True
                    Help_Param2.Text = "Config. Byte 2 hex (8 bits)"
                    CmdLength = 5
                End If

            Case Write_AID
                Device_Command = 23
                If SelectedDevice = HDXplus_Transponder Then
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 16
                    Help_Param1.Visible = True
                    Help_Param1.Text = "AID hex (64 bits)"
                    ' Eight AID bytes (16 hex digits) give 3 + 8 = 11.
                    CmdLength = 11
                End If

            Case Write_TI_RW
                Device_Command = 24
                If SelectedDevice = HDXplus_Transponder Then
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 20
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Write Data hex (80 bits)"
                    ' Ten data bytes give 3 + 10 = 13.
                    CmdLength = 13
                End If

            Case Write_C_Trim
                Device_Command = 25
                If SelectedDevice = HDXplus_Transponder Then
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Trimm Value hex (8 bits)"
                    CmdLength = 4
                End If

            Case Successive_Approx_C_Trim
                ' 54 is written as '36' in the command byte; Stay Quiet's 55 becomes '37'.
                Device_Command = 54
                If SelectedDevice = HDXplus_Transponder Then
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Trimm Value hex (8 bits)"
                    CmdLength = 4
                End If

            Case Stay_Quiet
                Device_Command = 55
                If SelectedDevice = HDXplus_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 12
                    Help_Param1.Visible = True
                    Help_Param1.Text = "UID hex (48 bits)"
                    ' Six UID bytes give 3 + 6 = 9.
                    CmdLength = 9
                End If

            Case Lock
                Device_Command = 32
                ' MPT and HDX+ share one branch here, and GenOutputData builds both the same way:
                ' one Hex-converted byte.
                If SelectedDevice = MPT_Transponder Or SelectedDevice = HDXplus_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Page Number (decimal)"
                    CmdLength = 4
                End If

                If SelectedDevice = PaLFI_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Page Number (decimal)"
                    CmdLength = 4
                End If

            Case Selective_Lock
                Device_Command = 34
                If SelectedDevice = HDXplus_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 12
                    Help_Param1.Visible = True
                    Help_Param1.Text = "UID hex (48 bits)"

                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 2
                    Help_Param2.Visible = True
                    Help_Param2.Text = "Block Number (decimal)"
                    CmdLength = 10

                End If
                If SelectedDevice = PaLFI_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Selective Address hex (8 bits)"
                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 2
                    Help_Param2.Visible = True
                    Help_Param2.Text = "Page Number (decimal)"
                    CmdLength = 5
                End If

            Case Protect
                Device_Command = 35
                If SelectedDevice = PaLFI_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Page Number (decimal)"
                    CmdLength = 4
                End If

            Case Selective_Protect
                Device_Command = 36
                If SelectedDevice = PaLFI_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 2
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Selective Address hex (8 bits)"
                    'Parameter 2
                    TextBox_Param2.Visible = True
                    TextBox_Param2.MaxLength = 2
                    Help_Param2.Visible = True
                    Help_Param2.Text = "Page Number (decimal)"
                    CmdLength = 5
                End If
                'Common Commands For HDX+/PaLFI
            Case Battery_Check
                Device_Command = 51
                CmdLength = 3

            Case Battery_Charge
                Device_Command = 52
                CmdLength = 3

            Case MSP_Access
                Device_Command = 53
                If SelectedDevice = PaLFI_Transponder Then
                    'Parameter 1
                    TextBox_Param1.Visible = True
                    TextBox_Param1.MaxLength = 12
                    Help_Param1.Visible = True
                    Help_Param1.Text = "Data hex (48 bits)"
                    'Parameter 2
                    TextBox_Param2.Visible = True
                    ' Four decimal digits allow at most 9999 ms, which Hex turns into '270F': four
                    ' hex digits, the width GenOutputData pads to.
                    TextBox_Param2.MaxLength = 4
                    Help_Param2.Visible = True
                    Help_Param2.Text = "MSP Access Time [ms]"
                    CmdLength = 8
                End If

            ' Reached by any text not listed, such as the repeat entry's placeholder. It sets
            ' command 0, like Charge Only Read.
            Case Else
                Device_Command = 0
                CmdLength = 3
        End Select
        GenOutputData()
    End Sub


    Private Sub TextBox_Param1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Param1.TextChanged
        ' Applies only to PaLFI Program: pages 1 and 2 take one data byte and other pages take
        ' five. GenOutputData applies the same split when it pads Param2.
        If ComboBox_Command.Text = Program And ComboBox_Device.Text = PaLFI_Transponder And Len(TextBox_Param1.Text) > 0 Then
            ' Comparing Text with 1 converts the text to a number, so '01' also counts as page 1.
            If TextBox_Param1.Text = 1 Or TextBox_Param1.Text = 2 Then
                TextBox_Param2.MaxLength = 2
                Help_Param2.Text = "Write Data hex (8 bits)"
                ' Lowering MaxLength does not shorten text already in the box, and PadLeft in
                ' GenOutputData never shortens either, so longer data would still be copied; the
                ' message reports this to the user.
                If Len(TextBox_Param2.Text) > 2 Then
                    MessageBox.Show("Page 1 and 2 are only programmable with 8 bits of data.")
                End If
            Else
                TextBox_Param2.MaxLength = 10
                Help_Param2.Text = "Write Data hex (40 bits)"
            End If
        End If
        GenOutputData()
    End Sub

    Private Sub TextBox_Param2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Param2.TextChanged
        ' The same page 1/2 rule for PaLFI Selective Program, where the page is Param2 and the
        ' data is Param3.
        If ComboBox_Command.Text = Selective_Program And ComboBox_Device.Text = PaLFI_Transponder And Len(TextBox_Param2.Text) > 0 Then
            If TextBox_Param2.Text = 1 Or TextBox_Param2.Text = 2 Then
                TextBox_Param3.MaxLength = 2
                Help_Param3.Text = "Write Data hex (8 bits)"
                If Len(TextBox_Param3.Text) > 2 Then
                    MessageBox.Show("Page 1 and 2 are only programmable with 8 bits of data.")
                End If
            Else
                TextBox_Param3.MaxLength = 10
                Help_Param3.Text = "Write Data hex (40 bits)"
            End If
        End If
        GenOutputData()
    End Sub

    Private Sub TextBox_Param3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Param3.TextChanged
        GenOutputData()
    End Sub

    Private Sub TextBox_Param4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Param4.TextChanged
        GenOutputData()
    End Sub

    Private Sub TextBox_Param5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Param5.TextChanged
        GenOutputData()
    End Sub

    ''' <summary>
    ''' Each radio button handler defers to Command_Mode, which checks all three buttons in turn.
    ''' </summary>
    Private Sub RadioButton_Mode_Single_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_Mode_Single.CheckedChanged
        Call Command_Mode()
    End Sub

    Private Sub RadioButton_Mode_NormalCont_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_Mode_NormalCont.CheckedChanged
        Call Command_Mode()
    End Sub

    Private Sub RadioButton_Mode_ContLine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_Mode_ContLine.CheckedChanged
        Call Command_Mode()
    End Sub
    'Read the commands and enter the corresponding Values by generating the Protocol for the Easy Code mode
    '*******************************************************************************************************************
    Private Sub GenOutputData()
        'Set param values

        Dim i As Integer
        ' Empty boxes become '0', so Hex and PadLeft always get text: an empty page box builds as
        ' '00', and an empty UID as twelve zeros.
        Dim tmpVar1, tmpVar2, tmpVar3, tmpVar4 As String

        If Len(TextBox_Param1.Text) = 0 Then
            tmpVar1 = "0"
        Else
            tmpVar1 = TextBox_Param1.Text
        End If
        If Len(TextBox_Param2.Text) = 0 Then
            tmpVar2 = "0"
        Else
            tmpVar2 = TextBox_Param2.Text
        End If
        If Len(TextBox_Param3.Text) = 0 Then
            tmpVar3 = "0"
        Else
            tmpVar3 = TextBox_Param3.Text
        End If
        If Len(TextBox_Param4.Text) = 0 Then
            tmpVar4 = "0"
        Else
            tmpVar4 = TextBox_Param4.Text
        End If

        'Clear all of the protocol data bytes then start re-concatinating the entire protocol structure that will be used to build the protocol data
        Call ClearProtocolData()

        'Create the three fields and data length field if any
        pProtocolDataBytes.CmdField1 = Hex(CommandMode + &H80).PadLeft(2, "0")

        ' Raw data adds 64 to the device byte, so HDX+ code 3 gives '43' instead of '03'.
        If Send_Raw_Data = True Then
            pProtocolDataBytes.CmdField2 = Hex(Device_Code + 64).PadLeft(2, "0")
        Else
            pProtocolDataBytes.CmdField2 = Hex(Device_Code).PadLeft(2, "0")
        End If

        ' The command byte comes first in CmdData and so lands in Data(0), e.g. Program's 17 gives
        ' '11'.
        CmdData = Hex(Device_Command).PadLeft(2, "0")

        ' Decimal fields (page, block, first block and MSP time) go through Hex before padding.
        ' Hex fields (UID, keyword, password, address, config and data) are padded as typed. The
        ' PadLeft widths line up with the MaxLength values set in the command handler, which keeps
        ' each field a fixed number of bytes.
        Select Case SelectedCommand
            'Common Commands For Charge-Only Transponder
            Case Charge_Only_Read
                'empty statement

            Case General_Read
                If SelectedDevice = MPT_Transponder Or SelectedDevice = HDXplus_Transponder Then
                    ' A decimal block or page of 12 becomes 'C' and is padded to '0C'.
                    CmdData = CmdData & Hex(tmpVar1).PadLeft(2, "0")
                End If

                If SelectedDevice = PaLFI_Transponder Then
                    CmdData = CmdData & Hex(tmpVar1).PadLeft(2, "0")
                End If

            Case Selective_Read
                If SelectedDevice = HDXplus_Transponder Then
                    ' UID '1A2B' pads to '000000001A2B' and block 5 gives '05', so CmdData becomes
                    ' '02000000001A2B05', which is 8 bytes.
                    CmdData = CmdData & tmpVar1.PadLeft(12, "0") & Hex(tmpVar2).PadLeft(2, "0")
                End If
                If SelectedDevice = PaLFI_Transponder Then
                    CmdData = CmdData & tmpVar1.PadLeft(2, "0") & Hex(tmpVar2).PadLeft(2, "0")
                End If

            Case Read_Multi_Block
                If SelectedDevice = HDXplus_Transponder Then
                    CmdData = CmdData & Hex(tmpVar1).PadLeft(2, "0")
                End If

            Case Selective_Read_Multi_Block
                If SelectedDevice = HDXplus_Transponder Then
                    CmdData = CmdData & tmpVar1.PadLeft(12, "0") & Hex(tmpVar2).PadLeft(2, "0")
                End If

            Case Read_UID
                'Dont do anything

            Case Read_Config
                'Dont do anything

            Case Program
                ' RW and OTP Program are joined identically: keyword and password as two hex
                ' digits each, then the ID padded to 20 digits.
                If SelectedDevice = RW_Transponder Then
                    CmdData = CmdData & tmpVar1.PadLeft(2, "0") & tmpVar2.PadLeft(2, "0") & tmpVar3.PadLeft(20, "0")
                End If
                If SelectedDevice = OTP_Transponder Then
                    CmdData = CmdData & tmpVar1.PadLeft(2, "0") & tmpVar2.PadLeft(2, "0") & tmpVar3.PadLeft(20, "0")
                End If
                If SelectedDevice = MPT_Transponder Then
                    CmdData = CmdData & Hex(tmpVar1).PadLeft(2, "0") & tmpVar2.PadLeft(20, "0")
                End If
                If SelectedDevice = HDXplus_Transponder Then
                    CmdData = CmdData & Hex(tmpVar1).PadLeft(2, "0") & tmpVar2.PadLeft(8, "0")
                End If
                If SelectedDevice = PaLFI_Transponder Then
                    ' This mirrors TextBox_Param1_TextChanged: for pages 1 and 2 the data is
                    ' padded to 2 digits, and for other pages to 10. The comparison converts the
                    ' text to a number, as in that handler.
                    If tmpVar1 = 1 Or tmpVar1 = 2 Then
                        CmdData = CmdData & Hex(tmpVar1).PadLeft(2, "0") & tmpVar2.PadLeft(2, "0")
                    Else
                        CmdData = CmdData & Hex(tmpVar1).PadLeft(2, "0") & tmpVar2.PadLeft(10, "0")
                    End If
                End If

            Case Selective_Program
                If SelectedDevice = HDXplus_Transponder Then
                    CmdData = CmdData & tmpVar1.PadLeft(12, "0") & Hex(tmpVar2).PadLeft(2, "0") & tmpVar3.PadLeft(8, "0")
                End If
                If SelectedDevice = PaLFI_Transponder Then
                    ' The same page test as above, with the page now in the second field and the
                    ' data in the third.
                    If tmpVar2 = 1 Or tmpVar2 = 2 Then
                        CmdData = CmdData & tmpVar1.PadLeft(2, "0") & Hex(tmpVar2).PadLeft(2, "0") & tmpVar3.PadLeft(2, "0")
                    Else
                        CmdData = CmdData & tmpVar1.PadLeft(2, "0") & Hex(tmpVar2).PadLeft(2, "0") & tmpVar3.PadLeft(10, "0")
                    End If
                End If

            Case Program_Multi_Blocks
                If SelectedDevice = HDXplus_Transponder Then
                    CmdData = CmdData & Hex(tmpVar1).PadLeft(2, "0") & tmpVar2.PadLeft(8, "0") & tmpVar3.PadLeft(8, "0")
                End If

            Case Selective_Program_Multi_Blocks
                If SelectedDevice = HDXplus_Transponder Then
                    ' 16 bytes in all: the command, 6 UID bytes, the first block number and two
                    ' 4-byte data blocks.
                    CmdData = CmdData &
                            tmpVar1.PadLeft(12, "0") &
                            Hex(tmpVar2).PadLeft(2, "0") &
                            tmpVar3.PadLeft(8, "0") &
                            tmpVar4.PadLeft(8, "0")
                End If

            Case Program_and_calc_CRC
                If SelectedDevice = RW_Transponder Then
                    CmdData = CmdData & tmpVar1.PadLeft(2, "0") & tmpVar2.PadLeft(2, "0") & tmpVar3.PadLeft(16, "0")
                End If
                If SelectedDevice = OTP_Transponder Then
                    CmdData = CmdData & tmpVar1.PadLeft(2, "0") & tmpVar2.PadLeft(2, "0") & tmpVar3.PadLeft(16, "0")
                End If
                If SelectedDevice = MPT_Transponder Then
                    CmdData = CmdData & Hex(tmpVar1).PadLeft(2, "0") & tmpVar2.PadLeft(16, "0")
                End If


            Case Write_Config
                If SelectedDevice = HDXplus_Transponder Then
                    ' Config bytes are taken as hex and padded as typed, unlike the decimal block
                    ' numbers.
                    CmdData = CmdData & tmpVar1.PadLeft(2, "0") & tmpVar2.PadLeft(2, "0")
                End If

            Case Write_AID
                If SelectedDevice = HDXplus_Transponder Then
                    CmdData = CmdData & tmpVar1.PadLeft(16, "0")
                End If

            Case Write_TI_RW
                If SelectedDevice = HDXplus_Transponder Then
                    CmdData = CmdData & tmpVar1.PadLeft(20, "0")
                End If

            Case Write_C_Trim
                If SelectedDevice = HDXplus_Transponder Then
                    CmdData = CmdData & tmpVar1.PadLeft(2, "0")
                End If

            Case Successive_Approx_C_Trim
                If SelectedDevice = HDXplus_Transponder Then
                    CmdData = CmdData & tmpVar1.PadLeft(2, "0")
                End If
            Case Stay_Quiet
                If SelectedDevice = HDXplus_Transponder Then
                    CmdData = CmdData & tmpVar1.PadLeft(12, "0")
                End If

            Case Lock
                If SelectedDevice = MPT_Transponder Or SelectedDevice = HDXplus_Transponder Then
                    CmdData = CmdData & Hex(tmpVar1).PadLeft(2, "0")
                End If
                If SelectedDevice = PaLFI_Transponder Then
                    CmdData = CmdData & Hex(tmpVar1).PadLeft(2, "0")
                End If

            Case Selective_Lock
                If SelectedDevice = HDXplus_Transponder Then
                    CmdData = CmdData & tmpVar1.PadLeft(12, "0") & Hex(tmpVar2).PadLeft(2, "0")
                End If
                If SelectedDevice = PaLFI_Transponder Then
                    CmdData = CmdData & tmpVar1.PadLeft(2, "0") & Hex(tmpVar2).PadLeft(2, "0")
                End If

            Case Protect
                If SelectedDevice = PaLFI_Transponder Then
                    CmdData = CmdData & Hex(tmpVar1).PadLeft(2, "0")
                End If

            Case Selective_Protect
                If SelectedDevice = PaLFI_Transponder Then
                    CmdData = CmdData & tmpVar1.PadLeft(2, "0") & Hex(tmpVar2).PadLeft(2, "0")
                End If

            Case Battery_Check
                'empty statement

            Case Battery_Charge
                'empty statement

            Case MSP_Access
                If SelectedDevice = PaLFI_Transponder Then
                    ' An MSP time of 1000 ms becomes '3E8', padded to '03E8': two bytes.
                    CmdData = CmdData & tmpVar1.PadLeft(12, "0") & Hex(tmpVar2).PadLeft(4, "0")
                End If
        End Select
        'Take the completed command string and start filling in the protocol structure array data segement
        'Take the command string and split it into the appropriate data segement
        Dim Datalen As Integer
        ' '/' divides as Double and the Integer assignment rounds the result. For an even-length
        ' CmdData such as '0105', this gives 1, so the loop fills Data(0) and Data(1).
        Datalen = (Len(CmdData) / 2) - 1


        For i = 0 To Datalen
            pProtocolDataBytes.Data(i) = Mid(CmdData, i * 2 + 1, 2)
        Next
        ' BuildProtocolString reads Data, so it must run after the split loop.
        BuildProtocolString()
        RaiseEvent EasyCodeMode_Changed()

    End Sub

    ''' <summary>
    ''' Boxes are set to '0' rather than left empty; GenOutputData would also read an empty box as
    ''' '0'. Hidden boxes keep this value, so commands that use fewer parameters still read '0' from
    ''' the unused ones.
    ''' </summary>
    Private Sub DisableParamFields()
        Help_Param1.Text = ""
        Help_Param1.Visible = False
        TextBox_Param1.Text = "0"
        TextBox_Param1.Visible = False
        Help_Param2.Text = ""
        Help_Param2.Visible = False
        TextBox_Param2.Text = "0"
        TextBox_Param2.Visible = False
        Help_Param3.Text = ""
        Help_Param3.Visible = False
        TextBox_Param3.Text = "0"
        TextBox_Param3.Visible = False
        Help_Param4.Text = ""
        Help_Param4.Visible = False
        TextBox_Param4.Text = "0"
        TextBox_Param4.Visible = False
        Help_Param5.Text = ""
        Help_Param5.Visible = False
        TextBox_Param5.Text = "0"
        TextBox_Param5.Visible = False
    End Sub

End Class
