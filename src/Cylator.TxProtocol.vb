' Drives a serial-port test form whose protocol tabs each build a hex request string, sends that
' string as bytes and decodes the reply. Cylator_Load sets the shared FormLoaded flag and fills
' the controls. From then on, every tab change or protocol editor change event calls
' FillAllHostProtocolFields, which copies the editor text chosen by SelectedProtocol into
' TB_MR_TX_Data. Button_Send_Click turns that text into bytes and either simulates a reply or
' exchanges the frame through SerialUtil. It renders the reply as hex and passes it to the handler
' for SelectedProtocol, then optionally runs a second, fixed query for the low-bit frequency.
Imports System.Net.Sockets
Imports System.Threading.Thread
Imports System.Diagnostics
Imports Cylator.Cylator_Variables
Imports System.Drawing.Printing


Partial Public Class Cylator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Disposed and FormClosing both close the port, and the empty Catch swallows any failure, so
    ''' closing a port that was never opened or is already closed does nothing.
    ''' </summary>
    Private Sub Cylator_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            clsSerialUtil.Port.Close() 'Close the COM-port
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' The COM dialog is shown modally when the form first appears, so a port is chosen before any
    ''' send.
    ''' </summary>
    Private Sub Cylator_FormShown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        SerialUtil.ShowDialog() 'Open the COM-window
        SerialUtil.ComWindowToFront() 'Bring the COM window to the front
    End Sub
    Private Sub Cylator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            clsSerialUtil.Port.Close() 'Close the COM-port
        Catch
        End Try
    End Sub
    Private Sub Cylator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before the controls below change, so the change handlers that test FormLoaded act
        ' from here on.
        FormLoaded = True

        TabControl_TX_Protocol_Selection.SelectedIndex = 0

        Legacy_Cylator_LMP1.UpdateProtocol = True

        ' Uses whatever SelectedProtocol already holds, because tab 0 was selected without the tab
        ' handler setting it.
        FillAllHostProtocolFields()

        ComboBox_EMV_SelectCommand.SelectedIndex = 0

        '-----  DSTAES  ----------------------------------------------------------
        CB_DSTAES_Command.Items.Add("-- select command --")
        CB_DSTAES_Command.Items.Add(General_Read)
        CB_DSTAES_Command.Items.Add(General_Program)
        CB_DSTAES_Command.Items.Add(General_Lock)
        ' Index 0 is the placeholder entry, so no real command is selected at start.
        CB_DSTAES_Command.SelectedIndex = 0

        Button_DSTAES_SetupSOF.BackColor = Color.MistyRose

        DSTAES_Memory.DSTAES_Memory_Bank3_DGV_Init()
        DSTAES_Memory.DSTAES_Memory_Bank7_DGV_Init()

        'Add a special ECM-response-truncated tab to be used when the ECM-type protocol is selected
        TabPage_DSTAES.Controls.Add(ClsECM_Response_Display_short2)
        ' Same location, size and TabIndex as the truncated display that the tab handler places
        ' for tabs 1 and 2.
        With ClsECM_Response_Display_short2
            .Location = New Point(7, 461)
            .Name = "ClsECM_Response_Display_short2"
            .Size = New Size(1325, 305)
            .TabIndex = 42
        End With
        Application.DoEvents()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        clsSerialUtil.Port.Close()
        ' Close raises FormClosing, which closes the port again inside its own Try.
        Me.Close()
    End Sub

    Private Sub COMPortToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COMPortToolStripMenuItem.Click
        SerialUtil.ShowDialog()
        SerialUtil.ComWindowToFront()
    End Sub

    ''' <summary>
    ''' Clears and greys indexes 0 to 17, so TB_Data_Array must hold at least 18 text boxes.
    ''' </summary>
    Private Sub TB_Data_Disable()
        'Disable Commandbytes, Config-bytes and Program-data
        For counter = 0 To 17
            TB_Data_Array(counter).Text = ""
            TB_Data_Array(counter).Enabled = False
            TB_Data_Array(counter).BackColor = SystemColors.Control
        Next
    End Sub

    Private Sub TabControl_TX_Protocol_Selection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl_TX_Protocol_Selection.SelectedIndexChanged
        ' Tab index maps 0 to LegacyMR, 1 to BitSequence, 2 to EasyCodeMode and 3 to SetupMode,
        ' and any other index leaves SelectedProtocol as it was.
        If Not FormLoaded Then Exit Sub

        ' Removed on every change and added back only for tabs 1 and 2, while the decode group
        ' shows only for tab 0.
        TabPage_TX_Protocol.Controls.Remove(ClsECM_Response_Display_short1)
        GroupBox_LMR_Response_Decode.Visible = False

        If TabControl_TX_Protocol_Selection.SelectedIndex = 0 Then SelectedProtocol = ProtocolType.LegacyMR : GroupBox_LMR_Response_Decode.Visible = True
        If TabControl_TX_Protocol_Selection.SelectedIndex = 1 Then
            SelectedProtocol = ProtocolType.BitSequence
            'Add a special ECM-response-truncated tab to be used when the ECM-type protocol is selected
            TabPage_TX_Protocol.Controls.Add(ClsECM_Response_Display_short1)
            With ClsECM_Response_Display_short1
                .Location = New Point(7, 461)
                .Name = "ClsECM_Response_Display_short1"
                .Size = New Size(1325, 305)
                .TabIndex = 42
            End With
        End If
        If TabControl_TX_Protocol_Selection.SelectedIndex = 2 Then
            SelectedProtocol = ProtocolType.EasyCodeMode
            'Add a special ECM-response-truncated tab to be used when the ECM-type protocol is selected
            TabPage_TX_Protocol.Controls.Add(ClsECM_Response_Display_short1)
            With ClsECM_Response_Display_short1
                .Location = New Point(7, 461)
                .Name = "ClsECM_Response_Display_short1"
                .Size = New Size(1325, 305)
                .TabIndex = 42
            End With

        End If
        If TabControl_TX_Protocol_Selection.SelectedIndex = 3 Then SelectedProtocol = ProtocolType.SetupMode


        FillAllHostProtocolFields()
    End Sub

    Private Sub Legacy_Cylator_LMP1_LegacyCylator_Changed() Handles Legacy_Cylator_LMP1.LegacyCylator_Changed
        ' Each of the four editor change handlers refreshes the request text, and the FormLoaded
        ' guard ignores events raised before Cylator_Load has run.
        If Not FormLoaded Then Exit Sub

        FillAllHostProtocolFields()
    End Sub

    Private Sub Bit_Sequence_BSP1_BitSequence_Changed() Handles Bit_Sequence_BSP1.BitSequence_Changed
        If Not FormLoaded Then Exit Sub

        FillAllHostProtocolFields()
    End Sub

    Private Sub Easy_Code_Mode1_EasyCodeMode_Changed() Handles Easy_Code_Mode1.EasyCodeMode_Changed
        If Not FormLoaded Then Exit Sub

        FillAllHostProtocolFields()
    End Sub

    Private Sub SetupModeChanged() Handles Setup_Mode1.SetupMode_Changed
        If Not FormLoaded Then Exit Sub

        FillAllHostProtocolFields()
    End Sub

    Private Sub FillAllHostProtocolFields()
        ' For a SelectedProtocol outside the four cases, the request box keeps its old text.
        Select Case SelectedProtocol
            Case ProtocolType.LegacyMR
                TB_MR_TX_Data.Text = Legacy_Cylator_LMP1.ProtocolString
            Case ProtocolType.BitSequence
                TB_MR_TX_Data.Text = Bit_Sequence_BSP1.ProtocolString
            Case ProtocolType.EasyCodeMode
                TB_MR_TX_Data.Text = Easy_Code_Mode1.ProtocolString
            Case ProtocolType.SetupMode
                TB_MR_TX_Data.Text = Setup_Mode1.ProtocolString

        End Select

    End Sub

    Private Sub Button_Send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Send.Click
        Dim i As Integer
        Dim txt As String
        Dim Receiveddatabytes() As Byte
        ' Holds 101 bytes, so a request of more than 202 hex digits indexes past the end and the
        ' Catch reports it as a syntax error.
        Dim Databytes(100) As Byte
        txt = ""

        ReDim Receiveddatabytes(100)

        '-----------  Create transmission buffer ---------------------------------------
        For i = 0 To Len(TB_MR_TX_Data.Text) - 2 Step 2
            ' Each pair of hex digits becomes one byte. A trailing odd digit is skipped because
            ' the loop stops at Len - 2. i is always even, so i / 2 is exact. A field marked "??" or
            ' "<>" is reported, and nothing is sent.
            Try
                ' Pairs are read left to right, so "0102" gives byte 0 = 1 and byte 1 = 2, and a
                ' non-hex pair makes CLng throw.
                Databytes(i / 2) = CLng("&H" & Mid(TB_MR_TX_Data.Text, i + 1, 2))
            Catch ex As Exception
                ' The position is the 1-based first character of the bad pair, so "01ZZ" reports
                ' character 3.
                MessageBox.Show("Syntax Error at character: " + CStr(i + 1))
                Exit Sub
            End Try
        Next i

        ' With simulation on, nothing goes to the port, and Debug.SearchConvertData receives the
        ' request and response texts instead.
        If Debug.RadioButton_ReaderSim_On.Checked = True Then
            Debug.SearchConvertData(TB_MR_TX_Data.Text, TB_MR_RX_Data.Text)
        Else

            'Send to COM-port and receive data
            If SerialUtil.Send_Receive_Bin_COM(Databytes, 30, 500, Receiveddatabytes) = False Then
                ' Decode_RX compares against this exact text to skip decoding.
                TB_MR_RX_Data.Text = "RX error"
            Else
                'Check if databyte = 01 (Startbyte)
                If Receiveddatabytes(0) = 1 Then
                    txt = ""
                    ' The reply frame is start byte, length byte N, N bytes, then BCC, so indexes
                    ' 0 to N+2 cover it, and a length of 3 gives 12 hex digits.
                    For i = 0 To Receiveddatabytes(1) + 2
                        ' PadLeft keeps every byte two digits wide, so 0x0A becomes "0A" and later
                        ' fixed-offset Mid calls stay aligned.
                        txt = txt & Convert.ToString(Receiveddatabytes(i), 16).PadLeft(2, "0").ToUpper
                    Next
                    'Show data array in MR_RX_Data
                    TB_MR_RX_Data.Text = txt
                    CheckBCC(TB_MR_RX_Data.Text)
                Else
                    TB_MR_RX_Data.Text = "Startbyte (0x01) not detected"
                End If
            End If
        End If

        ' Decode_RX reads the RX tab text, so this copy must happen before the protocol dispatch.
        TB_Tab_RX_RX.Text = TB_MR_RX_Data.Text


        Select Case SelectedProtocol
            Case ProtocolType.LegacyMR
                Decode_RX()

            Case ProtocolType.BitSequence
                ClsECM_Response_Display_short1.ResponseString = TB_MR_RX_Data.Text
            Case ProtocolType.EasyCodeMode
                ClsECM_Response_Display_short1.RequestString = TB_MR_TX_Data.Text
                ClsECM_Response_Display_short1.ResponseString = TB_MR_RX_Data.Text
            Case ProtocolType.SetupMode
                ' Drops the first four digits (start and length) and the last two (BCC), so
                ' "0103AABBCCDD" yields "AABBCC".
                Setup_Mode1.ReturnValues = Mid(TB_MR_RX_Data.Text, 5, Len(TB_MR_RX_Data.Text) - 6)

        End Select

        ' A second, separate exchange that runs only after the main request has finished.
        If CheckBox_Get_Lowbit_Frequency.Checked Then
            ' Get_Lowbit_Frequency writes its error text into the box itself and returns 0.
            TextBox_Low_Bit_Frequency.Text = ""
            Dim Lowbit_Frequency As Long = Get_Lowbit_Frequency()
            ' Filled only when Get_Lowbit_Frequency left no error text, which means a reply too
            ' short to parse still shows 0.
            If TextBox_Low_Bit_Frequency.Text = "" Then TextBox_Low_Bit_Frequency.Text = Lowbit_Frequency
        Else
            TextBox_Low_Bit_Frequency.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Sends a fixed five-byte command and reads a three-byte big-endian number from the reply.
    ''' </summary>
    Private Function Get_Lowbit_Frequency() As Long
        Dim i As Integer

        Dim Receiveddatabytes() As Byte
        Dim Databytes(100) As Byte
        Dim txt As String = ""
        ReDim Receiveddatabytes(100)

        Const SendCommand As String = "01028341C0"

        '-----------  Create transmission buffer ---------------------------------------
        For i = 0 To Len(SendCommand) - 2 Step 2
            ' Produces the bytes 01 02 83 41 C0, matching the count of 5 passed to
            ' Send_Receive_Bin_COM.
            Databytes(i / 2) = CLng("&H" & Mid(SendCommand, i + 1, 2))
        Next i
        '----------------------------------------------------------------------------------------

        'Send to COM-port and receive data
        If SerialUtil.Send_Receive_Bin_COM(Databytes, 5, 500, Receiveddatabytes) = False Then
            TextBox_Low_Bit_Frequency.Text = "RX error"
        Else
            'Check if databyte = 01 (Startbyte)
            If Receiveddatabytes(0) = 1 Then
                txt = ""
                For i = 0 To Receiveddatabytes(1) + 2
                    txt = txt & Convert.ToString(Receiveddatabytes(i), 16).PadLeft(2, "0").ToUpper
                Next
                CheckBCC(txt)
            Else
                TextBox_Low_Bit_Frequency.Text = "Startbyte (0x01) not detected"
            End If
        End If

        ' More than 11 digits means at least six bytes, and digits 5 to 10 are the three bytes
        ' after start and length, so "0104" followed by "0186A0" gives 100000; otherwise the
        ' result stays 0.
        If Len(txt) > 11 Then
            Get_Lowbit_Frequency = CLng("&h" & Mid(txt, 5, 6))
        End If

    End Function
    ''' <summary>
    ''' Splits the hex reply in the RX tab into start, length, status, data, reversed data and BCC
    ''' fields, then decodes the status bits.
    ''' </summary>
    Private Sub Decode_RX()
        Dim status As Integer
        Dim cnt As Integer
        Dim i As Integer

        TB_Tab_RX_Start.Text = ""
        TB_Tab_RX_Length.Text = ""
        TB_Tab_RX_Status.Text = ""
        TB_Tab_RX_Data.Text = ""
        TB_Tab_RX_Data_reversed.Text = ""
        TB_Tab_RX_BCC.Text = ""

        'Check if there is a return from the send command
        If Len(TB_Tab_RX_RX.Text) >= 8 And TB_Tab_RX_RX.Text <> "RX error" And TB_Tab_RX_RX.Text <> "Startbyte (0x01) not detected" Then
            'decode startbyte lengthbyte statusbyte, databytes and bcc
            TB_Tab_RX_Start.Text = Mid(TB_Tab_RX_RX.Text, 1, 2)
            TB_Tab_RX_Length.Text = Mid(TB_Tab_RX_RX.Text, 3, 2)
            ' The length counts the status byte plus the data bytes, so the loop below takes cnt -
            ' 1 data bytes.
            cnt = CLng("&H" & TB_Tab_RX_Length.Text)
            TB_Tab_RX_Status.Text = Mid(TB_Tab_RX_RX.Text, 5, 2)
            ' For "010301AABBCC", cnt is 3, data is "AABB", reversed data is "BBAA", and the loop
            ' leaves i at 2.
            For i = 0 To cnt - 2
                TB_Tab_RX_Data.Text = TB_Tab_RX_Data.Text & Mid(TB_Tab_RX_RX.Text, 7 + (i * 2), 2)
                TB_Tab_RX_Data_reversed.Text = Mid(TB_Tab_RX_RX.Text, 7 + (i * 2), 2) & TB_Tab_RX_Data_reversed.Text
            Next
            ' Relies on i being one past the last data index after the loop, so the BCC is read at
            ' character 11 in that example, or at character 7 when cnt is 0 or 1.
            TB_Tab_RX_BCC.Text = Mid(TB_Tab_RX_RX.Text, 7 + (i * 2), 2)

            '************** Decode statusbyte and lights the status checkboxes **************
            If Len(TB_Tab_RX_Status.Text) > 0 Then
                status = CLng("&h" & TB_Tab_RX_Status.Text)
                ' Exactly 3 means no read. Otherwise the low two bits choose the transponder type,
                ' and bit value 32 overrides that text.
                If status = 3 Then
                    TB_Tab_RX_Statustext.Text = "No Read"
                Else
                    Select Case status And 3
                        Case 0 : TB_Tab_RX_Statustext.Text = "RO Transponder"
                        Case 1 : TB_Tab_RX_Statustext.Text = "R/W Transponder"
                        Case 2 : TB_Tab_RX_Statustext.Text = "MPT/SAMPT Transponder"
                        Case 3 : TB_Tab_RX_Statustext.Text = "Other"
                    End Select
                    If status And 32 Then TB_Tab_RX_Statustext.Text = "SW Version follows"
                End If
                ' Bits 4, 8 and 16 set the checkboxes in every case. Status 29 (16+8+4+1) shows
                ' R/W Transponder with all three checked, and status 3 clears all three.
                If status And 4 Then CheckBox_Tab_RX_Startbyte.Checked = True Else CheckBox_Tab_RX_Startbyte.Checked = False
                If status And 8 Then CheckBox_Tab_RX_DBCC_OK.Checked = True Else CheckBox_Tab_RX_DBCC_OK.Checked = False
                If status And 16 Then CheckBox_Tab_RX_FBCC_OK.Checked = True Else CheckBox_Tab_RX_FBCC_OK.Checked = False
            End If
            '*******************************************************************************
        End If

    End Sub

End Class
