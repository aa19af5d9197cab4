' Converts between hexadecimal text, strings of "0"/"1" characters and integers, and computes
' bit-serial CRCs over such strings. The helpers differ in bit order. The LH-style tables put a
' nibble's weight-1 bit first, while BinToHexHL, BinNibbleToHex, LOTHexToBin and DecimaltoBin
' write the most significant bit first. The CRC routines hold their register as a string array
' with one "0"/"1" element per bit, and combine bits through sXor. They read the register back
' with element i weighted 2^i, and use HexToBin or DecimaltoBin to move between text forms.
' Nothing is kept between calls; each function works only on its arguments.
Imports System.Math

Module Utility
    ''' <summary>
    ''' Tests each character on its own through IsHex and returns False at the first one that fails;
    ''' an empty string has nothing to test and returns True.
    ''' </summary>
    Public Function IsHexStr(ByVal HexValue As String) As Boolean
        'Check Hex string validate
        Dim LoopCount As Integer
        Dim HexChar As Char

        IsHexStr = True

        For LoopCount = 1 To Len(HexValue)
            HexChar = Mid(HexValue, LoopCount, 1)
            If Not (IsHex(HexChar)) Then
                Return False
            End If
        Next
    End Function

    ''' <summary>
    ''' Accepts three spellings of one value: a 0x prefix in either case, a VB &amp;H prefix in
    ''' either case, or bare digits. With On Error Resume Next, an error while converting leaves the
    ''' result at its default of 0.
    ''' </summary>
    Public Function HexToDec(ByVal HexValue As String) As Long
        'Convert Hex to Decimal by length
        On Error Resume Next

        'Convert Hex to Decimal by length
        If UCase(Left(HexValue, 2)) = "0X" Then
            ' The 0x form is rewritten as an &H literal for Val, so "0x1A", "&H1A" and "1A" all
            ' give 26.
            HexToDec = Val("&H" & Mid(HexValue, 3))
        ElseIf UCase(Left(HexValue, 2)) = "&H" Then
            HexToDec = Val(HexValue)
        Else
            HexToDec = Val("&H" & HexValue)
        End If
    End Function

    ''' <summary>
    ''' Reads the first Lenght characters as a binary number with the most significant bit first:
    ''' position p carries weight 2^(Lenght - p), and anything other than "1" counts as 0. Example:
    ''' "101" with Lenght 3 gives 4 + 0 + 1 = 5. A Lenght of 0 or less skips the loop and returns 0.
    ''' </summary>
    Public Function BinToDecimal(ByVal BinValue As String, ByVal Lenght As Long) As Long
        'Convert Binary to Decimal
        Dim DecValue As Long = 0
        ' H and L stand for high and low, so "HLH" also gives 5.
        BinValue = Replace(BinValue, "H", "1")
        BinValue = Replace(BinValue, "L", "0")

        For LoopCount As Long = Lenght To 1 Step -1
            ' ------ calculate the decimal value of current bit --------
            If Mid(BinValue, LoopCount, 1) = "1" Then
                DecValue += 2 ^ Abs(Lenght - LoopCount)
            End If

            ' Mid returns an empty string past the end of the input. Because the loop starts at
            ' the last position, an input shorter than Lenght exits on the first pass and returns
            ' 0 without the result ever being assigned.
            If Mid(BinValue, LoopCount, 1) = "" Then
                Exit Function
            End If
        Next

        BinToDecimal = DecValue

    End Function

    ''' <summary>
    ''' Turns an 8-character string whose first character is bit 0 into two hex digits. Characters 5
    ''' to 8 (bits 4 to 7) give the first, high digit and characters 1 to 4 give the second, with
    ''' each nibble's first character worth 1. Example: "10000100" gives "2" then "1", i.e. "21",
    ''' which is 33.
    ''' </summary>
    Public Function BinToHex2(ByVal InputData As String) As String
        'Convert Binary to Hex
        Dim HexData As String = ""

        BinToHex2 = ""

        For LoopCount As Long = 1 To 2
            If LoopCount = 1 Then
                ' A nibble that isn't exactly four 0/1 characters matches no case and adds
                ' nothing, so the result can be shorter than two digits.
                Select Case Mid(InputData, 5, 4)
                    Case "0000"
                        HexData = HexData & "0"
                    Case "1000"
                        HexData = HexData & "1"
                    Case "0100"
                        HexData = HexData & "2"
                    Case "1100"
                        HexData = HexData & "3"
                    Case "0010"
                        HexData = HexData & "4"
                    Case "1010"
                        HexData = HexData & "5"
                    Case "0110"
                        HexData = HexData & "6"
                    Case "1110"
                        HexData = HexData & "7"
                    Case "0001"
                        HexData = HexData & "8"
                    Case "1001"
                        HexData = HexData & "9"
                    Case "0101"
                        HexData = HexData & "A"
                    Case "1101"
                        HexData = HexData & "B"
                    Case "0011"
                        HexData = HexData & "C"
                    Case "1011"
                        HexData = HexData & "D"
                    Case "0111"
                        HexData = HexData & "E"
                    Case "1111"
                        HexData = HexData & "F"
                End Select
            Else
                Select Case Mid(InputData, 1, 4)
                    Case "0000"
                        HexData = HexData & "0"
                    Case "1000"
                        HexData = HexData & "1"
                    Case "0100"
                        HexData = HexData & "2"
                    Case "1100"
                        HexData = HexData & "3"
                    Case "0010"
                        HexData = HexData & "4"
                    Case "1010"
                        HexData = HexData & "5"
                    Case "0110"
                        HexData = HexData & "6"
                    Case "1110"
                        HexData = HexData & "7"
                    Case "0001"
                        HexData = HexData & "8"
                    Case "1001"
                        HexData = HexData & "9"
                    Case "0101"
                        HexData = HexData & "A"
                    Case "1101"
                        HexData = HexData & "B"
                    Case "0011"
                        HexData = HexData & "C"
                    Case "1011"
                        HexData = HexData & "D"
                    Case "0111"
                        HexData = HexData & "E"
                    Case "1111"
                        HexData = HexData & "F"
                End Select
            End If
        Next

        BinToHex2 = BinToHex2 & HexData
    End Function

    ''' <summary>
    ''' Maps one 4-character nibble written weight-1 first to a hex digit, so "1000" is "1" and
    ''' "0001" is "8"; any other input returns an empty string.
    ''' </summary>
    Public Function BinToHex(ByVal InputData As String) As String
        'Convert Binary to Hex
        Dim HexData As String = ""

        BinToHex = ""

        Select Case InputData
            Case "0000"
                HexData = HexData & "0"
            Case "1000"
                HexData = HexData & "1"
            Case "0100"
                HexData = HexData & "2"
            Case "1100"
                HexData = HexData & "3"
            Case "0010"
                HexData = HexData & "4"
            Case "1010"
                HexData = HexData & "5"
            Case "0110"
                HexData = HexData & "6"
            Case "1110"
                HexData = HexData & "7"
            Case "0001"
                HexData = HexData & "8"
            Case "1001"
                HexData = HexData & "9"
            Case "0101"
                HexData = HexData & "A"
            Case "1101"
                HexData = HexData & "B"
            Case "0011"
                HexData = HexData & "C"
            Case "1011"
                HexData = HexData & "D"
            Case "0111"
                HexData = HexData & "E"
            Case "1111"
                HexData = HexData & "F"
        End Select

        BinToHex = HexData
    End Function

    ''' <summary>
    ''' Same mapping with the most significant bit first, so "0001" is "1" and "1000" is "8";
    ''' unmatched input returns an empty string.
    ''' </summary>
    Public Function BinToHexHL(ByVal InputData As String) As String
        'Convert Binary to Hex (Bit H->L)
        Dim HexData As String = ""

        BinToHexHL = ""

        Select Case InputData
            Case "0000"
                HexData = HexData & "0"
            Case "0001"
                HexData = HexData & "1"
            Case "0010"
                HexData = HexData & "2"
            Case "0011"
                HexData = HexData & "3"
            Case "0100"
                HexData = HexData & "4"
            Case "0101"
                HexData = HexData & "5"
            Case "0110"
                HexData = HexData & "6"
            Case "0111"
                HexData = HexData & "7"
            Case "1000"
                HexData = HexData & "8"
            Case "1001"
                HexData = HexData & "9"
            Case "1010"
                HexData = HexData & "A"
            Case "1011"
                HexData = HexData & "B"
            Case "1100"
                HexData = HexData & "C"
            Case "1101"
                HexData = HexData & "D"
            Case "1110"
                HexData = HexData & "E"
            Case "1111"
                HexData = HexData & "F"
        End Select

        BinToHexHL = HexData
    End Function

    ''' <summary>
    ''' Builds a BitLength-character string with the most significant bit first. It tests each power
    ''' of two from 2^(BitLength-1) down to 1 and subtracts the power when it fits. Example: 5 with
    ''' 4 bits gives "0101".
    ''' </summary>
    Public Function DecimaltoBin(ByVal DecValue As Long, ByVal BitLength As Integer) As String
        'Convert Decimal to Binary
        Dim BinData As String = ""
        Dim TempVal As Object = DecValue

        For LoopCount As Long = BitLength - 1 To 0 Step -1

            ' Values too large for BitLength don't wrap: 5 in 2 bits gives "11" because the
            ' remainder still covers each lower power. A negative value never reaches a power and
            ' gives all zeros.
            If TempVal >= 2 ^ Abs(LoopCount) Then
                BinData = BinData & "1"
                TempVal = TempVal - (2 ^ Abs(LoopCount))
            Else
                BinData = BinData & "0"
            End If
        Next

        Return BinData

    End Function

    ''' <summary>
    ''' Same subtraction as DecimaltoBin, but each digit is prepended, so the string comes out least
    ''' significant bit first: 5 with 4 bits gives "1010".
    ''' </summary>
    Public Function DecimaltoBinLH(ByVal DecValue As Integer, ByVal BitLength As Integer) As String
        'Convert Decimal to Binary (Bit L->H)
        Dim BinData As String = ""
        Dim TempVal As Object = DecValue

        For LoopCount As Long = BitLength - 1 To 0 Step -1

            If TempVal >= 2 ^ Abs(LoopCount) Then
                BinData = "1" & BinData
                TempVal = TempVal - (2 ^ Abs(LoopCount))
            Else
                BinData = "0" & BinData
            End If
        Next

        Return BinData

    End Function

    ''' <summary>
    ''' Produces the whole hex number least significant bit first. Each digit becomes a
    ''' weight-1-first nibble, and prepending puts the last digit's nibble at the front. Example:
    ''' "1A" gives "0101" &amp; "1000" = "01011000", which is 26.
    ''' </summary>
    Public Function HexToBinLH(ByVal InputData As String, ByVal Length As Integer) As String
        'Convert Hex to Binary
        Dim BinData As String = ""

        For LoopCount As Long = 1 To Len(InputData)
            ' Only 0-9 and uppercase A-F match; any other character adds no bits, so the later
            ' digits close up over its place.
            Select Case Mid(InputData, LoopCount, 1)
                Case "0"
                    BinData = "0000" & BinData
                Case "1"
                    BinData = "1000" & BinData
                Case "2"
                    BinData = "0100" & BinData
                Case "3"
                    BinData = "1100" & BinData
                Case "4"
                    BinData = "0010" & BinData
                Case "5"
                    BinData = "1010" & BinData
                Case "6"
                    BinData = "0110" & BinData
                Case "7"
                    BinData = "1110" & BinData
                Case "8"
                    BinData = "0001" & BinData
                Case "9"
                    BinData = "1001" & BinData
                Case "A"
                    BinData = "0101" & BinData
                Case "B"
                    BinData = "1101" & BinData
                Case "C"
                    BinData = "0011" & BinData
                Case "D"
                    BinData = "1011" & BinData
                Case "E"
                    BinData = "0111" & BinData
                Case "F"
                    BinData = "1111" & BinData
            End Select
        Next

        ' Padding is added on the right, which in this bit order is the high end, so it adds high
        ' zero bits; cutting to Length likewise drops the highest bits.
        If Len(BinData) < Length Then
            For LoopCount As Long = Len(BinData) + 1 To Length
                BinData = BinData & "0"
            Next
        End If

        If Len(BinData) > Length Then BinData = Microsoft.VisualBasic.Left(BinData, Length)

        Return BinData
    End Function

    ''' <summary>
    ''' Gives each byte least significant bit first while keeping the bytes in input order, unlike
    ''' HexToBinLH, which reverses them. Example: "1A2B" becomes "01011000" followed by "11010100".
    ''' </summary>
    Public Function HexToBin(ByVal InputData As String, ByVal Length As Integer) As String
        'Convert Hex to Binary
        Dim BinData As String = ""
        Dim TempHex As String = ""

        For LoopCount As Long = 1 To Len(InputData)
            ' Swaps each pair of digits so the low nibble comes first; the extra increment below
            ' plus Next moves two characters per pass. With an odd length the last digit has no
            ' partner, because Mid returns an empty string, and stays alone.
            TempHex = TempHex & Mid(InputData, LoopCount + 1, 1) & Mid(InputData, LoopCount, 1)
            LoopCount = LoopCount + 1
        Next
        InputData = TempHex
        For LoopCount As Long = 1 To Len(InputData)
            Select Case Mid(InputData, LoopCount, 1)
                Case "0"
                    BinData = BinData & "0000"
                Case "1"
                    BinData = BinData & "1000"
                Case "2"
                    BinData = BinData & "0100"
                Case "3"
                    BinData = BinData & "1100"
                Case "4"
                    BinData = BinData & "0010"
                Case "5"
                    BinData = BinData & "1010"
                Case "6"
                    BinData = BinData & "0110"
                Case "7"
                    BinData = BinData & "1110"
                Case "8"
                    BinData = BinData & "0001"
                Case "9"
                    BinData = BinData & "1001"
                Case "A"
                    BinData = BinData & "0101"
                Case "B"
                    BinData = BinData & "1101"
                Case "C"
                    BinData = BinData & "0011"
                Case "D"
                    BinData = BinData & "1011"
                Case "E"
                    BinData = BinData & "0111"
                Case "F"
                    BinData = BinData & "1111"
                ' Any character other than 0-9 or uppercase A-F becomes "XXXX". This keeps the bit
                ' count fixed and lets CheckAID find the bad digit; sXor treats X as 0 in the CRC
                ' routines.
                Case Else
                    BinData = BinData & "XXXX"
            End Select
        Next

        ' Shorter results are padded with "0" up to Length, and longer ones are cut to the first
        ' Length bits, so trailing bytes are dropped first.
        If Len(BinData) < Length Then
            For LoopCount As Long = Len(BinData) + 1 To Length
                BinData = BinData & "0"
            Next
        End If

        If Len(BinData) > Length Then BinData = Microsoft.VisualBasic.Left(BinData, Length)

        Return BinData
    End Function

    ''' <summary>
    ''' Plain most-significant-first expansion: digits stay in order and each becomes a standard
    ''' nibble, so "1A" gives "00011010". Characters other than 0-9 and uppercase A-F add nothing.
    ''' The result is then padded with trailing zeros or cut to Length.
    ''' </summary>
    Public Function LOTHexToBin(ByVal InputData As String, ByVal Length As Integer) As String
        'Convert Hex to Binary
        Dim BinData As String = ""

        For LoopCount As Long = 1 To Len(InputData)
            Select Case Mid(InputData, LoopCount, 1)
                Case "0"
                    BinData = BinData & "0000"
                Case "1"
                    BinData = BinData & "0001"
                Case "2"
                    BinData = BinData & "0010"
                Case "3"
                    BinData = BinData & "0011"
                Case "4"
                    BinData = BinData & "0100"
                Case "5"
                    BinData = BinData & "0101"
                Case "6"
                    BinData = BinData & "0110"
                Case "7"
                    BinData = BinData & "0111"
                Case "8"
                    BinData = BinData & "1000"
                Case "9"
                    BinData = BinData & "1001"
                Case "A"
                    BinData = BinData & "1010"
                Case "B"
                    BinData = BinData & "1011"
                Case "C"
                    BinData = BinData & "1100"
                Case "D"
                    BinData = BinData & "1101"
                Case "E"
                    BinData = BinData & "1110"
                Case "F"
                    BinData = BinData & "1111"
            End Select
        Next

        If Len(BinData) < Length Then
            For LoopCount As Long = Len(BinData) + 1 To Length
                BinData = BinData & "0"
            Next
        End If

        If Len(BinData) > Length Then BinData = Microsoft.VisualBasic.Left(BinData, Length)

        Return BinData
    End Function

    ''' <summary>
    ''' Expands each digit to a weight-1-first nibble but neither swaps pairs nor reverses digit
    ''' order, so "1A" gives "1000" &amp; "0101". Invalid characters add nothing, and padding and
    ''' cutting work as in the other expanders.
    ''' </summary>
    Public Function HexNibbleToBin(ByVal InputData As String, ByVal Length As Integer) As String
        'Convert Hex to Binary
        Dim BinData As String = ""

        For LoopCount As Long = 1 To Len(InputData)
            Select Case Mid(InputData, LoopCount, 1)
                Case "0"
                    BinData = BinData & "0000"
                Case "1"
                    BinData = BinData & "1000"
                Case "2"
                    BinData = BinData & "0100"
                Case "3"
                    BinData = BinData & "1100"
                Case "4"
                    BinData = BinData & "0010"
                Case "5"
                    BinData = BinData & "1010"
                Case "6"
                    BinData = BinData & "0110"
                Case "7"
                    BinData = BinData & "1110"
                Case "8"
                    BinData = BinData & "0001"
                Case "9"
                    BinData = BinData & "1001"
                Case "A"
                    BinData = BinData & "0101"
                Case "B"
                    BinData = BinData & "1101"
                Case "C"
                    BinData = BinData & "0011"
                Case "D"
                    BinData = BinData & "1011"
                Case "E"
                    BinData = BinData & "0111"
                Case "F"
                    BinData = BinData & "1111"
            End Select
        Next

        If Len(BinData) < Length Then
            For LoopCount As Long = Len(BinData) + 1 To Length
                BinData = BinData & "0"
            Next
        End If

        If Len(BinData) > Length Then BinData = Microsoft.VisualBasic.Left(BinData, Length)

        Return BinData
    End Function

    ''' <summary>
    ''' Takes four nibbles from the low end by integer-dividing by 16^i, masking with 15 and
    ''' prepending each digit, so only the low 16 bits appear. Examples: 4660 gives "1234", and
    ''' 70000 (0x11170) gives "1170".
    ''' </summary>
    Public Function DecToHex(ByVal d As Long) As String
        'Convert Decimal to Hex (2 bytes) 
        Dim rtn As String = ""

        For i As Integer = 0 To 3
            ' ^ binds tighter than \, so this is d \ (16^i); the + 1 is needed because Mid counts
            ' from 1.
            rtn = Mid("0123456789ABCDEF", ((d \ 16 ^ i) And 15) + 1, 1) & rtn
        Next

        Return rtn
    End Function

    ''' <summary>
    ''' Same extraction with two nibbles, keeping only the low 8 bits: 300 (0x12C) gives "2C".
    ''' </summary>
    Public Function DecToHexByte(ByVal d As Long) As String
        'Convert Decimal to Hex (1 byte) 
        Dim rtn As String = ""

        For i As Integer = 0 To 1
            rtn = Mid("0123456789ABCDEF", ((d \ 16 ^ i) And 15) + 1, 1) & rtn
        Next

        Return rtn
    End Function

    ''' <summary>
    ''' Returns 0 for an empty string and for text that CLng can't read as an &amp;h literal. A
    ''' value above 255 overflows when assigned to the Byte result, and the same Catch turns that
    ''' into 0. Examples: "FF" gives 255 and "100" gives 0.
    ''' </summary>
    Public Function HexToByte(ByVal s As String) As Byte
        'Convert string Hex to byte
        If Len(s) > 0 Then
            Try
                HexToByte = CLng("&h" & s)
            Catch
                HexToByte = 0
            End Try
        Else
            HexToByte = 0
        End If
    End Function

    ''' <summary>
    ''' Runs a bit-serial reflected CRC-16, starting from zero, over a string of "0"/"1" characters.
    ''' RegI(i) is bit i of the register. Each step shifts toward index 0, forms feedback from the
    ''' input bit XOR RegI(0), and puts it into bits 15, 10 and 3. That is the reflected polynomial
    ''' 0x8408 (x^16+x^12+x^5+1).
    ''' </summary>
    Public Function Calc_HDX_CRC_16(ByVal Protocol As String) As String
        'Check CRC Register (CRC 16 bit - HDX)
        Dim RegSh As String
        Dim RegI(15) As String
        Dim Temp As String
        Dim Result As String
        Dim StrIn As String

        For LoopCount As Integer = 0 To 15
            RegI(LoopCount) = "0"
        Next

        StrIn = ""

        'Reverse each 8 Bit
        For LoopCount As Integer = 0 To Len(Protocol) - 1
            ' StrIn is Protocol reversed end to end; the loop below reads StrIn from its end, so
            ' the bits are consumed in Protocol's own order, first character first.
            StrIn = StrIn & Mid(Protocol, Abs(LoopCount - (Len(Protocol) - 1)) + 1, 1)
        Next

        For loop1 As Integer = 1 To Len(Protocol)
            Temp = RegI(11)
            RegI(11) = RegI(12)
            RegI(12) = RegI(13)
            RegI(13) = RegI(14)
            RegI(14) = RegI(15)
            RegI(15) = sXor(Mid(StrIn, Len(StrIn) - loop1 + 1, 1), RegI(0))
            ' The old bits 11 and 4 are held in Temp and RegSh before their slots are overwritten,
            ' then XORed with the feedback in RegI(15) on their way into bits 10 and 3. Reordering
            ' these assignments would put already-shifted bits into those taps.
            Temp = sXor(Temp, RegI(15))
            RegSh = RegI(4)
            RegI(4) = RegI(5)
            RegI(5) = RegI(6)
            RegI(6) = RegI(7)
            RegI(7) = RegI(8)
            RegI(8) = RegI(9)
            RegI(9) = RegI(10)
            RegI(10) = Temp
            Temp = sXor(RegSh, RegI(15))
            RegI(0) = RegI(1)
            RegI(1) = RegI(2)
            RegI(2) = RegI(3)
            RegI(3) = Temp
        Next

        'Convert to decimal
        Dim Value As Long = 0
        Dim Ind As Long = 1

        ' Reads the register back with RegI(i) worth 2^i, giving a value from 0 to 65535.
        For loop1 As Integer = 0 To 15
            If RegI(loop1) = "1" Then Value = Value + Ind
            Ind = Ind + Ind
        Next

        Result = DecimaltoBin(Value, 16)

        'Reverse result (Normal order)
        Calc_HDX_CRC_16 = ""

        For loop1 As Integer = 0 To 15
            ' DecimaltoBin wrote the most significant bit first, so reading it backwards returns
            ' the CRC least significant bit first; a register value of 1 comes out as "1" followed
            ' by fifteen "0".
            Calc_HDX_CRC_16 = Calc_HDX_CRC_16 & Mid(Result, Abs(loop1 - 15) + 1, 1)
        Next

    End Function

    ''' <summary>
    ''' Same register, polynomial and output form as Calc_HDX_CRC_16; only the input is extended
    ''' first.
    ''' </summary>
    Public Function Calc_HDX_CRC_16_special(ByVal Protocol As String) As String
        'Check CRC Register (CRC 16 bit - HDX)
        Dim RegSh As String
        Dim RegI(15) As String
        Dim Temp As String
        Dim Result As String
        Dim StrIn As String

        ' Appends characters 9 to 16 once more, so that group of 8 bits is fed twice and a 64-bit
        ' input is processed as 72 bits. An input shorter than 9 characters gets nothing appended.
        Protocol = Protocol & Mid(Protocol, 9, 8)

        For LoopCount As Integer = 0 To 15
            RegI(LoopCount) = "0"
        Next

        StrIn = ""

        'Reverse each 8 Bit
        For LoopCount As Integer = 0 To Len(Protocol) - 1
            StrIn = StrIn & Mid(Protocol, Abs(LoopCount - (Len(Protocol) - 1)) + 1, 1)
        Next

        For loop1 As Integer = 1 To Len(Protocol)
            Temp = RegI(11)
            RegI(11) = RegI(12)
            RegI(12) = RegI(13)
            RegI(13) = RegI(14)
            RegI(14) = RegI(15)
            RegI(15) = sXor(Mid(StrIn, Len(StrIn) - loop1 + 1, 1), RegI(0))
            Temp = sXor(Temp, RegI(15))
            RegSh = RegI(4)
            RegI(4) = RegI(5)
            RegI(5) = RegI(6)
            RegI(6) = RegI(7)
            RegI(7) = RegI(8)
            RegI(8) = RegI(9)
            RegI(9) = RegI(10)
            RegI(10) = Temp
            Temp = sXor(RegSh, RegI(15))
            RegI(0) = RegI(1)
            RegI(1) = RegI(2)
            RegI(2) = RegI(3)
            RegI(3) = Temp
        Next

        'Convert to decimal
        Dim Value As Long = 0
        Dim Ind As Long = 1

        For loop1 As Integer = 0 To 15
            If RegI(loop1) = "1" Then Value = Value + Ind
            Ind = Ind + Ind
        Next

        Result = DecimaltoBin(Value, 16)

        'Reverse result (Normal order)
        Calc_HDX_CRC_16_special = ""

        For loop1 As Integer = 0 To 15
            Calc_HDX_CRC_16_special = Calc_HDX_CRC_16_special & Mid(Result, Abs(loop1 - 15) + 1, 1)
        Next

    End Function

    ''' <summary>
    ''' Uses the same reflected 0x8408 shift steps as the HDX routines, but takes hex text, starts
    ''' from a nonzero value and returns the result as four hex digits.
    ''' </summary>
    Public Function Calc_DSTAES_CRC_16(ByVal Protocol_Hex As String) As String
        'Check CRC Register (CRC 16 bit - DST AES)
        Dim loop1 As Integer
        Dim IndVal As Long
        Dim StrIn As String
        Dim Temp As String
        Dim Result As Long
        Dim twb As Integer
        Dim hwb As Integer
        Dim RegSh As String
        Dim RegI(15) As String


        ' HexToBin gives exactly 4 bits per character, with each byte least significant bit first
        ' and bytes in order, which is the order a reflected CRC consumes them.
        StrIn = HexToBin(Protocol_Hex, Len(Protocol_Hex) * 4)

        ' Preloads 0x3791 under the 2^i readback used below: bits 0, 4, 7 to 10, 12 and 13 are
        ' set.
        RegI(0) = "1"
        RegI(1) = "0"
        RegI(2) = "0"
        RegI(3) = "0"
        RegI(4) = "1"
        RegI(5) = "0"
        RegI(6) = "0"
        RegI(7) = "1"
        RegI(8) = "1"
        RegI(9) = "1"
        RegI(10) = "1"
        RegI(11) = "0"
        RegI(12) = "1"
        RegI(13) = "1"
        RegI(14) = "0"
        RegI(15) = "0"

        'Reverse each 8 Bit
        Dim MainStr As String = ""
        ' MainStr reverses StrIn, and the main loop reads MainStr from its end, so bits are taken
        ' in StrIn order.
        For loop1 = 0 To (Len(StrIn) - 1)
            MainStr = MainStr & Mid(StrIn, Abs(loop1 - (Len(StrIn) - 1)) + 1, 1)
        Next

        For loop1 = 1 To Len(StrIn)
            Temp = RegI(11)
            RegI(11) = RegI(12)
            RegI(12) = RegI(13)
            RegI(13) = RegI(14)
            RegI(14) = RegI(15)
            RegI(15) = sXor(Mid(MainStr, Len(MainStr) - loop1 + 1, 1), RegI(0))
            Temp = sXor(Temp, RegI(15))
            RegSh = RegI(4)
            RegI(4) = RegI(5)
            RegI(5) = RegI(6)
            RegI(6) = RegI(7)
            RegI(7) = RegI(8)
            RegI(8) = RegI(9)
            RegI(9) = RegI(10)
            RegI(10) = Temp
            Temp = sXor(RegSh, RegI(15))
            RegI(0) = RegI(1)
            RegI(1) = RegI(2)
            RegI(2) = RegI(3)
            RegI(3) = Temp
        Next

        'Convert to decimal
        Result = 0
        IndVal = 1
        For loop1 = 0 To 15
            If RegI(loop1) = "1" Then Result = Result + IndVal
            IndVal = IndVal + IndVal
        Next

        ' Splits the result into a high and a low byte and writes the low byte first. Hex gives
        ' uppercase digits, each byte padded to two, so 0x1234 comes out as "3412".
        hwb = Result \ 256
        twb = Result - (hwb * 256)
        StrIn = Hex(twb).PadLeft(2, "0") & Hex(hwb).PadLeft(2, "0")

        Calc_DSTAES_CRC_16 = StrIn
    End Function

    ''' <summary>
    ''' Returns True when at least one character is 0-9, A-F or a-f, not only when all of them are;
    ''' an empty string returns False. IsHexStr passes one character at a time, where this works as
    ''' a single-digit test.
    ''' </summary>
    Public Function IsHex(ByVal Value As String)
        Dim i As Integer
        'ตรวจสอบว่ามีอักษร A - F หรือตัวเลข หรือไม่
        Dim ch_num, ch_low, ch_CHR As Boolean
        ch_num = False
        ch_low = False
        ch_CHR = False

        For i = 1 To Len(Value)
            Select Case Mid(Value, i, 1)
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                    ch_num = True
                Case "A", "B", "C", "D", "E", "F"
                    ch_CHR = True
                Case "a", "b", "c", "d", "e", "f"
                    ch_low = True
            End Select
        Next
        Return ch_num Or ch_CHR Or ch_low
    End Function

    ''' <summary>
    ''' Decodes a 6-bit value, most significant bit first, into one character. 0-9 become their
    ''' digit, 10-35 become letters by adding 55 to reach ASCII A-Z, and 36-63 become "?".
    ''' BinToDecimal also accepts H/L. Input shorter than 6 characters decodes as 0 and gives "0".
    ''' </summary>
    Public Function BinToLOTChar(ByVal Value As String) As String

        'Convert Binary to Decimal
        Dim Ch As String
        Dim IntVal As Integer = 0

        Ch = " "

        IntVal = BinToDecimal(Value, 6)

        If IntVal >= 0 And IntVal <= 9 Then
            Ch = IntVal
        ElseIf IntVal >= 10 And IntVal <= 35 Then
            ' Codes 14, 18, 24 and 31, which would be E, I, O and V, give "?". Code 13 is raised
            ' to 14 and yields "E", so "D" never appears. Examples: 10 gives "A" and 35 gives "Z".
            If IntVal = 14 Or IntVal = 18 Or IntVal = 24 Or IntVal = 31 Then
                Ch = "?"
            ElseIf IntVal = 13 Then
                IntVal = IntVal + 1
                Ch = Chr(IntVal + 55)
            Else
                Ch = Chr(IntVal + 55)
            End If
        ElseIf IntVal > 35 Then
            Ch = "?"
        End If

        Return Ch

    End Function

    ''' <summary>
    ''' Valid only when the text has exactly 16 characters and each is 0-9 or uppercase A-F.
    ''' HexToBin turns any other character, lowercase included, into X, which the IndexOf test
    ''' finds. Both checks always run, and either one alone sets False.
    ''' </summary>
    Public Function CheckAID(ByVal Value As String) As Boolean

        'Check application id length is 16 characters and bit value is validate
        CheckAID = True

        'check length
        If Not (Len(Value) = 16) Then CheckAID = False

        'check bit value
        If (HexToBin(Value, 64).IndexOf("X") >= 0) Then CheckAID = False

    End Function

    ''' <summary>
    ''' Left-pads with zeros to four characters, then maps most significant bit first, so "101"
    ''' gives "5" and an empty string gives "0". Input longer than four characters, or containing
    ''' anything but 0 and 1, returns an empty string.
    ''' </summary>
    Public Function BinNibbleToHex(ByVal InputData As String) As String
        'Convert Binary to Hex
        Dim HexData As String = ""
        BinNibbleToHex = ""

        Do While Len(InputData) < 4
            InputData = "0" & InputData
        Loop

        Select Case InputData
            Case "0000"
                HexData = HexData & "0"
            Case "0001"
                HexData = HexData & "1"
            Case "0010"
                HexData = HexData & "2"
            Case "0011"
                HexData = HexData & "3"
            Case "0100"
                HexData = HexData & "4"
            Case "0101"
                HexData = HexData & "5"
            Case "0110"
                HexData = HexData & "6"
            Case "0111"
                HexData = HexData & "7"
            Case "1000"
                HexData = HexData & "8"
            Case "1001"
                HexData = HexData & "9"
            Case "1010"
                HexData = HexData & "A"
            Case "1011"
                HexData = HexData & "B"
            Case "1100"
                HexData = HexData & "C"
            Case "1101"
                HexData = HexData & "D"
            Case "1110"
                HexData = HexData & "E"
            Case "1111"
                HexData = HexData & "F"
        End Select

        BinNibbleToHex = HexData
    End Function

    ''' <summary>
    ''' Takes bits as "0"/"1" characters and returns the 8-bit register as two uppercase hex digits.
    ''' </summary>
    Public Function Calc_SIC_CRC8(ByVal Protocol_Bin As String) As String
        'Check CRC Register (CRC 8 bit - SIC)
        Dim loop1 As Integer
        Dim StrIn As String
        Dim Temp As String
        Dim RegI(7) As String

        For LoopCount As Integer = 0 To 7
            RegI(LoopCount) = "1"
        Next

        'Reverse
        StrIn = ""
        For LoopCount As Integer = 0 To Len(Protocol_Bin) - 1
            StrIn = StrIn & Mid(Protocol_Bin, Abs(LoopCount - (Len(Protocol_Bin) - 1)) + 1, 1)
        Next

        ' The bits fed are those of Protocol_Bin, first character first. Each step shifts toward
        ' RegI(7), and the feedback (bit XOR RegI(7)) enters bits 0, 2, 3 and 4. That is
        ' x^8+x^4+x^3+x^2+1 (0x1D), starting from 0xFF.
        For loop1 = 1 To Len(Protocol_Bin)
            Temp = sXor(Mid(StrIn, Len(StrIn) - loop1 + 1, 1), RegI(7))
            RegI(7) = RegI(6)
            RegI(6) = RegI(5)
            RegI(5) = RegI(4)
            RegI(4) = sXor(Temp, RegI(3))
            RegI(3) = sXor(Temp, RegI(2))
            RegI(2) = sXor(Temp, RegI(1))
            RegI(1) = RegI(0)
            RegI(0) = Temp
        Next

        'Convert to decimal
        Dim Value As Long = 0
        Dim Ind As Long = 1

        For loop1 = 0 To 7
            If RegI(loop1) = "1" Then Value = Value + Ind
            Ind = Ind + Ind
        Next

        ' The register was read back with RegI(i) worth 2^i; PadLeft keeps a leading zero, so a
        ' value of 5 returns "05".
        Return Hex(Value).PadLeft(2, "0")

    End Function

    ''' <summary>
    ''' Only the exact string "1" counts as a set bit, so "0", "X", "" and anything else act as 0;
    ''' the result is always "1" or "0".
    ''' </summary>
    Public Function sXor(ByVal s1 As String, ByVal s2 As String) As String
        'XOR function
        If (s1 = "1") Xor (s2 = "1") Then
            sXor = "1"
        Else
            sXor = "0"
        End If
    End Function


End Module
