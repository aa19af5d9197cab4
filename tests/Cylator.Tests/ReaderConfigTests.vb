Imports System.Xml
Imports RS = Cylator.Reader_Status

Public Class ReaderConfigTests

    ' The 27 lines of Reader Configuration > Get, worked out from the stand-in's register table
    ' (firmware 02 07, protocol 01 02, hardware 02 01, serial 2012 0000 0ABC 0DEF, baud code 00, OKT
    ' 32h ms, PWM R/W 180/320/320/180 µs, PPM 150/250/250/150, BLC auto 500 250 130 120 130 250 400
    ' 300, bursts 0032h/0014h ms, CRC/BCC switches 01, the rest 00) and the values Setup writes.

    ''' <summary>Writes the SOF pattern 02 and, so that no two fields share a value, the PWM and BLC HDX+ timings.</summary>
    Private Shared Sub Setup()
        ' Each array is one Setup write payload, which the frame builder wraps. The lengths 2, 9
        ' and 17 give length bytes 03, 0A and 12.
        For Each w In {({&H25, 2}), ({&H4, 0, 190, 1, 54, 1, 34, 0, 210}), ({&H0A, 1, 254, 1, 4, 0, 140, 0, 110, 0, 120, 0, 240, 1, 154, 1, 34})}
            ' The frame is start byte 01, then the payload length plus one, then command 83, then
            ' the payload.
            Dim frame = {1, w.Length + 1, &H83}.Concat(w).Select(Function(b) CByte(b)).ToList()
            ' Skip(1) keeps the start byte out of the XOR. For the first payload, 03 Xor 83 Xor 25
            ' Xor 02 gives A7, so the frame is 0103832502A7.
            frame.Add(frame.Skip(1).Aggregate(Function(a, b) a Xor b))
            Dim reply As String = ""
            ' Every write must return False and the reply 01010100, or Setup stops the test before
            ' any tab is read.
            Assert.False(RS.Send_Receive_Setup_Command(frame.ToArray(), reply))
            Assert.Equal("01010100", reply)
        Next
    End Sub

    ''' <summary>
    ''' The labels are padded to 25 characters, and a tab separates each label from its value.
    ''' </summary>
    Private Shared ReadOnly T As String = vbTab
    ''' <summary>
    ''' Continuation lines of the two BLC timings start after a line break, 25 spaces and a tab, so
    ''' their values line up with the value column above.
    ''' </summary>
    Private Shared ReadOnly Indent As String = vbCrLf & Space(25) & T
    ''' <summary>
    ''' The empty entries in the Join become blank lines between groups. The final "" leaves the
    ''' text ending in a line break.
    ''' </summary>
    Private Shared ReadOnly GetText As String = String.Join(vbCrLf, {
        "Firmware Version:        " & T & "V2.07",
        "Protocol Version:        " & T & "V1.2",
        "Hardware_Type:           " & T & "V2.1",
        "FW Build Date & Time:    " & T & "Feb 03 2012 - 14:27:09", "",
        "Serial Number:           " & T & "2012 - 0000 - 0ABC - 0DEF", "",
        "Serial Port Speed:       " & T & "9600 baud", "",
        "Duration of OKT Signal:  " & T & "50ms ", "",
        "STAT Signal Mode:        " & T & "downlink data", "",
        "PWM (Automotive) Timing: " & T & "toffL: 190µs; tonL: 310µs; toffH: 290µs; tonH: 210µs",
        "PWM RW MPT Timing:       " & T & "toffL: 180µs; tonL: 320µs; toffH: 320µs; tonH: 180µs",
        "PPM Timing:              " & T & "toffL: 150µs; tonL: 250µs; toffH: 250µs; tonH: 150µs",
        "BLC (HDX+) Timing:       " & T & "SOFoff: 510µs; SOFon: 260µs; toffL: 140µs; tonL: 110µs; " & Indent & "toffH: 120µs; tonH: 240µs; EOFoff: 410µs; EOFon: 290µs",
        "BLC (Automotive) Timing: " & T & "SOFoff: 500µs; SOFon: 250µs; toffL: 130µs; tonL: 120µs; " & Indent & "toffH: 130µs; tonH: 250µs; EOFoff: 400µs; EOFon: 300µs", "",
        "Duration Power Burst 1:  " & T & "50ms ",
        "Duration Power Burst 2:  " & T & "20ms ", "",
        "Downlink CRC HDX+:       " & T & "On",
        "Uplink CRC HDX+:         " & T & "On", "",
        "Check RW Data CRC:      " & T & "On",
        "Check MPT Data BCC:      " & T & "On", "",
        "BLC (Auto) SOF Pattern: " & T & "S10", "",
        "Status SIG_IN_0:         " & T & "Low",
        "Status SIG_IN_1:         " & T & "Low", "",
        "Status SIG_OUT_0:        " & T & "Low",
        "Status SIG_OUT_1:        " & T & "Low", "",
        "BSP send Low Bit Freq:   " & T & "Off", "",
        "Demod. Threshold Mode:   " & T & "Automatic", "",
        "External Power RFM:      " & T & "RFM not used", ""})

    <Fact>
    Public Sub GetListsAll27ValuesFormattedFromTheReader()
        Job(Sub(f)
                ' Setup runs first so that the PWM and BLC HDX+ lines show the written values
                ' instead of the defaults.
                Setup()
                f.TabControl_Main.SelectedTab = f.TabPage_Reader_Status
                ' The box is cleared so that only this Get's output is compared.
                f.TB_Reader_Config.Clear()
                f.Button_Get_Reader_Status.PerformClick()
                Assert.Equal(GetText, f.TB_Reader_Config.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveToXmlThenDisplayShowsTheReadersValuesAgain()
        ' A GUID in the name keeps runs apart. The Finally deletes the file even when an assertion
        ' fails.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "mrd2-" & Guid.NewGuid().ToString("N") & ".xml")
        Try
            Job(Sub(f)
                    Setup()
                    f.TabControl_Main.SelectedTab = f.TabPage_Reader_Status
                    ' Answered supplies the path to the save dialog. An empty result means no
                    ' message box came up.
                    Assert.Empty(Answered(Sub() f.Button_Write_Reader_Status_to_XML.PerformClick(), f.SaveFileDialog1, path))
                    Dim doc As New XmlDocument
                    doc.Load(path)
                    ' The XPath takes every element under MRD2_Status that has no child elements,
                    ' in document order. This gives one value per leaf as raw hex.
                    Dim values = doc.SelectNodes("/MRD2_Status//*[not(*)]").Cast(Of XmlNode).Select(Function(n) n.InnerText)
                    ' The timings are stored as four hex digits each. For example 00BE is 190, the
                    ' PWM Automotive toffL shown in GetText.
                    Assert.Equal("0207,0102,0201,4665622030332032303132202D2031343A32373A3039,201200000ABC0DEF,00,32,00," &
                                 "00BE,0136,0122,00D2,00B4,0140,0140,00B4,0096,00FA,00FA,0096," &
                                 "01FE,0104,008C,006E,0078,00F0,019A,0122,01F4,00FA,0082,0078,0082,00FA,0190,012C," &
                                 "0032,0014,01,01,01,01,00,00,00,00,00,00", String.Join(",", values))

                    Assert.Empty(Answered(Sub() f.Button_Read_Reader_Status_from_XML.PerformClick(), f.OpenFileDialog1, path))
                    ' The file leaves out the SOF pattern and the BSP low bit frequency; Display leaves out the OKT time.
                    Dim shown = GetText
                    ' Each of these three lines is followed by a blank line in GetText. That is
                    ' what the removal below relies on.
                    For Each name In {"Duration of OKT Signal:", "BLC (Auto) SOF Pattern:", "BSP send Low Bit Freq:"}
                        Dim at = shown.IndexOf(name)
                        ' The removal runs from the label to the end of the next blank line. The
                        ' +4 takes both CRLFs, so the following label starts where the removed one
                        ' did. If no blank line followed, IndexOf would give -1 and Remove would
                        ' throw.
                        shown = shown.Remove(at, shown.IndexOf(vbCrLf & vbCrLf, at) + 4 - at)
                    Next
                    Assert.Equal(shown, f.TB_Reader_Config.Text)

                    ' A file without one of the elements shows a length error in its place.
                    doc.DocumentElement.RemoveChild(doc.SelectSingleNode("/MRD2_Status/Hardware_Type"))
                    doc.Save(path)
                    Assert.Empty(Answered(Sub() f.Button_Read_Reader_Status_from_XML.PerformClick(), f.OpenFileDialog1, path))
                    ' The whole Hardware_Type line, label included, is expected to become "Length
                    ' Error".
                    Assert.Equal(shown.Replace("Hardware_Type:           " & T & "V2.1", "Length Error"), f.TB_Reader_Config.Text)
                End Sub)
        Finally
            IO.File.Delete(path)
        End Try
    End Sub

    ''' <summary>
    ''' The ByRef Object parameters match the GenStr_ formatters. They let a formatter write its
    ''' text and also rewrite the value it was given, as the serial port speed test at the end
    ''' shows.
    ''' </summary>
    Private Delegate Sub GenStr(ByRef value As Object, ByRef text As Object)

    ''' <summary>What a GenStr_ formatter shows for a crafted value, label left out.</summary>
    Private Shared Function Shown(ByVal gen As GenStr, ByVal value As String) As String
        Dim text As Object = Nothing
        gen(value, text)
        ' The label is cut at the first tab. When the text has no tab, InStr returns 0 and Mid
        ' returns the whole text, as with a bare "Length Error".
        Return Mid(text, InStr(text, vbTab) + 1)
    End Function

    <Fact>
    Public Sub StatusFormattersCheckLengthsAndDecodeValues()
        ' Version numbers: hex bytes shown decimal, only the firmware minor padded to two digits.
        Assert.Equal("V12.05", Shown(AddressOf RS.GenStr_Firmware_Version, "0C05"))
        Assert.Equal("V1.5", Shown(AddressOf RS.GenStr_Protocol_Version, "0105"))
        Assert.Equal("V16.0", Shown(AddressOf RS.GenStr_HW_Type, "1000"))
        ' 16-bit durations and byte-wide ones, decimal.
        Assert.Equal("toffL: 1µs; tonL: 4096µs; toffH: 65535µs; tonH: 0µs", Shown(AddressOf RS.GenStr_PPM_Timing, "00011000FFFF0000"))
        ' 03E8 is 1000, read as a 16-bit duration.
        Assert.Equal("1000ms ", Shown(AddressOf RS.GenStr_Duration_Powerburst2, "03E8"))
        ' FA is 250, read as a single byte.
        Assert.Equal("250ms ", Shown(AddressOf RS.GenStr_OKT_Signal_Timing, "FA"))
        ' Code tables.
        Assert.Equal("115200 baud", Shown(AddressOf RS.GenStr_Serial_Port_Speed, "06"))
        Assert.Equal("9600 baud", Shown(AddressOf RS.GenStr_Serial_Port_Speed, "07"))
        Assert.Equal("S11", Shown(AddressOf RS.GenStr_BLC_Auto_SOF_Pattern, "03"))
        ' 04 lies outside the SOF pattern codes and shows "--".
        Assert.Equal("--", Shown(AddressOf RS.GenStr_BLC_Auto_SOF_Pattern, "04"))
        Assert.Equal("uplink data", Shown(AddressOf RS.GenStr_STAT_Signal_Mode, "02"))
        Assert.Equal("unknown", Shown(AddressOf RS.GenStr_STAT_Signal_Mode, "03"))
        Assert.Equal("--", Shown(AddressOf RS.GenStr_BSP_send_LowBitFreq, "--"))
        Assert.Equal("Off", Shown(AddressOf RS.GenStr_Uplink_CRC_HDXplus, "00"))
        Assert.Equal("High", Shown(AddressOf RS.GenStr_Status_SIG_OUT1, "80"))
        ' A value of another length is a length error; the one-byte formatters also turn it into "COM Error".
        Assert.Equal("Length Error", Shown(AddressOf RS.GenStr_Firmware_Version, "207"))
        ' Fifteen digits are one short of the 16 that the serial number needs.
        Assert.Equal("Length Error", Shown(AddressOf RS.GenStr_Serialnumber, "201200000ABC0DE"))
        ' Twenty-eight digits are four short of the eight 4-digit timings that the BLC formatter
        ' decodes.
        Assert.Equal("Length Error", Shown(AddressOf RS.GenStr_BLC_HDXplus_Timing, StrDup(28, "0")))
        Assert.Equal("Length Error", Shown(AddressOf RS.GenStr_Build_DateTime, "--"))
        ' value is declared as Object so that the formatter's rewrite to "COM Error" can be seen
        ' here.
        Dim value As Object = "6", text As Object = Nothing
        RS.GenStr_Serial_Port_Speed(value, text)
        Assert.Equal({"Length Error", "COM Error"}, {text, value})
    End Sub

End Class
