' Saves the connected reader's status to an XML file, shows a saved status file in a text box, and
' runs hex command scripts over the serial link. The save handler first checks that the reader
' answers a firmware query. It then reads each setting through a Reader_Status getter and writes
' one element per setting under an MRD2_Status root, splitting timing strings into 4-character
' child elements. The load handler reads the same element paths back, formats each through the
' matching Reader_Status GenStr routine and appends the result to TB_Reader_Config. The script
' handler feeds TB_Script_In line by line to Script_Line_Execute, sharing the Script_Active_Line
' and Script_Active fields with it.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.ControlChars
Imports System.Threading
Imports System.IO
Imports System.IO.Ports
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml

Partial Public Class Cylator
    Inherits System.Windows.Forms.Form

#Region " Reader Status Configuration"

    ''' <summary>
    ''' Writes each setting the getters return to a user-chosen XML file. Nothing is written when
    ''' the first query returns "COM Error" or the dialog is cancelled. The one ReaderStatus string
    ''' is overwritten by each getter before its element is written, so each element holds only the
    ''' reply of the getter just above it.
    ''' </summary>
    Private Sub Button_Write_Reader_Status_to_File_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Write_Reader_Status_to_XML.Click

        Dim ReaderStatus As String = ""

        Dim xmlsettings As New XmlWriterSettings
        xmlsettings.Indent = True


        Dim xmlWriter As XmlWriter

        ' This reply serves only as the check below; the firmware version is queried again when
        ' the file is written.
        Reader_Status.Get_Firmware_Version(ReaderStatus)
        If ReaderStatus = "COM Error" Then
            MessageBox.Show("Write Reader Config File Failed!")
            Exit Sub
        End If

        'get all current Reader Configurations
        Call Display_Reader_Status()

        With SaveFileDialog1
            .RestoreDirectory = True
            .AddExtension = True
            .Filter = "MRD2 Reader Config (*.xml)|*.xml|Alle Dateien (*.*)|*.*"
            .FilterIndex = 1
            .InitialDirectory = "C:\"
            .Title = "Save MRD2 Reader Configuration"
            ' Cancelling leaves no file, and none of the reader queries below are sent.
            If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
        End With

        ' You MUST dispose of this object or your file will be locked
        xmlWriter = XmlWriter.Create(SaveFileDialog1.FileName, xmlsettings)
        ' Using disposes the writer at End Using, which flushes the indented XML and closes the
        ' file, also when a getter throws.
        Using xmlWriter

            ' write header
            xmlWriter.WriteStartDocument()

            ' Every element goes under the single MRD2_Status root. The load handler looks
            ' elements up by these same paths, so renaming one here means renaming it there too.
            xmlWriter.WriteStartElement("MRD2_Status")

            Call Reader_Status.Get_Firmware_Version(ReaderStatus)
            xmlWriter.WriteElementString("Firmware_Version", ReaderStatus)

            Call Reader_Status.Get_Protocol_Version(ReaderStatus)
            xmlWriter.WriteElementString("Protocol_Version", ReaderStatus)

            Call Reader_Status.Get_HW_Type(ReaderStatus)
            xmlWriter.WriteElementString("Hardware_Type", ReaderStatus)

            Call Reader_Status.Get_Build_DateTime(ReaderStatus)
            xmlWriter.WriteElementString("Build_Date_Time", ReaderStatus)

            Call Reader_Status.Get_Serialnumber(ReaderStatus)
            xmlWriter.WriteElementString("Serial_Number", ReaderStatus)

            Call Reader_Status.Get_Serial_Port_Speed(ReaderStatus)
            xmlWriter.WriteElementString("Serial_Port_Speed", ReaderStatus)

            Call Reader_Status.Get_OKT_Signal_Timing(ReaderStatus)
            ' OKT_Pin_Timing is saved here, but the load handler reads no element of that name.
            xmlWriter.WriteElementString("OKT_Pin_Timing", ReaderStatus)

            Call Reader_Status.Get_STAT_Signal_Mode(ReaderStatus)
            xmlWriter.WriteElementString("STAT_Pin_Mode", ReaderStatus)

            Call Reader_Status.Get_PWM_Timing(ReaderStatus)
            xmlWriter.WriteStartElement("PWM_Timing")
            ' The PWM reply is cut into four fixed 4-character fields by position. For
            ' "0010002000300040" this gives toffLow "0010", tonLow "0020", toffHigh "0030" and
            ' tonHigh "0040". Mid returns an empty string for a start past the end, so a shorter
            ' reply gives empty trailing elements rather than an error.
            xmlWriter.WriteElementString("toffLow", Mid(ReaderStatus, 1, 4))
            xmlWriter.WriteElementString("tonLow", Mid(ReaderStatus, 5, 4))
            xmlWriter.WriteElementString("toffHigh", Mid(ReaderStatus, 9, 4))
            xmlWriter.WriteElementString("tonHigh", Mid(ReaderStatus, 13, 4))
            xmlWriter.WriteEndElement()

            Call Reader_Status.Get_PWM_RW_Timing(ReaderStatus)
            xmlWriter.WriteStartElement("PWM_RW_Timing")
            xmlWriter.WriteElementString("toffLow", Mid(ReaderStatus, 1, 4))
            xmlWriter.WriteElementString("tonLow", Mid(ReaderStatus, 5, 4))
            xmlWriter.WriteElementString("toffHigh", Mid(ReaderStatus, 9, 4))
            xmlWriter.WriteElementString("tonHigh", Mid(ReaderStatus, 13, 4))
            xmlWriter.WriteEndElement()

            Call Reader_Status.Get_PPM_Timing(ReaderStatus)
            xmlWriter.WriteStartElement("PPM_Timing")
            xmlWriter.WriteElementString("toffLow", Mid(ReaderStatus, 1, 4))
            xmlWriter.WriteElementString("tonLow", Mid(ReaderStatus, 5, 4))
            xmlWriter.WriteElementString("toffHigh", Mid(ReaderStatus, 9, 4))
            xmlWriter.WriteElementString("tonHigh", Mid(ReaderStatus, 13, 4))
            xmlWriter.WriteEndElement()

            Call Reader_Status.Get_BLC_HDXplus_Timing(ReaderStatus)
            xmlWriter.WriteStartElement("BLC_HDXplus_Timing")
            ' BLC replies are split into eight 4-character fields, 32 characters in all, with the
            ' SOF pair first, the EOF pair last and the four bit times between them.
            xmlWriter.WriteElementString("SOFoff", Mid(ReaderStatus, 1, 4))
            xmlWriter.WriteElementString("SOFon", Mid(ReaderStatus, 5, 4))
            xmlWriter.WriteElementString("toffLow", Mid(ReaderStatus, 9, 4))
            xmlWriter.WriteElementString("tonLow", Mid(ReaderStatus, 13, 4))
            xmlWriter.WriteElementString("toffHigh", Mid(ReaderStatus, 17, 4))
            xmlWriter.WriteElementString("tonHigh", Mid(ReaderStatus, 21, 4))
            xmlWriter.WriteElementString("EOFoff", Mid(ReaderStatus, 25, 4))
            xmlWriter.WriteElementString("EOFon", Mid(ReaderStatus, 29, 4))
            xmlWriter.WriteEndElement()

            Call Reader_Status.Get_BLC_Auto_Timing(ReaderStatus)
            xmlWriter.WriteStartElement("BLC_Auto_Timing")
            xmlWriter.WriteElementString("SOFoff", Mid(ReaderStatus, 1, 4))
            xmlWriter.WriteElementString("SOFon", Mid(ReaderStatus, 5, 4))
            xmlWriter.WriteElementString("toffLow", Mid(ReaderStatus, 9, 4))
            xmlWriter.WriteElementString("tonLow", Mid(ReaderStatus, 13, 4))
            xmlWriter.WriteElementString("toffHigh", Mid(ReaderStatus, 17, 4))
            xmlWriter.WriteElementString("tonHigh", Mid(ReaderStatus, 21, 4))
            xmlWriter.WriteElementString("EOFoff", Mid(ReaderStatus, 25, 4))
            xmlWriter.WriteElementString("EOFon", Mid(ReaderStatus, 29, 4))
            xmlWriter.WriteEndElement()


            Call Reader_Status.Get_Duration_Powerburst1(ReaderStatus)
            xmlWriter.WriteElementString("Duration_Power_Burst_1", ReaderStatus)

            Call Reader_Status.Get_Duration_Powerburst2(ReaderStatus)
            xmlWriter.WriteElementString("Duration_Power_Burst_2", ReaderStatus)

            Call Reader_Status.Get_Downlink_CRC_HDXplus(ReaderStatus)
            xmlWriter.WriteElementString("Downlink_CRC_HDXplus", ReaderStatus)

            Call Reader_Status.Get_Uplink_CRC_HDXplus(ReaderStatus)
            xmlWriter.WriteElementString("Uplink_CRC_HDXplus", ReaderStatus)

            Call Reader_Status.Get_Check_RW_DataCRC_ECM(ReaderStatus)
            xmlWriter.WriteElementString("Check_RW_DataCRC", ReaderStatus)

            Call Reader_Status.Get_Check_MPT_DataBCC_ECM(ReaderStatus)
            xmlWriter.WriteElementString("Check_MPT_DataBCC", ReaderStatus)

            Call Reader_Status.Get_Status_SIG_IN0(ReaderStatus)
            xmlWriter.WriteElementString("Status_SIG_IN0", ReaderStatus)

            Call Reader_Status.Get_Status_SIG_IN1(ReaderStatus)
            xmlWriter.WriteElementString("Status_SIG_IN1", ReaderStatus)

            Call Reader_Status.Get_Status_SIG_OUT0(ReaderStatus)
            xmlWriter.WriteElementString("Status_SIG_OUT0", ReaderStatus)

            Call Reader_Status.Get_Status_SIG_OUT1(ReaderStatus)
            xmlWriter.WriteElementString("Status_SIG_OUT1", ReaderStatus)

            Call Reader_Status.Get_Demodulation_Threshold(ReaderStatus)
            xmlWriter.WriteElementString("Demodulation_Threshold", ReaderStatus)

            Call Reader_Status.Get_External_RFM(ReaderStatus)
            xmlWriter.WriteElementString("External_RFM", ReaderStatus)

            ' Closes MRD2_Status; WriteEndDocument then closes anything still open.
            xmlWriter.WriteEndElement()

            'write footer
            xmlWriter.WriteEndDocument()

        End Using

    End Sub

    ''' <summary>
    ''' Loads a saved status file and rebuilds the readable status text from it without talking to
    ''' the reader. Each element's text goes through the GenStr routine for the same setting, which
    ''' writes its formatted line into RTS.
    ''' </summary>
    Private Sub Button_Read_Reader_Status_from_XML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Read_Reader_Status_from_XML.Click

        Dim RTS As String = ""
        Dim ReaderStatus As String = ""

        ' Clearing first and letting DoEvents repaint leaves an empty box on screen while the file
        ' dialog is open.
        TB_Reader_Config.Clear()
        Application.DoEvents()


        Dim XMLd As New XmlDocument
        ' With no resolver, the document does not fetch external DTDs or entities referenced by
        ' the file.
        XMLd.XmlResolver = Nothing

        With OpenFileDialog1
            .RestoreDirectory = True
            .AddExtension = True
            .Filter = "MRD2 Reader Config (*.xml)|*.xml|Alle Dateien (*.*)|*.*"
            .FilterIndex = 1
            .InitialDirectory = "C:\"
            .Title = "Open MRD2 Reader Configuration"
            If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
        End With

        ' A file that is not well-formed XML makes Load throw, and nothing in this handler catches
        ' it.
        XMLd.Load(OpenFileDialog1.FileName)

        ' SelectSingleNode returns Nothing for a missing element, and ?. passes Nothing on, which
        ' the GenStr routines show as "Length Error".
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/Firmware_Version")?.InnerText
        Call Reader_Status.GenStr_Firmware_Version(ReaderStatus, RTS)
        ' Only the first line assigns Text, so the box starts fresh; every later line appends.
        TB_Reader_Config.Text = RTS + vbCrLf
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/Protocol_Version")?.InnerText
        Call Reader_Status.GenStr_Protocol_Version(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/Hardware_Type")?.InnerText
        Call Reader_Status.GenStr_HW_Type(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/Build_Date_Time")?.InnerText
        Call Reader_Status.GenStr_Build_DateTime(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf

        ' The extra blank lines group the output into sections.
        TB_Reader_Config.Text += vbCrLf
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/Serial_Number")?.InnerText
        Call Reader_Status.GenStr_Serialnumber(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf

        TB_Reader_Config.Text += vbCrLf
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/Serial_Port_Speed")?.InnerText
        Call Reader_Status.GenStr_Serial_Port_Speed(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf

        TB_Reader_Config.Text += vbCrLf
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/STAT_Pin_Mode")?.InnerText
        Call Reader_Status.GenStr_STAT_Signal_Mode(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf

        TB_Reader_Config.Text += vbCrLf
        ' For a grouped element, InnerText joins the child texts in order, and Load drops the
        ' indentation whitespace by default. The four 4-character fields written by the save
        ' handler therefore come back as one 16-character string, the form the getter returned.
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/PWM_Timing")?.InnerText
        Call Reader_Status.GenStr_PWM_Timing(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf

        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/PWM_RW_Timing")?.InnerText
        Call Reader_Status.GenStr_PWM_RW_Timing(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf

        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/PPM_Timing")?.InnerText
        Call Reader_Status.GenStr_PPM_Timing(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf

        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/BLC_HDXplus_Timing")?.InnerText
        Call Reader_Status.GenStr_BLC_HDXplus_Timing(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf

        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/BLC_Auto_Timing")?.InnerText
        Call Reader_Status.GenStr_BLC_Auto_Timing(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf

        TB_Reader_Config.Text += vbCrLf
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/Duration_Power_Burst_1")?.InnerText
        Call Reader_Status.GenStr_Duration_Powerburst1(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf

        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/Duration_Power_Burst_2")?.InnerText
        Call Reader_Status.GenStr_Duration_Powerburst2(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf

        TB_Reader_Config.Text += vbCrLf
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/Downlink_CRC_HDXplus")?.InnerText
        Call Reader_Status.GenStr_Downlink_CRC_HDXplus(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/Uplink_CRC_HDXplus")?.InnerText
        Call Reader_Status.GenStr_Uplink_CRC_HDXplus(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf

        TB_Reader_Config.Text += vbCrLf
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/Check_RW_DataCRC")?.InnerText
        Call Reader_Status.GenStr_Check_RW_DataCRC_ECM(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/Check_MPT_DataBCC")?.InnerText
        Call Reader_Status.GenStr_Check_MPT_DataBCC_ECM(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf

        TB_Reader_Config.Text += vbCrLf
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/Status_SIG_IN0")?.InnerText
        Call Reader_Status.GenStr_Status_SIG_IN0(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/Status_SIG_IN1")?.InnerText
        Call Reader_Status.GenStr_Status_SIG_IN1(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf

        TB_Reader_Config.Text += vbCrLf
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/Status_SIG_OUT0")?.InnerText
        Call Reader_Status.GenStr_Status_SIG_OUT0(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/Status_SIG_OUT1")?.InnerText
        Call Reader_Status.GenStr_Status_SIG_OUT1(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf

        TB_Reader_Config.Text += vbCrLf
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/Demodulation_Threshold")?.InnerText
        Call Reader_Status.GenStr_Demodulation_Threshold(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf

        TB_Reader_Config.Text += vbCrLf
        ReaderStatus = XMLd.SelectSingleNode("/MRD2_Status/External_RFM")?.InnerText
        Call Reader_Status.GenStr_External_RFM(ReaderStatus, RTS)
        TB_Reader_Config.Text += RTS + vbCrLf

    End Sub

#End Region


    ''' <summary>
    ''' Splitting on each non-digit leaves only runs of digits plus empty pieces, and joining them
    ''' with no separator concatenates the digits, so "a1b23" gives "123". An input with no digits
    ''' gives an empty string.
    ''' </summary>
    Private Function ExtractNumbers(ByVal expr As String) As String
        Return String.Join(Nothing, System.Text.RegularExpressions.Regex.Split(expr, "[^\d]"))
    End Function

