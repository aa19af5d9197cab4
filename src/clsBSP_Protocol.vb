Public Class clsBSP_Protocol
    Private pPB1_used As Boolean
    Private pPB2_used As Boolean
    Private pData_used As Boolean
    Private pTiming As Byte
    Private pTX_Mode As Byte

    'Timing options
    Public Const Timing_PWM_RW_MPT As Byte = &H0            'PWM Single Instruction for all commands except write, meter, protection and test
    Public Const Timing_PWM_AUTO As Byte = &H1              'PWM Multiple Instruction RX auto detect
    Public Const Timing_PPM As Byte = &H2                   'PULSE POSITION
    Public Const Timing_BLC_HDXplus As Byte = &H3           'Bi-Phase Level coded HDX+
    Public Const Timing_BLC_AUTO_SOF_EOF As Byte = &H4      'Bi-Phase Level coded AUTO detect
    Public Const Timing_BLC_AUTO_SOF As Byte = &H5          'Bi-Phase Level coded AUTO detect only SOF

    Private pExpected_RX_Bytes As Integer
    Private pReaderCommand As String

    ' Create Reader Command Bytes
    Private pStartbyte As String = "01"
    Private pLength As String = "00"
    Private pCMDbyte1 As String = "00"
    Private pCMDbyte2 As String = "00"
    Private pCMDbyte3 As String = "00"
    Private pPowerBurst1 As String = "0000"
    Private pPowerBurst2 As String = "0000"
    Private pNumTX_Bits As String = "00"
    Private pDataBytes As String = "00"
    Private pNumRX_Bytes As String = "00"
    Private pBCC As String = "00"

    Sub New()
        PB1_used = True
        pPowerBurst1 = "0032"
        pPowerBurst2 = "0014"
        pTiming = Timing_PWM_RW_MPT
        pTX_Mode = &H0
        pExpected_RX_Bytes = 0
    End Sub

    Public WriteOnly Property PB1_used() As Boolean
        Set(ByVal value As Boolean)
            pPB1_used = value
        End Set
    End Property
    Public WriteOnly Property PB2_used() As Boolean
        Set(ByVal value As Boolean)
            pPB2_used = value
        End Set
    End Property
    Public WriteOnly Property Data_used() As Boolean
        Set(ByVal value As Boolean)
            pData_used = value
        End Set
    End Property
    ''' <summary>
    ''' Hex characters only, two per byte with no separators, because the length adds Len / 2 bytes
    ''' and #TXBITS counts four bits per character.
    ''' </summary>
    Public WriteOnly Property Data() As String
        Set(ByVal value As String)
            pDataBytes = value
        End Set
    End Property
    Public WriteOnly Property PowerBurst1() As Integer
        Set(ByVal value As Integer)
            ' For example, 50 becomes "32" and then "0032". PadLeft never shortens, so values
            ' above 65535 make the field longer than two bytes.
            pPowerBurst1 = Hex(value).PadLeft(4, "0")
        End Set
    End Property
    Public WriteOnly Property PowerBurst2() As Integer
        Set(ByVal value As Integer)
            pPowerBurst2 = Hex(value).PadLeft(4, "0")
        End Set
    End Property
    ''' <summary>
    ''' This is sent as one hex byte, so keep it within 0 to 255 or the frame grows.
    ''' </summary>
    Public WriteOnly Property Expected_RX_Bytes() As Integer
        Set(ByVal value As Integer)
            pExpected_RX_Bytes = value
        End Set
    End Property
    Public WriteOnly Property Timing() As Byte
        Set(ByVal value As Byte)
            pTiming = value
        End Set
    End Property
    Public WriteOnly Property TX_Mode() As Byte
        Set(ByVal value As Byte)
            pTX_Mode = value
        End Set
    End Property


    Public ReadOnly Property ReadCommand() As String
        Get
            Return (pReaderCommand)
        End Get
    End Property
    Public Sub ConstructReaderCommand()
        Dim ChecksumChar As String
        Dim LengthDec, CommandByteDec1, CommandByteDec2 As Byte
        Dim ByteCount As Integer
        ' Construct complete command in pReaderCommand, which starts again from the start byte
        LengthDec = 4   'initialise the length for the standard 4 bytes CMDbyte1,2&3, #RBytes
        CommandByteDec1 = 0
        CommandByteDec2 = 0
        'CMDbyte1 will contain BSP receiver options: PB1, PB2 present?, data included?, read or write?
        If pPB1_used Then LengthDec = LengthDec + 2
        If pPB2_used Then LengthDec = LengthDec + 2
        If pData_used Then
            LengthDec = LengthDec + (Len(pDataBytes) / 2)
            LengthDec = LengthDec + 1 '#TXBITS
        End If

        ' The length excludes the start byte, the length byte and the BCC. With PB1 only, 4 + 2 =
        ' 6 gives "06". Adding data "A1B2" makes it 6 + 2 + 1 = 9.
        pLength = Hex(LengthDec).PadLeft(2, "0")
        pReaderCommand = pStartbyte
        pReaderCommand = pReaderCommand & pLength
        CommandByteDec1 = 128           'start with CMDbyte1 with bit 7 set
        ' With PB1 only, 128 Or 8 = 136 gives "88".
        If pPB1_used Then CommandByteDec1 = CommandByteDec1 Or (2 ^ 3)  'set PB1 bit if used
        If pPB2_used Then CommandByteDec1 = CommandByteDec1 Or (2 ^ 5)  'set PB2 bit if used
        If pData_used Then CommandByteDec1 = CommandByteDec1 Or (2 ^ 6)  'Set write command
        pReaderCommand = pReaderCommand & Hex(CommandByteDec1).PadLeft(2, "0")

        CommandByteDec2 = 128           'start with CMDbyte2 with bit 7 set in preparation for 3 bytes Timing mode
        ' The timing constants 0 to 5 land in bits 3 to 5 below bit 7. For example,
        ' Timing_BLC_AUTO_SOF (5) gives 128 Or 40 = 168, or "A8".
        CommandByteDec2 = CommandByteDec2 Or (pTiming << 3)  'shift 3 left
        pReaderCommand = pReaderCommand & Hex(CommandByteDec2).PadLeft(2, "0")

        ' TX_Mode goes out unchanged as CMDbyte3.
        pReaderCommand = pReaderCommand & Hex(pTX_Mode).PadLeft(2, "0")
        ' The burst fields follow the command bytes in PB1-then-PB2 order, matching the CMDbyte1
        ' flag bits.
        If pPB1_used Then
            pReaderCommand = pReaderCommand & pPowerBurst1
        End If
        If pPB2_used Then
            pReaderCommand = pReaderCommand & pPowerBurst2
        End If
        ' #TXBITS
        If pData_used Then pReaderCommand = pReaderCommand & Hex(Len(pDataBytes) * 4).PadLeft(2, "0") 'number of bits
        ' Data bytes
        If pData_used Then pReaderCommand = pReaderCommand & pDataBytes
        ' #Number of bytes expected in response
        pReaderCommand = pReaderCommand & Hex(pExpected_RX_Bytes).PadLeft(2, "0")
        ' Calculate checksum
        ChecksumChar = 0
        For ByteCount = 1 To Len(pReaderCommand) \ 2 - 1 Step 1            'start at 1 to exclude initial $01
            ChecksumChar = ChecksumChar Xor Utility.HexToByte(Mid(pReaderCommand, ByteCount * 2 + 1, 2))
        Next
        pReaderCommand = pReaderCommand & Mid(Utility.DecToHex(ChecksumChar), 3, 2)

    End Sub


End Class
