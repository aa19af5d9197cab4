' Configures one serial port shared by the whole program and runs request/reply exchanges over it,
' echoing all traffic into a separate display window. The user picks a port and baud rate in this
' dialog; the chosen port name is saved to the registry and restored when the dialog is built.
' Each exchange function opens the port if needed, discards stale input, writes, then polls until
' the reply is complete or a deadline passes. The ASCII exchange waits for a CRLF terminator and
' closes the port afterwards. The binary exchanges treat byte 1 of a frame as the payload length,
' so a full frame is that value plus 3 bytes, and they leave the port open. Port name and baud
' rate must be set before any exchange, and callers must pass receive arrays that are already
' large enough.
Imports System.Threading
Imports System.IO.Ports
Public Class clsSerialUtil
    ''' <summary>
    ''' Shared, so every instance and every caller drive the same SerialPort, and a setting changed
    ''' through any dialog changes it for all of them.
    ''' </summary>
    Public Shared Port As New System.IO.Ports.SerialPort
    ''' <summary>
    ''' Each dialog instance owns its own display window, created hidden, which is shown or hidden
    ''' only when OK is pressed.
    ''' </summary>
    Dim ComWindow As New clsComWindow                                           'Display window for ComPort Data

    Public Sub New()                                                            'Initialize the ComPort Display window
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ComWindow.Hide()
        ' Copies the checkbox's initial state, because CheckedChanged only fires on later changes.
        ComWindow.TopMost = CheckBox_AlwaysOnTop.Checked
        ' Restores the port saved by CB_Comport_SelectedIndexChanged.
        Dim SavedPort As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Cylator_MRD2", "Port", Nothing)
        If SavedPort IsNot Nothing Then
            ' Goes through PortName, so the restored name lands on the shared port before the user
            ' opens the list.
            PortName = SavedPort
            CB_Comport.Text = SavedPort
        End If
    End Sub

    ''' <summary>
    ''' Untyped property, so it is Object; the setter casts the value to String before storing it.
    ''' </summary>
    Property PortName()                                                         'Port.Portname auslesen und rückgeben
        Get
            Return Port.PortName
        End Get
        Set(ByVal Value)                                                        'ComPortname übernehmen
            Port.PortName = CType(Value, String)
        End Set
    End Property
    ''' <summary>
    ''' The setter assigns an Object to the Integer BaudRate through implicit conversion, so combo
    ''' text such as "9600" converts, while non-numeric text raises a conversion exception.
    ''' </summary>
    Property Baudrate()                                                         'Baudrate übernehmen
        Get
            Return Port.BaudRate
        End Get
        Set(ByVal Value)
            Port.BaudRate = Value
        End Set
    End Property

    ''' <summary>
    ''' Sends a text command and collects a CRLF-terminated reply for up to Receive_Delay + 1000 ms.
    ''' It returns True whenever the port opened and no exception occurred, even if no reply came,
    ''' in which case Receive_Buffer is "". The port is closed before returning.
    ''' </summary>
    Function Send_Receive_COM(ByVal Send_Buffer As String, ByVal Chars_expected As Integer, ByVal Receive_Delay As Single, ByRef Receive_Buffer As String) As Boolean
        Dim Data_Received As Boolean
        Dim RBuffer As String
        Dim Timer As DateTime
        Dim Port_OK As Boolean
        Dim Code_allowes As Boolean = False
        Data_Received = False
        RBuffer = ""

        ' Accepts "COM" followed by a number. Mid is 1-based, so position 4 is the first character
        ' after "COM": "COM12" gives "12" and passes, while "COMX" fails. And evaluates both
        ' sides, which is harmless here.
        If Port.PortName.StartsWith("COM") And IsNumeric(Mid(Port.PortName, 4)) Then           'Port valid?
            If Not Port.IsOpen Then                                                     'Port not open: Open Port.
                Try
                    Port.Open()                                                         'open port
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If

            If Port.IsOpen() Then                                                       'port opened:
                Port_OK = True
                Try
                    ' Drops bytes left over from earlier traffic, so the reply collected below
                    ' belongs to this command.
                    Port.DiscardInBuffer()
                Catch ex As Exception
                    MsgBox("COM port exception!")
                    Try
                        Port.Close()
                    Catch Exception As Exception
                        MsgBox("COM Port Close failed!")
                    End Try
                    Port_OK = False
                    Exit Function
                End Try
                ' Only TimeoutException is caught around the write; any other write exception
                ' propagates to the caller with the port left open.
                Port.WriteTimeout = 200

                Try
                    Port.Write(Send_Buffer)                                             'write command
                    Call WriteTXWindowASCIIData(Send_Buffer)
                Catch ex As TimeoutException
                    MsgBox("Timout during write to COM port!")
                    Try
                        Port.Close()
                    Catch Exception As Exception
                        MsgBox("COM Port Close failed!")
                    End Try
                    Port_OK = False
                    Exit Function
                End Try

                ' Code_allowes is set to False above and never changed, so the receive block
                ' always runs.
                If Code_allowes = False Then
                    'Now wait for Code
                    Timer = Now()                                                           'Statruhr starten
                    ' Deadline is the current time plus Receive_Delay plus one second, so a
                    ' Receive_Delay of 500 gives 1.5 s.
                    Timer = Timer.AddMilliseconds(Receive_Delay + 1000)                     'Grenzwert speichern
                    Do
                        'Gelesene daten addieren
                        Try
                            ' ReadExisting returns at once with whatever is buffered. The loop
                            ' therefore busy-polls until the deadline or the terminator.
                            RBuffer = RBuffer & Port.ReadExisting                           'read all from port
                        Catch ex As Exception
                            MsgBox("Exception during read from COM port!")
                            Try
                                Port.Close()
                            Catch Exception As Exception
                                MsgBox("COM Port Close failed!")
                            End Try
                            Port_OK = False
                            Exit Function
                        End Try
                        ' More than two characters are required, so a reply that is only CRLF does
                        ' not end the wait.
                        If Len(RBuffer) > 2 Then
                            If RBuffer.Substring(Len(RBuffer) - 2) = vbCrLf Then
                                Data_Received = True
                            End If
                        End If
                    Loop Until Now.Ticks > Timer.Ticks Or Data_Received = True              'nach ReceiveDelay ms oder sobald vollständiges Telegramm empfangen if zurück an aufrufende Funktion...

                    ' Cuts the first three and the last two characters: "ABC1234" & vbCrLf has
                    ' length 9, and Mid from 4 for 4 gives "1234". A 5-character reply yields "".
                    ' On a timeout without CRLF, the last two characters are still cut.
                    If Len(RBuffer) >= 5 Then
                        Receive_Buffer = Mid(RBuffer, 4, Len(RBuffer) - 5)                  'copy "good" data to receivebuffer
                        Call WriteRXWindowASCIIData(Receive_Buffer)
                    Else
                        Receive_Buffer = ""
                    End If
                End If
                Try
                    ' Closing after every exchange means the next call reopens the port through
                    ' the IsOpen check above.
                    Port.Close()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                MsgBox("Can not open COM Port!")                                 'kann COmport nicht öffnen
                Port_OK = False
            End If
        Else
            MsgBox("No valid COM Port selected!")                                    'kein gültiger Comport ausgewählt
        End If
        ' Paths that leave through Exit Function, and a port that is invalid or does not open,
        ' return False.
        Return Port_OK
    End Function

    ''' <summary>
    ''' Sends a length-prefixed binary frame and reads the reply into the caller's preallocated
    ''' Receive_Buffer, writing at a running offset. The BytesToWrite argument is recomputed from
    ''' the frame, and the frame is also shown in hex on the Debug form.
    ''' </summary>
    Function Send_Receive_Bin_COM(ByVal Send_Buffer() As Byte, ByVal BytesToWrite As Integer, ByVal Receive_Delay As Single, ByRef Receive_Buffer() As Byte) As Boolean
        Dim Length As Integer
        Dim Timer As DateTime
        Dim Count As Object
        Dim Port_OK As Boolean
        Dim Code_allowes As Boolean = False
        Dim HAL As Integer
        Dim StrTmp As String = ""
        ' Loops from 0 to Send_Buffer(1) + 2, which is Send_Buffer(1) + 3 bytes: a length byte of
        ' 4 gives 7 bytes, or 14 hex characters. Send_Buffer must therefore hold that many bytes
        ' even when only one byte is sent.
        For i As Integer = 0 To Send_Buffer(1) + 2
            StrTmp = StrTmp & Convert.ToString(Send_Buffer(i), 16).PadLeft(2, "0").ToUpper
        Next i
        My.Forms.Debug.TextBox_ReaderSim_DataFromHost.Text = StrTmp
        If Port.PortName.StartsWith("COM") And IsNumeric(Mid(Port.PortName, 4)) Then 'Port valid?
            If Not Port.IsOpen Then 'Port not open: Open Port.
                Try
                    Port.Open() 'open port
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Port_OK = True
                End Try
            End If

            If Port.IsOpen() Then 'port opened:
                Port_OK = True
                Try
                    Port.DiscardInBuffer()
                Catch ex As Exception
                    MsgBox("COM port exception!")
                    Try
                        Port.Close()
                    Catch Exception As Exception
                        MsgBox("COM Port Close failed!")
                    End Try
                    Port_OK = False
                    Exit Function
                End Try
                Port.WriteTimeout = 200
                ' An X-ON or X-OFF byte is sent alone, with no length byte or payload.
                If Send_Buffer(0) = &H11 Or Send_Buffer(0) = &H13 Then 'X-ON or X-OFFF?
                    BytesToWrite = 1
                Else
                    ' Frame size is the length byte plus 3, so Send_Buffer(1) = 5 writes 8 bytes.
                    BytesToWrite = Send_Buffer(1) + 3
                End If
                Try
                    Port.Write(Send_Buffer, 0, BytesToWrite) 'write command
                    Call WriteTXWindowBinData(Send_Buffer, BytesToWrite)
                Catch ex As TimeoutException
                    MsgBox("Timout during write to COM port!")
                    Try
                        Port.Close()
                    Catch Exception As Exception
                        MsgBox("COM Port Close failed!")
                    End Try
                    Port_OK = False
                    Exit Function
                End Try

                If Code_allowes = False Then
                    'Now wait for Code
                    Length = 0
                    Timer = Now() 'Statuhr starten
                    Timer = Timer.AddMilliseconds(Receive_Delay + 1000) 'Grenzwert speichern

                    ' Each pass appends whatever is buffered at offset Length. HAL stays 0 until a
                    ' reply starting with 1 supplies its length, so a reply with any other first
                    ' byte ends the wait once 3 bytes have arrived. For example, 01 02 AA BB CC
                    ' sets HAL to 2 and ends at Length 5.
                    Do
                        'Gelesene daten addieren
                        Count = Port.BytesToRead
                        If Port.BytesToRead > 0 Then
                            Try
                                Port.Read(Receive_Buffer, Length, CInt(Count))
                            Catch ex As Exception
                                MsgBox("Exception during read from COM port!")
                                Try
                                    Port.Close()
                                Catch Exception As Exception
                                    MsgBox("COM Port Close failed!")
                                End Try
                                Port_OK = False
                                Exit Function
                            End Try
                            ' Count is an Object, so this addition is late-bound and converts it
                            ' back to a number.
                            Length = Length + Count

                            If Receive_Buffer(0) = 1 Then
                                HAL = Receive_Buffer(1)
                            End If
                        End If
                    Loop Until Now.Ticks > Timer.Ticks Or Length >= HAL + 3 'nach ReceiveDelay ms oder sobald vollständiges Telegramm empfangen if zurück an Aufrufende Funktion...
                    ' Logs exactly the bytes received; with none, the window gets an empty string.
                    Call WriteRXWindowBinData(Receive_Buffer, Length)
                End If
                Try
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                ' Returns True after the exchange whether or not a full reply arrived, so callers
                ' must inspect Receive_Buffer. The port stays open for the next call.
                Port_OK = True
            Else
                ' When Open threw, its message was already shown and Port_OK was set to True in
                ' the catch, so this second message is skipped.
                If Not (Port_OK) Then
                    MsgBox("Can not open COM Port!")                     'kann COmport nicht öffnen
                End If
                Port_OK = False
            End If
        Else
            MsgBox("No valid COM Port selected!") 'kein gültiger Comport ausgewählt
            Port_OK = False
        End If
        Return Port_OK
    End Function

    ''' <summary>
    ''' Same exchange as Send_Receive_Bin_COM, except that exactly BytesToWrite bytes from the
    ''' caller are written, nothing goes to the Debug form, and an empty reply is marked in the
    ''' buffer. The port is left open afterwards.
    ''' </summary>
    Function Send_Receive_Bin_COM_Script(ByVal Send_Buffer() As Byte, ByVal BytesToWrite As Integer, ByVal Receive_Delay As Single, ByRef Receive_Buffer() As Byte) As Boolean
        Dim Length As Integer
        Dim Timer As DateTime
        Dim Count As Object
        Dim Port_OK As Boolean
        Dim Code_allowes As Boolean = False
        Dim HAL As Integer

        If Port.PortName.StartsWith("COM") And IsNumeric(Mid(Port.PortName, 4)) Then           'Port valid?
            If Not Port.IsOpen Then                                                     'Port not open: Open Port.
                Try
                    Port.Open()                                                         'open port
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If

            If Port.IsOpen() Then                                                       'port opened:
                Port_OK = True
                Try
                    Port.DiscardInBuffer()
                Catch ex As Exception
                    MsgBox("COM port exception!")
                    Try
                        Port.Close()
                    Catch Exception As Exception
                        MsgBox("COM Port Close failed!")
                    End Try
                    Port_OK = False
                    Exit Function
                End Try
                Port.WriteTimeout = 200

                Try
                    Port.Write(Send_Buffer, 0, BytesToWrite)                             'write command
                    Call WriteTXWindowBinData(Send_Buffer, BytesToWrite)

                Catch ex As TimeoutException
                    MsgBox("Timout during write to COM port!")
                    Try
                        Port.Close()
                    Catch Exception As Exception
                        MsgBox("COM Port Close failed!")
                    End Try
                    Port_OK = False
                    Exit Function
                End Try

                If Code_allowes = False Then
                    'Now wait for Code
                    Length = 0
                    Timer = Now()                                                           'Statruhr starten
                    Timer = Timer.AddMilliseconds(Receive_Delay + 1000)                     'Grenzwert speichern

                    Do
                        'Gelesene daten addieren
                        Count = Port.BytesToRead
                        If Port.BytesToRead > 0 Then
                            Try
                                Port.Read(Receive_Buffer, Length, CInt(Count))
                            Catch ex As Exception
                                MsgBox("Exception during read from COM port!")
                                Try
                                    Port.Close()
                                Catch Exception As Exception
                                    MsgBox("COM Port Close failed!")
                                End Try
                                Port_OK = False
                                Exit Function
                            End Try
                            Length = Length + Count

                            If Receive_Buffer(0) = 1 Then
                                HAL = Receive_Buffer(1)
                            End If
                        End If

                    Loop Until Now.Ticks > Timer.Ticks Or Length >= HAL + 3 'nach ReceiveDelay ms oder sobald vollständiges Telegramm empfangen if zurück an aufrufende Funktion...
                    Call WriteRXWindowBinData(Receive_Buffer, Length)
                    ' With no reply, byte 0 is forced to 0 so the caller does not mistake leftover
                    ' buffer contents for a frame starting with 1.
                    If Length = 0 Then
                        Receive_Buffer(0) = &H0
                    End If

                End If
                Try
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                Port_OK = True
            Else
                MsgBox("Can not open COM Port!")                     'kann COmport nicht öffnen
                Port_OK = False
            End If
        Else
            MsgBox("No valid COM Port selected!")                    'kein gültiger Comport ausgewählt
            Port_OK = False
        End If
        Return Port_OK
    End Function

    ''' <summary>
    ''' Listens without sending anything or discarding input for a frame of up to 500 ms. Returns
    ''' True only when a full frame, or 3 bytes for a first byte other than 1, arrives in time.
    ''' Returns False on timeout, on a read error, when the port does not open, or when the port
    ''' name is invalid.
    ''' </summary>
    Function Receive_Bin_COM(ByRef Receive_Buffer() As Byte) As Boolean
        Dim Length As Integer
        Dim DataReceiveIsActive As Boolean = False
        Dim Timer As DateTime
        Dim Count As Object
        Dim Port_OK As Boolean
        Dim HAL As Integer

        If Port.PortName.StartsWith("COM") And IsNumeric(Mid(Port.PortName, 4)) Then           'Port valid?
            If Not Port.IsOpen Then                                                     'Port not open: Open Port.
                Try
                    Port.Open()                                                         'open port
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If

            If Port.IsOpen() Then                                                       'port opened:
                Port_OK = True
                'Now wait for Code
                Length = 0
                Timer = Now()                                                           'Statruhr starten
                ' Fixed 500 ms window, independent of any caller-supplied delay.
                Timer = Timer.AddMilliseconds(500)                                      'Grenzwert speichern

                Do
                    'Gelesene daten addieren
                    Count = Port.BytesToRead
                    If Port.BytesToRead > 0 Then
                        Try
                            Port.Read(Receive_Buffer, Length, CInt(Count))
                        Catch ex As Exception
                            MsgBox("Exception during read from COM port!")
                            Try
                                Port.Close()
                            Catch Exception As Exception
                                MsgBox("COM Port Close failed!")
                            End Try
                            Port_OK = False
                            Exit Function
                        End Try

                        Length = Length + Count

                        ' Same length rule as the exchange functions: HAL comes from byte 1 only
                        ' when byte 0 is 1, and the target is HAL + 3 bytes.
                        If Receive_Buffer(0) = 1 Then
                            HAL = Receive_Buffer(1)
                        End If
                    End If
                    'Timeout checken
                    DataReceiveIsActive = Now.Ticks <= Timer.Ticks
                Loop Until Not (DataReceiveIsActive) Or Length >= HAL + 3

                ' Partial data is still logged, through the "new data" display call, before the
                ' timeout result is decided.
                If Length > 0 Then
                    Call WriteRXWindowNewBinData(Receive_Buffer, Length)
                End If

                Try
                    Port.Close()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                ' DataReceiveIsActive is False only when the deadline passed, so a timeout returns
                ' False even if some bytes arrived.
                If Not DataReceiveIsActive Then
                    Return False
                End If
            End If

            ' Reached after a completed frame or when the port never opened; in the latter case
            ' Port_OK is still False.
            Try
                Port.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' False also when the port did not open.
            Return Port_OK
        Else
            MsgBox("No valid COM Port selected!")                    'kein gültiger Comport ausgewählt
            Return False
        End If
    End Function

    ''' <summary>
    ''' Port and baud settings already took effect in the combo handlers; OK only applies the
    ''' display window's visibility and closes the dialog.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        If CheckBox_ShowComWindow.Checked Then
            ComWindow.Show()
        Else
            ComWindow.Hide()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if it is attached to an event elsewhere.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Parses the port name from the selected entry, applies it, and stores it for the constructor
    ''' to restore.
    ''' </summary>
    Private Sub CB_Comport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Comport.SelectedIndexChanged
        Dim strPort As String
        ' The port is closed first because SerialPort refuses a PortName change while it is open.
        If Port.IsOpen Then                                                         'Falls offen, Port schliessen
            Port.Close()
        End If
        If Len(CB_Comport.Text) > 0 Then 'Sind Zeichen im PortNamefeld? >0 Zeichen?
            ' Takes 5 characters from the last "COM" in the text: "Device (COM12)" gives "COM12",
            ' while "Device (COM3)" gives "COM3)", whose fifth character is not numeric, so it is
            ' trimmed to "COM3". Only one- or two-digit port numbers fit this parsing.
            strPort = Mid(CB_Comport.Text, InStrRev(CB_Comport.Text, "COM"), 5) '则取出COM Port编号
            If Not IsNumeric(Mid(strPort, 5, 1)) Then 'COM 端口为1到9的数字,取出的串口为COMX(X为1到9)
                strPort = Mid(strPort, 1, 4)
            End If
            PortName = strPort

            ' Creating the subkey first ensures the key exists before SetValue writes the value.
            My.Computer.Registry.CurrentUser.CreateSubKey("Software\Cylator_MRD2").Close()
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cylator_MRD2", "Port", PortName)
        End If
    End Sub


    Private Sub CB_Baudrate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Baudrate.SelectedIndexChanged
        ' Combo text passes through the untyped Baudrate property, where it is converted to the
        ' integer baud rate.
        Baudrate = CB_Baudrate.Text
    End Sub

    ''' <summary>
    ''' Refills the port list each time the combo is clicked. With descriptions on, WMI device names
    ''' ending in "(COMn)" are mapped to their port names; otherwise the bare names are used.
    ''' </summary>
    Private Sub CB_Comport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Comport.Click
        Dim PortDescriptions As New Dictionary(Of String, String)
        Dim error1 As Boolean = False
        Dim commands As Management.ManagementObjectCollection
        Dim PortNames As String()
        Dim Baseportname As String
        Dim Comportnumber As Integer
        Dim ComportnumberString As String
        Dim out As String = ""

        Me.Cursor = Cursors.WaitCursor
        PortNames = System.IO.Ports.SerialPort.GetPortNames
        If CHKB_DisplayPortDescription.Checked = True Then
            Try
                ' Selects Plug and Play devices of the class given by that GUID; any failure, such
                ' as the WMI service not running, is reported and leaves the list unchanged.
                Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_PnPEntity Where ClassGuid='{4D36E978-E325-11CE-BFC1-08002BE10318}'")
                commands = searcher.Get
            Catch ex1 As Exception
                error1 = True 'Error Wmi Service
                MessageBox.Show("Can not display port descriptions." & vbCr & _
                                "Check if service ""Windows Management Instrumentation"" is running," & vbCr & _
                                "or try to remove the checkmark at ""Display Port Description""")
            End Try
            If error1 = False Then 'If Wmi Service Active
                For Each cmd As Management.ManagementObject In commands
                    Dim DeviceName As String = CStr(cmd("Name"))
                    For Each OnePortName As String In PortNames
                        ' A device is matched to a port only when its name ends with the port name
                        ' in parentheses, such as "(COM4)".
                        If DeviceName.EndsWith(String.Format("({0})", OnePortName)) Then
                            Try
                                ' A second device claiming the same port throws on Add; the
                                ' exception is swallowed, so the first description is kept.
                                PortDescriptions.Add(OnePortName, DeviceName)
                            Catch ex2 As Exception
                            End Try
                        End If
                    Next
                Next
                'now find out ports, beginning with COM1
                CB_Comport.Items.Clear()
                ' Walking COM1 to COM99 adds entries in numeric order, so COM10 follows COM9
                ' instead of COM1. Ports numbered above 99, or not named COMn, are not listed.
                For Comportnumber = 1 To 99
                    Baseportname = "COM" & LTrim(Str(Comportnumber))
                    If PortDescriptions.TryGetValue(Baseportname, out) Then
                        CB_Comport.Items.Add(out)
                    End If
                Next Comportnumber
                Me.Cursor = Cursors.Default
            End If
        Else
            CB_Comport.Items.Clear()
            ' Same numeric ordering as above, applied to the bare port names.
            For Comportnumber = 1 To 99
                ComportnumberString = "COM" & LTrim(Str(Comportnumber))
                For Each OnePort As String In PortNames
                    If OnePort = ComportnumberString Then
                        CB_Comport.Items.Add(OnePort)
                    End If
                Next
            Next
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Lets other code raise this dialog's display window above other windows.
    ''' </summary>
    Sub ComWindowToFront()                                      'call out comwindow to front
        ComWindow.BringToFront()
    End Sub

    Private Sub WriteTXWindowASCIIData(ByRef Data As String)
        ComWindow.Disp_TX_Data(Data, Color.DarkGreen)
    End Sub

    Private Sub WriteRXWindowASCIIData(ByRef Data As String)
        ComWindow.Disp_RX_Data(Data)
    End Sub

    ''' <summary>
    ''' Hex gives no leading zero, so each byte is padded to two digits, with no separators: 10
    ''' gives "A", which becomes "0A". Sent bytes are shown in dark blue, while ASCII sends use dark
    ''' green.
    ''' </summary>
    Private Sub WriteTXWindowBinData(ByRef Data() As Byte, ByVal Length As Integer)
        Dim Pointer As Integer
        Dim liData As String = ""

        With ComWindow
            For Pointer = 0 To Length - 1
                liData = liData & Hex(Data(Pointer)).PadLeft(2, "0")
            Next Pointer
            ComWindow.Disp_TX_Data(liData, Color.DarkBlue)
        End With
    End Sub

    Private Sub WriteRXWindowBinData(ByRef Data() As Byte, ByVal Length As Integer)
        Dim Pointer As Integer
        Dim liData As String = ""

        With ComWindow
            For Pointer = 0 To Length - 1
                liData = liData & Hex(Data(Pointer)).PadLeft(2, "0")
            Next Pointer
            ComWindow.Disp_RX_Data(liData)
        End With
    End Sub

    ''' <summary>
    ''' Identical formatting to WriteRXWindowBinData, but it uses the window's separate display call
    ''' for unsolicited data.
    ''' </summary>
    Private Sub WriteRXWindowNewBinData(ByRef Data() As Byte, ByVal Length As Integer)
        Dim Pointer As Integer
        Dim liData As String = ""


        With ComWindow
            For Pointer = 0 To Length - 1
                liData = liData & Hex(Data(Pointer)).PadLeft(2, "0")
            Next Pointer
            ComWindow.Disp_New_RX_Data(liData)
        End With
    End Sub

    ''' <summary>
    ''' Applies the change to the live window immediately, without waiting for OK.
    ''' </summary>
    Private Sub CheckBox_AlwaysOnTop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_AlwaysOnTop.CheckedChanged
        ComWindow.TopMost = CheckBox_AlwaysOnTop.Checked
    End Sub

    ''' <summary>
    ''' Unticks the checkbox when the window is hidden, so the dialog reflects the window's actual
    ''' state each time it opens.
    ''' </summary>
    Private Sub clsSerialUtil_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not ComWindow.Visible Then
            CheckBox_ShowComWindow.Checked = False      'com window is not visible - set controll button to false!
        End If
    End Sub

End Class
