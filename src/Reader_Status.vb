''' <summary>
''' Reads individual configuration and status values from a reader over a serial link and turns each
''' value into a labelled line of text. Each Get_ routine sends a fixed five- or six-byte request
''' frame through Send_Receive_Setup_Command. That function returns the whole reply as an uppercase
''' hex string after checking the start byte and the XOR checksum, and the routine then cuts the
''' payload characters out by fixed positions. The matching GenStr_ routine takes that payload
''' string, checks its length again and formats it behind a padded label and a tab, so a GenStr_
''' call only fits a value produced by its own Get_ partner. Failures travel in the same Result
''' variable as dashes or "COM Error", and the formatters answer "COM Error" with "Length Error"
''' because its nine characters match no expected length.
''' </summary>
Module Reader_Status

#Region "Reader Status 0x00 - 0x03"
    ''' <summary>
    ''' Sets Result to four hex characters (two payload bytes) on success. It sets "----" when the
    ''' checked reply has an unexpected length and "COM Error" when the exchange itself failed.
    ''' Result is declared As Object, so the caller's variable is simply overwritten.
    ''' </summary>
    Public Sub Get_Firmware_Version(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' The request frame is start byte 0x01, then a length byte counting 0x83 and the parameter
        ' byte 0x00, then the XOR of every byte after the start byte: 0x02 Xor 0x83 Xor 0x00 =
        ' 0x81. Changing the parameter byte means recomputing this last byte the same way.
        Dim Setup_Command() As Byte = {&H1, &H2, &H83, &H0, &H81}

        ' Send_Receive_Setup_Command returns False on success and True on any failure, so the =
        ' False branch is the success path.
        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            ' A 10-character answer is five bytes: start, length, two payload bytes and the
            ' checksum. Characters 5-6 and 7-8 are the payload, and the framing characters 1-4 and
            ' 9-10 are dropped.
            If Len(ReaderAnswer) = 10 Then
                Result = Mid$(ReaderAnswer, 5, 2) & Mid$(ReaderAnswer, 7, 2)
            Else
                Result = "----"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    ''' <summary>
    ''' Turns the four hex characters into "V&lt;major&gt;.&lt;minor&gt;", parsing each byte as hex
    ''' through the &amp;h prefix. The minor part is zero-padded to two digits, so "0105" becomes
    ''' "V1.05".
    ''' </summary>
    Public Sub GenStr_Firmware_Version(ByRef Result, ByRef Resultstring)
        If Len(Result) = 4 Then
            Resultstring = "Firmware Version:        " & vbTab
            Resultstring += "V" & CLng("&h" & Mid$(Result, 1, 2)) & "." & CStr(CLng("&h" & Mid$(Result, 3, 2))).PadLeft(2, "0"c)
        Else
            Resultstring = "Length Error"
        End If
    End Sub

    ''' <summary>
    ''' Uses the same exchange and slicing as Get_Firmware_Version, for parameter 0x01. The checksum
    ''' 0x80 is 0x02 Xor 0x83 Xor 0x01.
    ''' </summary>
    Public Sub Get_Protocol_Version(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        Dim Setup_Command() As Byte = {&H1, &H2, &H83, &H1, &H80}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 10 Then
                Result = Mid$(ReaderAnswer, 5, 2) & Mid$(ReaderAnswer, 7, 2)
            Else
                Result = "----"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_Protocol_Version(ByRef Result, ByRef Resultstring)
        If Len(Result) = 4 Then
            Resultstring = "Protocol Version:        " & vbTab
            ' Unlike the firmware line, the minor number is not padded here, so "0105" reads
            ' "V1.5".
            Resultstring += "V" & CLng("&h" & Mid$(Result, 1, 2)) & "." & CLng("&h" & Mid$(Result, 3, 2))
        Else
            Resultstring = "Length Error"
        End If
    End Sub

    Public Sub Get_HW_Type(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x02, with checksum 0x02 Xor 0x83 Xor 0x02 = 0x83.
        Dim Setup_Command() As Byte = {&H1, &H2, &H83, &H2, &H83}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 10 Then
                Result = Mid$(ReaderAnswer, 5, 2) & Mid$(ReaderAnswer, 7, 2)
            Else
                Result = "----"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_HW_Type(ByRef Result, ByRef Resultstring)
        If Len(Result) = 4 Then
            Resultstring = "Hardware_Type:           " & vbTab
            ' The hardware type is shown in the same V<byte>.<byte> form as a version, with both
            ' parts in decimal and no padding.
            Resultstring += "V" & CLng("&h" & Mid$(Result, 1, 2)) & "." & CLng("&h" & Mid$(Result, 3, 2))
        Else
            Resultstring = "Length Error"
        End If
    End Sub

    Public Sub Get_Serialnumber(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        Dim Setup_Command() As Byte = {&H1, &H2, &H83, &H3, &H82}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            ' A 22-character answer is eleven bytes, so its length byte is 8 and characters 5 to
            ' 20 hold eight payload bytes. The four Mid$ pieces copy them in order, giving a
            ' 16-character Result.
            If Len(ReaderAnswer) = 22 Then
                Result = Mid$(ReaderAnswer, 5, 4) & Mid$(ReaderAnswer, 9, 4) & Mid$(ReaderAnswer, 13, 4) & Mid$(ReaderAnswer, 17, 4)
            Else
                Result = "----------------"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_Serialnumber(ByRef Result, ByRef Resultstring)
        If Len(Result) = 16 Then
            Resultstring = "Serial Number:           " & vbTab
            ' The 16 hex characters are shown unchanged, in four groups of four joined by " - ".
            ' No numeric conversion happens here.
            Resultstring += Mid$(Result, 1, 4) & " - " & Mid$(Result, 5, 4) & " - " & Mid$(Result, 9, 4) & " - " & Mid$(Result, 13, 4)
        Else
            Resultstring = "Length Error"
        End If
    End Sub
#End Region

#Region "Reader Status 0x04 - 0x07"

    ''' <summary>
    ''' Reads parameter 0x04 as four 16-bit values of two payload bytes each, from a 22-character
    ''' reply, with the same slicing as Get_Serialnumber.
    ''' </summary>
    Public Sub Get_PWM_Timing(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        Dim Setup_Command() As Byte = {&H1, &H2, &H83, &H4, &H85}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 22 Then
                Result = Mid$(ReaderAnswer, 5, 4) & Mid$(ReaderAnswer, 9, 4) & Mid$(ReaderAnswer, 13, 4) & Mid$(ReaderAnswer, 17, 4)
            Else
                Result = "----------------"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_PWM_Timing(ByRef Result, ByRef Resultstring)
        If Len(Result) = 16 Then
            Resultstring = "PWM (Automotive) Timing: " & vbTab
            ' Each four-character group is parsed as one hex number, with the first byte as the
            ' high byte, and shown in decimal with a µs suffix. The order is toffL, tonL, toffH,
            ' tonH, and "0064" becomes 100µs.
            Resultstring += "toffL: " & CLng("&h" & Mid$(Result, 1, 4)) & "µs; " & "tonL: " & CLng("&h" & Mid$(Result, 5, 4)) & "µs; " & "toffH: " & CLng("&h" & Mid$(Result, 9, 4)) & "µs; " & "tonH: " & CLng("&h" & Mid$(Result, 13, 4)) & "µs"
        Else
            Resultstring = "Length Error"
        End If
    End Sub

    Public Sub Get_PWM_RW_Timing(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x06, with checksum 0x02 Xor 0x83 Xor 0x06 = 0x87. The reply layout is the
        ' same as in Get_PWM_Timing.
        Dim Setup_Command() As Byte = {&H1, &H2, &H83, &H6, &H87}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 22 Then
                Result = Mid$(ReaderAnswer, 5, 4) & Mid$(ReaderAnswer, 9, 4) & Mid$(ReaderAnswer, 13, 4) & Mid$(ReaderAnswer, 17, 4)
            Else
                Result = "----------------"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_PWM_RW_Timing(ByRef Result, ByRef Resultstring)
        If Len(Result) = 16 Then
            Resultstring = "PWM RW MPT Timing:       " & vbTab
            ' Uses the same four-field µs layout as GenStr_PWM_Timing, and only the label differs.
            Resultstring += "toffL: " & CLng("&h" & Mid$(Result, 1, 4)) & "µs; " & "tonL: " & CLng("&h" & Mid$(Result, 5, 4)) & "µs; " & "toffH: " & CLng("&h" & Mid$(Result, 9, 4)) & "µs; " & "tonH: " & CLng("&h" & Mid$(Result, 13, 4)) & "µs"
        Else
            Resultstring = "Length Error"
        End If
    End Sub

    Public Sub Get_PPM_Timing(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x08, with checksum 0x02 Xor 0x83 Xor 0x08 = 0x89.
        Dim Setup_Command() As Byte = {&H1, &H2, &H83, &H8, &H89}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 22 Then
                Result = Mid$(ReaderAnswer, 5, 4) & Mid$(ReaderAnswer, 9, 4) & Mid$(ReaderAnswer, 13, 4) & Mid$(ReaderAnswer, 17, 4)
            Else
                Result = "----------------"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_PPM_Timing(ByRef Result, ByRef Resultstring)
        If Len(Result) = 16 Then
            Resultstring = "PPM Timing:              " & vbTab
            Resultstring += "toffL: " & CLng("&h" & Mid$(Result, 1, 4)) & "µs; " & "tonL: " & CLng("&h" & Mid$(Result, 5, 4)) & "µs; " & "toffH: " & CLng("&h" & Mid$(Result, 9, 4)) & "µs; " & "tonH: " & CLng("&h" & Mid$(Result, 13, 4)) & "µs"
        Else
            Resultstring = "Length Error"
        End If
    End Sub

#End Region

#Region "Reader Status 0x08 - 0x0B"

    Public Sub Get_BLC_HDXplus_Timing(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        Dim Setup_Command() As Byte = {&H1, &H2, &H83, &HA, &H8B}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            ' A 38-character reply is 19 bytes: start, length 16, sixteen payload bytes and the
            ' checksum. Characters 5 to 36 become eight 4-character groups, so Result is 32
            ' characters long.
            If Len(ReaderAnswer) = 38 Then
                Result = Mid$(ReaderAnswer, 5, 4) & Mid$(ReaderAnswer, 9, 4) & Mid$(ReaderAnswer, 13, 4) & Mid$(ReaderAnswer, 17, 4) & Mid$(ReaderAnswer, 21, 4) & Mid$(ReaderAnswer, 25, 4) & Mid$(ReaderAnswer, 29, 4) & Mid$(ReaderAnswer, 33, 4)
            Else
                Result = "--------------------------------"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_BLC_HDXplus_Timing(ByRef Result, ByRef Resultstring)
        If Len(Result) = 32 Then
            Resultstring = "BLC (HDX+) Timing:       " & vbTab
            ' The eight 16-bit values are printed in two rows of four. The second row starts with
            ' 25 spaces and a tab, so its fields line up under the first row, after the label.
            Resultstring += "SOFoff: " & CLng("&h" & Mid$(Result, 1, 4)) & "µs; " & "SOFon: " & CLng("&h" & Mid$(Result, 5, 4)) & "µs; " & "toffL: " & CLng("&h" & Mid$(Result, 9, 4)) & "µs; " & "tonL: " & CLng("&h" & Mid$(Result, 13, 4)) & "µs; " & vbCrLf _
                          & "                         " & vbTab _
                          & "toffH: " & CLng("&h" & Mid$(Result, 17, 4)) & "µs; " & "tonH: " & CLng("&h" & Mid$(Result, 21, 4)) & "µs; " & "EOFoff: " & CLng("&h" & Mid$(Result, 25, 4)) & "µs; " & "EOFon: " & CLng("&h" & Mid$(Result, 29, 4)) & "µs"
        Else
            Resultstring = "Length Error"
        End If
    End Sub

    Public Sub Get_BLC_Auto_Timing(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x0C, with checksum 0x02 Xor 0x83 Xor 0x0C = 0x8D. The reply has the same
        ' 38-character shape as the HDX+ timing read.
        Dim Setup_Command() As Byte = {&H1, &H2, &H83, &HC, &H8D}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 38 Then
                Result = Mid$(ReaderAnswer, 5, 4) & Mid$(ReaderAnswer, 9, 4) & Mid$(ReaderAnswer, 13, 4) & Mid$(ReaderAnswer, 17, 4) & Mid$(ReaderAnswer, 21, 4) & Mid$(ReaderAnswer, 25, 4) & Mid$(ReaderAnswer, 29, 4) & Mid$(ReaderAnswer, 33, 4)
            Else
                Result = "--------------------------------"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_BLC_Auto_Timing(ByRef Result, ByRef Resultstring)
        If Len(Result) = 32 Then
            Resultstring = "BLC (Automotive) Timing: " & vbTab
            Resultstring += "SOFoff: " & CLng("&h" & Mid$(Result, 1, 4)) & "µs; " & "SOFon: " & CLng("&h" & Mid$(Result, 5, 4)) & "µs; " & "toffL: " & CLng("&h" & Mid$(Result, 9, 4)) & "µs; " & "tonL: " & CLng("&h" & Mid$(Result, 13, 4)) & "µs; " & vbCrLf _
                          & "                         " & vbTab _
                          & "toffH: " & CLng("&h" & Mid$(Result, 17, 4)) & "µs; " & "tonH: " & CLng("&h" & Mid$(Result, 21, 4)) & "µs; " & "EOFoff: " & CLng("&h" & Mid$(Result, 25, 4)) & "µs; " & "EOFon: " & CLng("&h" & Mid$(Result, 29, 4)) & "µs"
        Else
            Resultstring = "Length Error"
        End If
    End Sub


#End Region

#Region "Reader Status 0x11 - 0x14"

    Public Sub Get_Duration_Powerburst1(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        Dim Setup_Command() As Byte = {&H1, &H2, &H83, &H11, &H90}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 10 Then
                ' The two payload bytes are kept together as one four-character value, because the
                ' formatter reads them as a single 16-bit number.
                Result = Mid$(ReaderAnswer, 5, 4)
            Else
                Result = "----"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_Duration_Powerburst1(ByRef Result, ByRef Resultstring)
        If Len(Result) = 4 Then
            Resultstring = "Duration Power Burst 1:  " & vbTab
            ' The whole four-character value is one hex number in milliseconds, so "01F4" becomes
            ' "500ms " with a trailing space.
            Resultstring += CLng("&h" & Mid$(Result, 1, 4)) & "ms "
        Else
            Resultstring = "Length Error"
        End If
    End Sub

    Public Sub Get_Duration_Powerburst2(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x13, with checksum 0x02 Xor 0x83 Xor 0x13 = 0x92.
        Dim Setup_Command() As Byte = {&H1, &H2, &H83, &H13, &H92}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 10 Then
                Result = Mid$(ReaderAnswer, 5, 4)
            Else
                Result = "----"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_Duration_Powerburst2(ByRef Result, ByRef Resultstring)
        If Len(Result) = 4 Then
            Resultstring = "Duration Power Burst 2:  " & vbTab
            Resultstring += CLng("&h" & Mid$(Result, 1, 4)) & "ms "
        Else
            Resultstring = "Length Error"
        End If
    End Sub

#End Region

#Region "Reader Status 0x20 - 0x38"

    Public Sub Get_Downlink_CRC_HDXplus(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' A six-byte frame with length 3 covering 0x83, parameter 0x20 and 0xFF. Its XOR checksum
        ' is 0x03 Xor 0x83 Xor 0x20 Xor 0xFF = 0x5F.
        Dim Setup_Command() As Byte = {&H1, &H3, &H83, &H20, &HFF, &H5F}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            ' An 8-character reply is four bytes: start, length 1, one payload byte and the
            ' checksum. Result is therefore the single payload byte at characters 5-6.
            If Len(ReaderAnswer) = 8 Then
                Result = Mid$(ReaderAnswer, 5, 2)
            Else
                Result = "--"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_Downlink_CRC_HDXplus(ByRef Result, ByRef Resultstring)
        If Len(Result) = 2 Then
            Resultstring = "Downlink CRC HDX+:       " & vbTab
            ' Only "00" is shown as Off, and any other two-character value is shown as On.
            If Mid$(Result, 1, 2) = "00" Then
                Resultstring = "Downlink CRC HDX+:       " & vbTab & "Off"
            Else
                Resultstring = "Downlink CRC HDX+:       " & vbTab & "On"
            End If
        Else
            Resultstring = "Length Error"
        End If
    End Sub

    Public Sub Get_Uplink_CRC_HDXplus(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x21, with checksum 0x03 Xor 0x83 Xor 0x21 Xor 0xFF = 0x5E.
        Dim Setup_Command() As Byte = {&H1, &H3, &H83, &H21, &HFF, &H5E}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 8 Then
                Result = Mid$(ReaderAnswer, 5, 2)
            Else
                Result = "--"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_Uplink_CRC_HDXplus(ByRef Result, ByRef Resultstring)
        If Len(Result) = 2 Then
            Resultstring = "Uplink CRC HDX+:         " & vbTab
            If Mid$(Result, 1, 2) = "00" Then
                Resultstring &= "Off"
            Else
                Resultstring &= "On"
            End If
        Else
            Resultstring = "Length Error"
        End If
    End Sub


    Public Sub Get_Check_MPT_DataBCC_ECM(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x24, with checksum 0x03 Xor 0x83 Xor 0x24 Xor 0xFF = 0x5B.
        Dim Setup_Command() As Byte = {&H1, &H3, &H83, &H24, &HFF, &H5B}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 8 Then
                Result = Mid$(ReaderAnswer, 5, 2)
            Else
                Result = "--"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_Check_MPT_DataBCC_ECM(ByRef Result, ByRef Resultstring)
        If Len(Result) = 2 Then
            Resultstring = "Check MPT Data BCC:      " & vbTab
            If Mid$(Result, 1, 2) = "00" Then
                Resultstring &= "Off"
            Else
                Resultstring &= "On"
            End If
        Else
            Resultstring = "Length Error"
        End If
    End Sub

    Public Sub Get_Check_RW_DataCRC_ECM(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x23, with checksum 0x03 Xor 0x83 Xor 0x23 Xor 0xFF = 0x5C.
        Dim Setup_Command() As Byte = {&H1, &H3, &H83, &H23, &HFF, &H5C}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 8 Then
                Result = Mid$(ReaderAnswer, 5, 2)
            Else
                Result = "--"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_Check_RW_DataCRC_ECM(ByRef Result, ByRef Resultstring)
        If Len(Result) = 2 Then
            Resultstring = "Check RW Data CRC:      " & vbTab
            If Mid$(Result, 1, 2) = "00" Then
                Resultstring &= "Off"
            Else
                Resultstring &= "On"
            End If
        Else
            Resultstring = "Length Error"
        End If
    End Sub

    Public Sub Get_BLC_Auto_SOF_Pattern(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x25, with checksum 0x03 Xor 0x83 Xor 0x25 Xor 0xFF = 0x5A.
        Dim Setup_Command() As Byte = {&H1, &H3, &H83, &H25, &HFF, &H5A}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 8 Then
                Result = Mid$(ReaderAnswer, 5, 2)
            Else
                Result = "--"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_BLC_Auto_SOF_Pattern(ByRef Result, ByRef Resultstring)
        If Len(Result) = 2 Then
            Resultstring = "BLC (Auto) SOF Pattern: " & vbTab
            ' The label shows the payload value as two binary digits after an S, so "02" gives S10
            ' and "03" gives S11. Any other value, the "--" dashes included, gives "--". The match
            ' is on the whole Result, which the length check has already limited to two
            ' characters.
            Select Case Result
                Case "00"
                    Resultstring &= "S00"
                Case "01"
                    Resultstring &= "S01"
                Case "02"
                    Resultstring &= "S10"
                Case "03"
                    Resultstring &= "S11"
                Case Else
                    Resultstring &= "--"
            End Select
        Else
            Resultstring = "Length Error"
        End If
    End Sub

    Public Sub Get_Serial_Port_Speed(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x40, with checksum 0x03 Xor 0x83 Xor 0x40 Xor 0xFF = 0x3F.
        Dim Setup_Command() As Byte = {&H1, &H3, &H83, &H40, &HFF, &H3F}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 8 Then
                Result = Mid$(ReaderAnswer, 5, 2)
            Else
                Result = "--"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_Serial_Port_Speed(ByRef Result, ByRef Resultstring)
        If Len(Result) = 2 Then
            Resultstring = "Serial Port Speed:       " & vbTab
            ' Codes "00" and "01" both map to 9600 baud, and so does every code not listed. The
            ' text alone therefore cannot tell an unknown code from a real 9600 setting.
            Select Case Mid$(Result, 1, 2)
                Case "00"
                    Resultstring &= "9600 baud"
                Case "01"
                    Resultstring &= "9600 baud"
                Case "02"
                    Resultstring &= "14400 baud"
                Case "03"
                    Resultstring &= "19200 baud"
                Case "04"
                    Resultstring &= "38400 baud"
                Case "05"
                    Resultstring &= "57600 baud"
                Case "06"
                    Resultstring &= "115200 baud"
                Case Else
                    Resultstring &= "9600 baud"
            End Select
        Else
            Resultstring = "Length Error"
            ' On a length mismatch this routine also overwrites the caller's Result with "COM
            ' Error", because Result is passed ByRef. Several formatters below do the same.
            Result = "COM Error"
        End If
    End Sub

    Public Sub Get_OKT_Signal_Timing(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x45, with checksum 0x03 Xor 0x83 Xor 0x45 Xor 0xFF = 0x3A.
        Dim Setup_Command() As Byte = {&H1, &H3, &H83, &H45, &HFF, &H3A}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 8 Then
                Result = Mid$(ReaderAnswer, 5, 2)
            Else
                Result = "--"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_OKT_Signal_Timing(ByRef Result, ByRef Resultstring)
        If Len(Result) = 2 Then
            Resultstring = "Duration of OKT Signal:  " & vbTab
            ' The single payload byte is read as hex and shown in milliseconds, so "32" becomes
            ' "50ms ". The value can range from 0 to 255.
            Resultstring += CLng("&h" & Mid$(Result, 1, 2)) & "ms "
        Else
            Resultstring = "Length Error"
        End If
    End Sub

    Public Sub Get_STAT_Signal_Mode(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x46, with checksum 0x03 Xor 0x83 Xor 0x46 Xor 0xFF = 0x39.
        Dim Setup_Command() As Byte = {&H1, &H3, &H83, &H46, &HFF, &H39}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 8 Then
                Result = Mid$(ReaderAnswer, 5, 2)
            Else
                Result = "--"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_STAT_Signal_Mode(ByRef Result, ByRef Resultstring)
        If Len(Result) = 2 Then
            Resultstring = "STAT Signal Mode:        " & vbTab
            ' Three codes have text, and anything else, "--" included, reads "unknown".
            Select Case Mid$(Result, 1, 2)
                Case "00"
                    Resultstring &= "downlink data"
                Case "01"
                    Resultstring &= "end of downlink"
                Case "02"
                    Resultstring &= "uplink data"
                Case Else
                    Resultstring &= "unknown"
            End Select
        Else
            Resultstring = "Length Error"
            Result = "COM Error"
        End If
    End Sub

    Public Sub Get_Status_SIG_IN0(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' This request is only five bytes: length 2 covers 0x83 and parameter 0x47 without the
        ' 0xFF that the neighbouring reads send. The checksum is 0x02 Xor 0x83 Xor 0x47 = 0xC6,
        ' and the reply is still expected to be 8 characters.
        Dim Setup_Command() As Byte = {&H1, &H2, &H83, &H47, &HC6}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 8 Then
                Result = Mid$(ReaderAnswer, 5, 2)
            Else
                Result = "--"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_Status_SIG_IN0(ByRef Result, ByRef Resultstring)
        If Len(Result) = 2 Then
            Resultstring = "Status SIG_IN_0:         " & vbTab
            ' Only "00" reads Low, and every other value reads High.
            If Mid$(Result, 1, 2) = "00" Then
                Resultstring &= "Low"
            Else
                Resultstring &= "High"
            End If
        Else
            Resultstring = "Length Error"
            Result = "COM Error"
        End If
    End Sub
    Public Sub Get_Status_SIG_IN1(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x48 in the short five-byte form, with checksum 0x02 Xor 0x83 Xor 0x48 = 0xC9.
        Dim Setup_Command() As Byte = {&H1, &H2, &H83, &H48, &HC9}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 8 Then
                Result = Mid$(ReaderAnswer, 5, 2)
            Else
                Result = "--"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_Status_SIG_IN1(ByRef Result, ByRef Resultstring)
        If Len(Result) = 2 Then
            Resultstring = "Status SIG_IN_1:         " & vbTab
            If Mid$(Result, 1, 2) = "00" Then
                Resultstring &= "Low"
            Else
                Resultstring &= "High"
            End If
        Else
            Resultstring = "Length Error"
            Result = "COM Error"
        End If
    End Sub
    Public Sub Get_Status_SIG_OUT0(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x49 in the six-byte form, with checksum 0x03 Xor 0x83 Xor 0x49 Xor 0xFF =
        ' 0x36.
        Dim Setup_Command() As Byte = {&H1, &H3, &H83, &H49, &HFF, &H36}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 8 Then
                Result = Mid$(ReaderAnswer, 5, 2)
            Else
                Result = "--"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_Status_SIG_OUT0(ByRef Result, ByRef Resultstring)
        If Len(Result) = 2 Then
            Resultstring = "Status SIG_OUT_0:        " & vbTab
            If Mid$(Result, 1, 2) = "00" Then
                Resultstring &= "Low"
            Else
                Resultstring &= "High"
            End If
        Else
            Resultstring = "Length Error"
            Result = "COM Error"
        End If
    End Sub
    Public Sub Get_Status_SIG_OUT1(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x4A, with checksum 0x03 Xor 0x83 Xor 0x4A Xor 0xFF = 0x35.
        Dim Setup_Command() As Byte = {&H1, &H3, &H83, &H4A, &HFF, &H35}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 8 Then
                Result = Mid$(ReaderAnswer, 5, 2)
            Else
                Result = "--"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_Status_SIG_OUT1(ByRef Result, ByRef Resultstring)
        If Len(Result) = 2 Then
            Resultstring = "Status SIG_OUT_1:        " & vbTab
            If Mid$(Result, 1, 2) = "00" Then
                Resultstring &= "Low"
            Else
                Resultstring &= "High"
            End If
        Else
            Resultstring = "Length Error"
            Result = "COM Error"
        End If
    End Sub
    Public Sub Get_BSP_send_LowBitFreq(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x4B, with checksum 0x03 Xor 0x83 Xor 0x4B Xor 0xFF = 0x34.
        Dim Setup_Command() As Byte = {&H1, &H3, &H83, &H4B, &HFF, &H34}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 8 Then
                Result = Mid$(ReaderAnswer, 5, 2)
            Else
                Result = "--"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_BSP_send_LowBitFreq(ByRef Result, ByRef Resultstring)
        If Len(Result) = 2 Then
            Resultstring = "BSP send Low Bit Freq:   " & vbTab
            ' Unlike the other on/off formatters, this one echoes the "--" dashes from a
            ' wrong-length reply as they are, instead of showing them as On.
            If Mid$(Result, 1, 2) = "00" Then
                Resultstring &= "Off"
            ElseIf Result = "--" Then
                Resultstring &= Result
            Else
                Resultstring &= "On"
            End If
        Else
            Resultstring = "Length Error"
            Result = "COM Error"
        End If
    End Sub

    Public Sub Get_Demodulation_Threshold(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x4C, with checksum 0x03 Xor 0x83 Xor 0x4C Xor 0xFF = 0x33.
        Dim Setup_Command() As Byte = {&H1, &H3, &H83, &H4C, &HFF, &H33}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 8 Then
                Result = Mid$(ReaderAnswer, 5, 2)
            Else
                Result = "--"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_Demodulation_Threshold(ByRef Result, ByRef Resultstring)
        If Len(Result) = 2 Then
            Resultstring = "Demod. Threshold Mode:   " & vbTab
            ' "00" means automatic threshold, and any other value is shown as Fix.
            If Mid$(Result, 1, 2) = "00" Then
                Resultstring &= "Automatic"
            Else
                Resultstring &= "Fix"
            End If
        Else
            Resultstring = "Length Error"
            Result = "COM Error"
        End If
    End Sub
    Public Sub Get_External_RFM(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0x4D, with checksum 0x03 Xor 0x83 Xor 0x4D Xor 0xFF = 0x32.
        Dim Setup_Command() As Byte = {&H1, &H3, &H83, &H4D, &HFF, &H32}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            If Len(ReaderAnswer) = 8 Then
                Result = Mid$(ReaderAnswer, 5, 2)
            Else
                Result = "--"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_External_RFM(ByRef Result, ByRef Resultstring)
        If Len(Result) = 2 Then
            Resultstring = "External Power RFM:      " & vbTab
            ' "00" reads as RFM not used, and any other value as RFM used.
            If Mid$(Result, 1, 2) = "00" Then
                Resultstring &= "RFM not used"
            Else
                Resultstring &= "RFM used"
            End If
        Else
            Resultstring = "Length Error"
            Result = "COM Error"
        End If
    End Sub

#End Region

#Region " Reader Status 0xF0 & 0xF1 "
    Public Sub Get_Build_DateTime(ByRef Result As Object)
        Dim ReaderAnswer As String = ""
        ' Parameter 0xF0 in the short five-byte form, with checksum 0x02 Xor 0x83 Xor 0xF0 = 0x71.
        Dim Setup_Command() As Byte = {&H1, &H2, &H83, &HF0, &H71}

        If Send_Receive_Setup_Command(Setup_Command, ReaderAnswer) = False Then
            ' A 50-character reply is 25 bytes, so characters 5 to 48 are 22 payload bytes and
            ' Result is 44 characters long.
            If Len(ReaderAnswer) = 50 Then
                Result = Mid(ReaderAnswer, 5, 44)
            Else
                ' This fallback is only two characters long, so GenStr_Build_DateTime answers it
                ' with "Length Error".
                Result = "--"
            End If
        Else
            Result = "COM Error"
        End If
    End Sub

    Public Sub GenStr_Build_DateTime(ByRef Result, ByRef Resultstring)
        If Len(Result) = 44 Then
            Resultstring = "FW Build Date & Time:    " & vbTab
            ' Walks the 44 characters two at a time (i = 1, 3, …, 43). Each hex pair becomes a
            ' byte value and then one character through Chr, so the 22 payload bytes appear as
            ' text.
            For i As Integer = 1 To 44 Step 2
                Resultstring &= Chr(CByte("&h" & Mid(Result, i, 2)))
            Next
        Else
            Resultstring = "Length Error"
            Result = "COM Error"
        End If
    End Sub
#End Region

#Region "Base Function for reading Reader Status"
    ''' <summary>
    ''' Sends one request frame and returns True on any failure and False on success. ResultString
    ''' holds either an error text or the full reply as uppercase hex, two characters per byte,
    ''' including the start, length and checksum bytes.
    ''' </summary>
    Public Function Send_Receive_Setup_Command(ByVal Setup_Command() As Byte, ByRef ResultString As String) As Boolean
        Dim Receive_Buffer_String As String = ""
        ' Declaring Receive_Buffer(100) gives indices 0 to 100, which is 101 bytes.
        Dim Receive_Buffer(100) As Byte

        ' The request length passed is the length byte plus three, for the start, length and
        ' checksum bytes. That is 0x02 + 3 = 5 for the five-byte frames and 0x03 + 3 = 6 for the
        ' six-byte ones.
        If Not My.Forms.Cylator.SerialUtil.Send_Receive_Bin_COM(Setup_Command, Setup_Command(1) + 3, 100, Receive_Buffer) Then
            ResultString = "Communication error"
            Return (True)
        End If

        ' A reply that does not begin with 0x01 is rejected before any checksum is computed.
        If Receive_Buffer(0) = &H1 Then
            Receive_Buffer_String = ""
            ' Converts the received length byte plus three bytes, so a length of 1 yields four
            ' bytes and an 8-character string. Each byte becomes two uppercase hex digits, which
            ' keeps the callers' fixed Mid$ positions valid.
            For i As Integer = 0 To Receive_Buffer(1) + 2
                Receive_Buffer_String &= Convert.ToString(Receive_Buffer(i), 16).PadLeft(2, "0"c).ToUpper
            Next
            ' The checksum is checked on the hex text, so the string that is validated is the same
            ' string the callers slice.
            If CheckBCC(Receive_Buffer_String) = False Then
                ResultString = "Response Checksum Error"
                Return (True)
            Else
                ResultString = Receive_Buffer_String
                Return (False)
            End If
        Else
            ResultString = "Startbyte (0x01) not detected"
            Return (True)
        End If
    End Function

    ''' <summary>
    ''' Recomputes the checksum from the hex text and compares it with the final hex pair, returning
    ''' True when they match.
    ''' </summary>
    Private Function CheckBCC(ByVal StringToCheck As String) As Boolean
        Dim BCC As Integer = &H0
        ' Starts at character 3 to skip the start byte and stops at Len - 2 to leave out the
        ' received checksum pair. For "0102830081" it XORs 02, 83 and 00 and gets 0x81.
        For n As Integer = 3 To Len(StringToCheck) - 2 Step 2
            BCC = BCC Xor HexToByte(Mid(StringToCheck, n, 2))
        Next
        ' Characters 3-4 of DecToHex's output are compared with the last two characters of the
        ' reply. The check therefore relies on DecToHex putting the checksum's two hex digits at
        ' those positions.
        If Mid(DecToHex(BCC), 3, 2) <> Mid(StringToCheck, Len(StringToCheck) - 1, 2) Then
            Return (False)
        Else
            Return (True)
        End If
    End Function

#End Region

End Module