#Region " Sript Execution"

    ''' <summary>
    ''' Runs every line of TB_Script_In in order on the UI thread; DoEvents after each line keeps
    ''' the window repainting through replies and delays. A syntax error ends only the current line,
    ''' so the loop goes on with the next one.
    ''' </summary>
    Private Sub Button_TabPage_Script_Execute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_TabPage_Script_Execute.Click

        textBoxLines = TB_Script_In.Lines

        For Script_Active_Line = 0 To textBoxLines.Length - 1

            ' The output is cleared only on the first pass, so an empty script leaves the old
            ' output in place.
            If Script_Active_Line = 0 Then
                TB_Script_Out.Clear()
                Application.DoEvents()
            End If

            Call Script_Line_Execute(textBoxLines(Script_Active_Line))
            Application.DoEvents()

        Next Script_Active_Line
        ' Script_Active_Line is a shared field that Script_Line_Execute uses in its error message,
        ' so it is reset once the run ends.
        Script_Active_Line = 0

    End Sub


    ''' <summary>
    ''' Handles one script line. A line starting with "&lt;" is a command tag, a line of two or more
    ''' characters is sent as hex bytes, and anything shorter only echoes its comment. Script_Active
    ''' is true for the duration of the call and is cleared on both exit paths.
    ''' </summary>
    Private Sub Script_Line_Execute(ByVal line As String)

        Dim commentpos As Integer
        Dim comment As String
        Dim Data_TX() As Byte
        ' ReDim 100 gives indices 0 to 100, so a line carries at most 101 bytes. A longer hex line
        ' overruns the array inside the Try and is reported as a syntax error.
        ReDim Data_TX(100)
        Dim Datalen_TX As Integer
        Dim Data_RX() As Byte
        ReDim Data_RX(100)
        Dim tmpstring As String = ""

        Dim Key As String

        Dim value1 As Integer
        Dim i As Integer
        Dim z As Integer

        Script_Active = True
        ' Everything from the first "//" on becomes the comment, with three spaces in front, and
        ' is echoed after the line's result. For "0102 // ping" the comment is "   // ping" and
        ' the line to send is "0102" after trimming.
        commentpos = InStr(line, "//")
        If commentpos > 0 Then
            comment = "   " + Mid(line, commentpos, Len(line) - commentpos + 1)
            line = Mid(line, 1, commentpos - 1)
        Else
            comment = ""
        End If

        line = line.Trim()


        If Mid(line, 1, 1) = "<" Then

            ' The key is the three characters after "<". Only DLY is acted on; any other tag does
            ' nothing and writes no output.
            Key = Mid(line, 2, 3)
            If Key = "DLY" Then
                ' ExtractNumbers joins every digit in the line, so "<DLY 500>" sleeps 500 ms. A
                ' digit in the key also counts: "<DLY1 200>" gives 1200. A line without a digit
                ' gives no delay.
                value1 = Val(ExtractNumbers(line))
                Thread.Sleep(value1)
                TB_Script_Out.Text += "Delay" + vbCrLf
                Application.DoEvents()
            End If

        Else
            ' An empty line or a comment-only line has fewer than two characters after trimming
            ' and takes the Else branch.
            If Len(line) >= 2 Then

                For i = 0 To Len(line) - 2 Step 2
                    Try
                        ' Each pair of hex characters becomes one byte, so "0A1B" sends 0x0A, 0x1B
                        ' with Datalen_TX = 2. The loop stops at Len - 2, so an odd trailing
                        ' character is ignored. Spaces or other non-hex characters inside the line
                        ' make the conversion fail, and then the line sends nothing.
                        Data_TX(i / 2) = CLng("&H" + Mid(line, i + 1, 2))
                        Datalen_TX = i / 2 + 1
                    Catch ex As Exception
                        ' Script_Active_Line is 0-based, so one is added to match the line number
                        ' as the user counts it.
                        MessageBox.Show("Syntax Error at line: " + CStr(Script_Active_Line + 1))
                        Script_Active = False
                        Exit Sub
                    End Try
                Next


                ' The reply is read into Data_RX; a False result is shown as "RX error" followed
                ' by the line's comment.
                If Not SerialUtil.Send_Receive_Bin_COM_Script(Data_TX, Datalen_TX, 100, Data_RX) Then

                    TB_Script_Out.Text += "RX error" + comment + vbCrLf
                    ' Moving the caret to the end and scrolling keeps the newest line in view;
                    ' each output path below repeats this.
                    TB_Script_Out.SelectionStart = Len(TB_Script_Out.Text)
                    TB_Script_Out.ScrollToCaret()
                Else
                    ' A reply is shown only if its first byte is 1. The loop prints Data_RX(1) + 3
                    ' bytes, indices 0 to Data_RX(1) + 2. With Data_RX(1) = 2, bytes 0 to 4 are
                    ' printed, which gives ten hex characters such as "0102AABBCC".
                    If Data_RX(0) = 1 Then
                        tmpstring = ""
                        For z = 0 To Data_RX(1) + 2
                            ' Each byte is padded to two upper-case hex digits so every byte takes
                            ' the same width; 10 becomes "0A".
                            tmpstring += Convert.ToString(Data_RX(z), 16).PadLeft(2, "0"c).ToUpper
                        Next z
                        TB_Script_Out.Text += tmpstring + comment + vbCrLf
                        TB_Script_Out.SelectionStart = Len(TB_Script_Out.Text)
                        TB_Script_Out.ScrollToCaret()
                        ' CheckBCC gets the hex string exactly as shown, after it has been
                        ' appended to the output.
                        Call CheckBCC(tmpstring)
                    Else
                        TB_Script_Out.Text += "Startbyte (0x01) not detected" + comment + vbCrLf
                        TB_Script_Out.SelectionStart = Len(TB_Script_Out.Text)
                        TB_Script_Out.ScrollToCaret()
                    End If
                End If


                Application.DoEvents()

            Else

                ' Lines too short to send still echo their comment, so a script can print headings
                ' into the output.
                TB_Script_Out.Text = TB_Script_Out.Text + comment + vbCrLf
                TB_Script_Out.SelectionStart = Len(TB_Script_Out.Text)
                TB_Script_Out.ScrollToCaret()

            End If

        End If

        Script_Active = False
    End Sub

    Private Sub Button_TabPage_Script_Clear_Out_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_TabPage_Script_Clear_Out.Click
        TB_Script_Out.Clear()
    End Sub

    Private Sub Button_TabPage_Script_Clear_In_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_TabPage_Script_Clear_In.Click
        TB_Script_In.Clear()
    End Sub

#End Region

    ''' <summary>
    ''' Releases the shared port of clsSerialUtil. Every exception is swallowed, so choosing the
    ''' item when the port is missing or already closed shows nothing.
    ''' </summary>
    Private Sub CloseCOMPortToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseCOMPortToolStripMenuItem.Click
        Try
            clsSerialUtil.Port.Dispose()
            clsSerialUtil.Port.Close()

        Catch ex As Exception

        End Try

    End Sub

End Class
