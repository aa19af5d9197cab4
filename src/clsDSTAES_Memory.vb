''' <summary>
''' Backs the two page grids on the main form. Bank 3 has 13 pages of 8 bytes and bank 7 has 32
''' pages of 4 bytes. Every method addresses table and grid cells by fixed column numbers, so the
''' column order set in the Init methods must not change.
''' </summary>
Public Class clsDSTAES_Memory

    Friend WithEvents DataGridView_DSTAES_B3 As DataGridView
    Friend WithEvents DataGridView_DSTAES_B7 As DataGridView

    Public MemInfoTable_Bank3 As New DataTable
    Public MemInfoTable_Bank7 As New DataTable

#Region "DSTAES Page Memory Tab"

    ''' <summary>
    ''' Call once only. The columns are added by name, and adding a name a second time makes the
    ''' DataTable throw a DuplicateNameException.
    ''' </summary>
    Public Sub DSTAES_Memory_Bank3_DGV_Init()

        MemInfoTable_Bank3.Columns.Add(" ", GetType(String))
        ' Bytes are listed high to low so that Byte 0 is the rightmost column. Column 1 is Byte 7
        ' and column 8 is Byte 0. Status is 9, Program Enable is 10 and Lock Enable is 11.
        MemInfoTable_Bank3.Columns.Add("Byte 7", GetType(String))
        MemInfoTable_Bank3.Columns.Add("Byte 6", GetType(String))
        MemInfoTable_Bank3.Columns.Add("Byte 5", GetType(String))
        MemInfoTable_Bank3.Columns.Add("Byte 4", GetType(String))
        MemInfoTable_Bank3.Columns.Add("Byte 3", GetType(String))
        MemInfoTable_Bank3.Columns.Add("Byte 2", GetType(String))
        MemInfoTable_Bank3.Columns.Add("Byte 1", GetType(String))
        MemInfoTable_Bank3.Columns.Add("Byte 0", GetType(String))
        MemInfoTable_Bank3.Columns.Add("Status", GetType(String))
        MemInfoTable_Bank3.Columns.Add("Program Enable", GetType(Boolean))
        MemInfoTable_Bank3.Columns.Add("Lock Enable", GetType(Boolean))

        Dim NewRow As DataRow
        Dim Page As Integer
        Dim Col, Row As Integer

        ' The row index equals the page number, and the read, write and lock loops pass it to the
        ' reader as the page address.
        For Page = 0 To 12
            NewRow = MemInfoTable_Bank3.NewRow()
            NewRow(0) = "Page " & CStr(Page)
            NewRow(1) = ""
            NewRow(2) = ""
            NewRow(3) = ""
            NewRow(4) = ""
            NewRow(5) = ""
            NewRow(6) = ""
            NewRow(7) = ""
            NewRow(8) = ""
            NewRow(9) = ""
            ' 0 is stored as False in the Boolean columns, so every page starts with program and
            ' lock disabled.
            NewRow(10) = 0
            NewRow(11) = 0
            MemInfoTable_Bank3.Rows.Add(NewRow)
        Next

        With My.Forms.Cylator
            ' The grid's columns exist only after this binding, so it must come before the column
            ' settings below.
            .DataGridView_DSTAES_Bank3.DataSource = MemInfoTable_Bank3
            For Col = 0 To 10
                .DataGridView_DSTAES_Bank3.Columns(Col).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            .DataGridView_DSTAES_Bank3.Location = New Point(23, 20)
            .DataGridView_DSTAES_Bank3.Size = New Size(718, 348)
            .DataGridView_DSTAES_Bank3.DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            .DataGridView_DSTAES_Bank3.RowsDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            .DataGridView_DSTAES_Bank3.ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            .DataGridView_DSTAES_Bank3.RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DataGridView_DSTAES_Bank3.ColumnHeadersVisible = True
            .DataGridView_DSTAES_Bank3.RowHeadersVisible = False
            .DataGridView_DSTAES_Bank3.Columns(0).Width = 60
            .DataGridView_DSTAES_Bank3.Columns(1).Width = 45
            .DataGridView_DSTAES_Bank3.Columns(2).Width = 45
            .DataGridView_DSTAES_Bank3.Columns(3).Width = 45
            .DataGridView_DSTAES_Bank3.Columns(4).Width = 45
            .DataGridView_DSTAES_Bank3.Columns(5).Width = 45
            .DataGridView_DSTAES_Bank3.Columns(6).Width = 45
            .DataGridView_DSTAES_Bank3.Columns(7).Width = 45
            .DataGridView_DSTAES_Bank3.Columns(8).Width = 45
            .DataGridView_DSTAES_Bank3.Columns(9).Width = 200
            .DataGridView_DSTAES_Bank3.Columns(10).Width = 50
            .DataGridView_DSTAES_Bank3.Columns(11).Width = 45
            For Row = 0 To 12
                .DataGridView_DSTAES_Bank3.Item(0, Row).Style.BackColor = Color.FromArgb(235, 234, 219)
            Next
            .DataGridView_DSTAES_Bank3.Refresh()
        End With

    End Sub

    ''' <summary>
    ''' Call once only, for the same reason as the bank 3 Init.
    ''' </summary>
    Public Sub DSTAES_Memory_Bank7_DGV_Init()

        MemInfoTable_Bank7.Columns.Add(" ", GetType(String))
        ' Column 1 is Byte 3 and column 4 is Byte 0. Description is 5, Status is 6, Program Enable
        ' is 7 and Lock Enable is 8.
        MemInfoTable_Bank7.Columns.Add("Byte 3", GetType(String))
        MemInfoTable_Bank7.Columns.Add("Byte 2", GetType(String))
        MemInfoTable_Bank7.Columns.Add("Byte 1", GetType(String))
        MemInfoTable_Bank7.Columns.Add("Byte 0", GetType(String))
        MemInfoTable_Bank7.Columns.Add("Description", GetType(String))
        MemInfoTable_Bank7.Columns.Add("Status", GetType(String))
        MemInfoTable_Bank7.Columns.Add("Program Enable", GetType(Boolean))
        MemInfoTable_Bank7.Columns.Add("Lock Enable", GetType(Boolean))

        Dim NewRow As DataRow
        Dim Page As Integer
        Dim Col, Row As Integer

        ' 32 pages, addressed 0 to 31 by row index.
        For Page = 0 To 31
            NewRow = MemInfoTable_Bank7.NewRow()
            NewRow(0) = "Page " & CStr(Page)
            NewRow(1) = ""
            NewRow(2) = ""
            NewRow(3) = ""
            NewRow(4) = ""
            NewRow(5) = ""
            NewRow(6) = ""
            NewRow(7) = 0
            NewRow(8) = 0
            MemInfoTable_Bank7.Rows.Add(NewRow)
        Next

        ' These labels are set once here. The bank 7 read skips column 5 when clearing, so they
        ' survive every read.
        MemInfoTable_Bank7.Rows(0).Item(5) = "TI Data"
        MemInfoTable_Bank7.Rows(1).Item(5) = "TI Data"
        MemInfoTable_Bank7.Rows(2).Item(5) = "Manuf. Code / Serial Number"
        MemInfoTable_Bank7.Rows(3).Item(5) = "TI Configuration"
        MemInfoTable_Bank7.Rows(4).Item(5) = "User Data / Key# / Sel Addr."
        MemInfoTable_Bank7.Rows(5).Item(5) = "Customer Configuration"
        MemInfoTable_Bank7.Rows(6).Item(5) = "Vehicle ID"
        MemInfoTable_Bank7.Rows(7).Item(5) = "TI Configuration"
        MemInfoTable_Bank7.Rows(8).Item(5) = "Counter 4 or User Data"
        MemInfoTable_Bank7.Rows(9).Item(5) = "TI Configuration"
        MemInfoTable_Bank7.Rows(10).Item(5) = "Counter 3 or User Data"
        MemInfoTable_Bank7.Rows(11).Item(5) = "TI Configuration"
        MemInfoTable_Bank7.Rows(12).Item(5) = "Counter 2 or User Data"
        MemInfoTable_Bank7.Rows(13).Item(5) = "TI Configuration"
        MemInfoTable_Bank7.Rows(14).Item(5) = "Counter 1 or User Data"
        MemInfoTable_Bank7.Rows(15).Item(5) = "TI Configuration"
        MemInfoTable_Bank7.Rows(16).Item(5) = "AES Key 1 [31..0]"
        MemInfoTable_Bank7.Rows(17).Item(5) = "AES Key 1 [63..32]"
        MemInfoTable_Bank7.Rows(18).Item(5) = "AES Key 1 [95..64]"
        MemInfoTable_Bank7.Rows(19).Item(5) = "AES Key 1 [127..96]"
        MemInfoTable_Bank7.Rows(20).Item(5) = "AES Key 2 [31..0]"
        MemInfoTable_Bank7.Rows(21).Item(5) = "AES Key 2 [63..32]"
        MemInfoTable_Bank7.Rows(22).Item(5) = "AES Key 2 [95..64]"
        MemInfoTable_Bank7.Rows(23).Item(5) = "AES Key 2 [127..96]"
        MemInfoTable_Bank7.Rows(24).Item(5) = "RKE Key [31..0]"
        MemInfoTable_Bank7.Rows(25).Item(5) = "RKE Key [63..32]"
        MemInfoTable_Bank7.Rows(26).Item(5) = "RKE Key [95..64]"
        MemInfoTable_Bank7.Rows(27).Item(5) = "RKE Key [127..96]"
        MemInfoTable_Bank7.Rows(28).Item(5) = "Transport Key [31..0]"
        MemInfoTable_Bank7.Rows(29).Item(5) = "Transport Key [63..32]"
        MemInfoTable_Bank7.Rows(30).Item(5) = "Transport Key [95..64]"
        MemInfoTable_Bank7.Rows(31).Item(5) = "Transport Key [127..96]"

        With My.Forms.Cylator
            .DataGridView_DSTAES_Bank7.DataSource = MemInfoTable_Bank7
            For Col = 0 To 7
                .DataGridView_DSTAES_Bank7.Columns(Col).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            .DataGridView_DSTAES_Bank7.Location = New Point(23, 20)
            .DataGridView_DSTAES_Bank7.Size = New Size(735, 600)
            .DataGridView_DSTAES_Bank7.DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            .DataGridView_DSTAES_Bank7.RowsDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            .DataGridView_DSTAES_Bank7.ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            .DataGridView_DSTAES_Bank7.RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DataGridView_DSTAES_Bank7.ColumnHeadersVisible = True
            .DataGridView_DSTAES_Bank7.RowHeadersVisible = False
            .DataGridView_DSTAES_Bank7.Columns(0).Width = 60
            .DataGridView_DSTAES_Bank7.Columns(1).Width = 45
            .DataGridView_DSTAES_Bank7.Columns(2).Width = 45
            .DataGridView_DSTAES_Bank7.Columns(3).Width = 45
            .DataGridView_DSTAES_Bank7.Columns(4).Width = 45
            .DataGridView_DSTAES_Bank7.Columns(5).Width = 180
            .DataGridView_DSTAES_Bank7.Columns(6).Width = 200
            .DataGridView_DSTAES_Bank7.Columns(7).Width = 50
            .DataGridView_DSTAES_Bank7.Columns(8).Width = 45
            For Row = 0 To 31
                .DataGridView_DSTAES_Bank7.Item(0, Row).Style.BackColor = Color.FromArgb(235, 234, 219)
            Next
            .DataGridView_DSTAES_Bank7.Refresh()
        End With

    End Sub

    ''' <summary>
    ''' Only the second character of the two-character status byte is used, i.e. its low nibble. For
    ''' an unknown command, or a character outside 0-9 and A-F (lower case or empty included), it
    ''' returns "?" and both colors stay White.
    ''' </summary>
    Private Function Decode_Memory_Access_Status_Codes(ByVal DSTAES_Command As String, _
                                                       ByVal ReadAdr As String, _
                                                       ByRef PageColor As Color, _
                                                       ByRef StatusColor As Color) _
                                                                        As String

        Dim hexstring As String

        ' Both ByRef colors are reset first, so a caller's variables never carry the previous
        ' page's colors.
        PageColor = Color.White
        StatusColor = Color.White
        Select Case DSTAES_Command
            Case "General Read"                 ' **** GENERAL READ STATUS CODES ANALYSIS ****
                ' Example: status "A3" gives "3", which is a successful read of a locked page.
                ' Each case lists a digit together with that digit plus 8, so bit 3 of the nibble
                ' never changes the result.
                hexstring = Mid(ReadAdr, 2, 1)
                Select Case hexstring
                    ' Bit 0 clear means the read failed.
                    Case "0", "8", "2", "A"
                        StatusColor = Color.Tomato
                        Decode_Memory_Access_Status_Codes = "Read NOT successful"
                        Exit Function
                    Case "1", "9"
                        StatusColor = Color.LightGreen
                        Decode_Memory_Access_Status_Codes = "Successful Read"
                        Exit Function
                    ' Bits 0 and 1 both set means a locked page. It gets the same Wheat page color
                    ' as a successful lock, so locked pages look alike after any operation.
                    Case "3", "B"
                        PageColor = Color.Wheat
                        StatusColor = Color.LightGreen
                        Decode_Memory_Access_Status_Codes = "Successful Read - Page is locked"
                        Exit Function
                    ' Any nibble with bit 2 set is invalid for a read.
                    Case "4", "5", "6", "7", "C", "D", "E", "F"
                        StatusColor = Color.Tomato
                        Decode_Memory_Access_Status_Codes = "Invalid Status Code"
                        Exit Function
                End Select
            Case "General Program"              ' **** GENERAL PROGRAM STATUS CODES ANALYSIS ****
                hexstring = Mid(ReadAdr, 2, 1)
                Select Case hexstring
                    Case "0", "8", "2", "A"
                        StatusColor = Color.Tomato
                        Decode_Memory_Access_Status_Codes = "Program NOT successful"
                        Exit Function
                    Case "1", "9"
                        StatusColor = Color.LightGreen
                        Decode_Memory_Access_Status_Codes = "Successful Program"
                        Exit Function
                    ' For a program, a locked page counts as a failure, unlike the read case.
                    Case "3", "B"
                        StatusColor = Color.Tomato
                        PageColor = Color.Wheat
                        Decode_Memory_Access_Status_Codes = "Prog. NOT succesful - Page is locked"
                        Exit Function
                    Case "4", "5", "6", "7", "C", "D", "E", "F"
                        Decode_Memory_Access_Status_Codes = "Invalid Status Code"
                        Exit Function
                End Select
            Case "General Lock"                 ' **** GENERAL LOCK STATUS CODES ANALYSIS ****
                hexstring = Mid(ReadAdr, 2, 1)
                Select Case hexstring
                    Case "0", "8", "2", "A"
                        PageColor = Color.Tomato
                        Decode_Memory_Access_Status_Codes = "Lock NOT successful"
                        Exit Function
                    ' For a lock, bit 0 set means success whether or not bit 1 is set.
                    Case "1", "9", "3", "B"
                        PageColor = Color.Wheat
                        StatusColor = Color.LightGreen
                        Decode_Memory_Access_Status_Codes = "Successful Lock"
                        Exit Function
                    ' For a lock, bit 2 is valid only together with bit 0. With bit 0 clear it is
                    ' invalid.
                    Case "4", "6", "C", "E"
                        StatusColor = Color.Tomato
                        Decode_Memory_Access_Status_Codes = "Invalid Status Code"
                        Exit Function
                    Case "5", "7", "D", "F"                            ' In this case -> Lock frame does not have a Set Lock Frame Confirmation 
                        StatusColor = Color.LightGreen
                        Decode_Memory_Access_Status_Codes = "Successful Lock (LF off)"
                        Exit Function
                End Select
        End Select
        Return "?"

    End Function

    ''' <summary>
    ''' Reads all 13 pages one at a time and shows each result as it arrives.
    ''' </summary>
    Public Sub DSTAES_Read_Memory_Bank3()

        Dim Col As Integer
        Dim CalcCRC, ReadCommand As String
        Dim Pagecol As Color
        Dim Row As Integer
        Dim StatusByte, ReadReply, ReplyCRC, StatCode As String
        Dim Statuscol As Color
        Dim ClearCol As Integer

        With My.Forms.Cylator

            ' ===================== Clear all pages before reading ====================

            For Row = 0 To 12
                ' ClearCol 0 to 8 covers columns 1 to 9, the bytes and Status. The enable columns
                ' are left alone so the user's selections survive a read.
                For ClearCol = 0 To 8
                    MemInfoTable_Bank3.Rows(Row).Item(ClearCol + 1) = ""
                    .DataGridView_DSTAES_Bank3.Item(ClearCol + 1, Row).Style.BackColor = Color.White
                Next
            Next
            My.Forms.Cylator.DataGridView_DSTAES_Bank3.Refresh()
            ' Lets the cleared grid paint before the blocking reader calls start.
            Application.DoEvents()

            ' ================== Read command for each page ================

            For Row = 0 To 12
                ReadCommand = .DSTAES_General_Read(3, CByte(Row))
                ' The bank 3 reply is checked below for 38 characters and goes with the 14 passed
                ' here. Bank 7 passes 10 and expects 30.
                ReadReply = .SendReceive_ReaderCommand(.Construct_DSTAES_ReaderCommand(ReadCommand, 14, False))

                If (ReadReply <> "?") And (Len(ReadReply) = 38) Then
                    ' Layout of the 38-character reply: characters 13-28 are the 8 data bytes,
                    ' 29-30 the status, and 33-36 the CRC. The CRC covers characters 11-32, which
                    ' is 22 characters or 11 bytes.
                    StatusByte = Mid(ReadReply, 29, 2)
                    ReplyCRC = Mid(ReadReply, 33, 4)
                    CalcCRC = Utility.Calc_DSTAES_CRC_16(Mid(ReadReply, 11, 22))

                    ' This is a string comparison, so the reply CRC must match
                    ' Calc_DSTAES_CRC_16's output in case and width.
                    If ReplyCRC <> CalcCRC Then
                        MemInfoTable_Bank3.Rows(Row).Item(9) = "Read Frame BCC Error"
                        For Col = 0 To 8
                            .DataGridView_DSTAES_Bank3.Item(Col + 1, Row).Style.BackColor = Color.Tomato
                        Next
                        .DataGridView_DSTAES_Bank3.Item(9, Row).Style.BackColor = Color.Tomato
                    Else
                        StatCode = Decode_Memory_Access_Status_Codes("General Read", StatusByte, Pagecol, Statuscol)
                        MemInfoTable_Bank3.Rows(Row).Item(9) = StatCode
                        .DataGridView_DSTAES_Bank3.Item(9, Row).Style.BackColor = Statuscol
                        For Col = 0 To 7
                            .DataGridView_DSTAES_Bank3.Item(Col + 1, Row).Style.BackColor = Pagecol
                        Next
                    End If

                    ' The bytes are filled in even after a checksum mismatch, and the red cells
                    ' mark them. Byte 0 comes first in the reply: characters 13-14 go to column 8
                    ' and characters 27-28 go to column 1.
                    For Col = 0 To 7
                        MemInfoTable_Bank3.Rows(Row).Item(8 - Col) = Mid(ReadReply, 13 + Col * 2, 2)
                    Next
                Else
                    ' The byte cells stay empty from the clearing step above.
                    MemInfoTable_Bank3.Rows(Row).Item(9) = "No Read"
                End If
                ' Refreshing per page lets each result appear while the next page is still being
                ' read.
                My.Forms.Cylator.DataGridView_DSTAES_Bank3.Refresh()
                Application.DoEvents()
            Next

        End With

    End Sub

    ''' <summary>
    ''' Reads all 32 bank 7 pages one at a time, the same way as bank 3.
    ''' </summary>
    Public Sub DSTAES_Read_Memory_Bank7()

        Dim Col As Integer
        Dim CalcCRC, ReadCommand As String
        Dim Pagecol As Color
        Dim Row As Integer
        Dim StatusByte, ReadReply, ReplyCRC, StatCode As String
        Dim Statuscol As Color
        Dim ClearCol As Integer

        With My.Forms.Cylator

            ' ===================== Clear all pages before reading ====================

            For Row = 0 To 31
                ' ClearCol 4 is column 5, the fixed Description labels, so they are never cleared.
                For ClearCol = 0 To 5
                    If ClearCol <> 4 Then
                        MemInfoTable_Bank7.Rows(Row).Item(ClearCol + 1) = ""
                        My.Forms.Cylator.DataGridView_DSTAES_Bank7.Item(ClearCol + 1, Row).Style.BackColor = Color.White
                    End If
                Next
            Next
            My.Forms.Cylator.DataGridView_DSTAES_Bank7.Refresh()
            Application.DoEvents()

            ' ================== Read command for each page ================

            For Row = 0 To 31
                ReadCommand = .DSTAES_General_Read(7, CByte(Row))
                ReadReply = .SendReceive_ReaderCommand(.Construct_DSTAES_ReaderCommand(ReadCommand, 10, False))

                If (ReadReply <> "?") And (Len(ReadReply) = 30) Then
                    ' Layout of the 30-character reply: characters 13-20 are the 4 data bytes,
                    ' 21-22 the status, and 25-28 the CRC. The CRC covers characters 11-24, which
                    ' is 14 characters or 7 bytes.
                    StatusByte = Mid(ReadReply, 21, 2)
                    ReplyCRC = Mid(ReadReply, 25, 4)
                    CalcCRC = Utility.Calc_DSTAES_CRC_16(Mid(ReadReply, 11, 14))

                    If ReplyCRC <> CalcCRC Then
                        MemInfoTable_Bank7.Rows(Row).Item(6) = "Read Frame BCC Error"
                        For Col = 0 To 3
                            .DataGridView_DSTAES_Bank7.Item(Col + 1, Row).Style.BackColor = Color.Tomato
                        Next
                        .DataGridView_DSTAES_Bank7.Item(6, Row).Style.BackColor = Color.Tomato
                    Else
                        StatCode = Decode_Memory_Access_Status_Codes("General Read", StatusByte, Pagecol, Statuscol)
                        MemInfoTable_Bank7.Rows(Row).Item(6) = StatCode
                        .DataGridView_DSTAES_Bank7.Item(6, Row).Style.BackColor = Statuscol
                        For Col = 0 To 3
                            .DataGridView_DSTAES_Bank7.Item(Col + 1, Row).Style.BackColor = Pagecol
                        Next
                    End If

                    For Col = 0 To 3
                        ' Characters 13-14 (Byte 0) go to column 4 and characters 19-20 go to
                        ' column 1.
                        MemInfoTable_Bank7.Rows(Row).Item(4 - Col) = Mid(ReadReply, 13 + Col * 2, 2)
                    Next
                Else
                    MemInfoTable_Bank7.Rows(Row).Item(6) = "No Read"
                End If
                My.Forms.Cylator.DataGridView_DSTAES_Bank7.Refresh()
                Application.DoEvents()
            Next

        End With

    End Sub

    ''' <summary>
    ''' Sets the cell's ErrorText, which Write_Memory_Bank3 checks before sending a page. The value
    ''' is stored only when it passes.
    ''' </summary>
    Public Sub Validate_Write_Data_Bank3(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer, ByVal FormattedValue As String)

        With My.Forms.Cylator

            ' Cleared first, so correcting a value removes the earlier error.
            .DataGridView_DSTAES_Bank3.Rows(RowIndex).Cells(ColumnIndex).ErrorText = ""

            ' Only the byte columns 1 to 8 are checked or stored here.
            If ColumnIndex <= 8 And ColumnIndex > 0 Then
                If Len(FormattedValue) > 2 Then
                    .DataGridView_DSTAES_Bank3.Rows(RowIndex).Cells(ColumnIndex).ErrorText = "Input Error (more then 2 digits)!"
                Else
                    ' An empty value passes and is stored as empty.
                    If Len(FormattedValue) <> 0 Then
                        If Not Utility.IsHexStr(FormattedValue) Then .DataGridView_DSTAES_Bank3.Rows(RowIndex).Cells(ColumnIndex).ErrorText = "Not a valid hex number!"
                    End If
                End If

                If .DataGridView_DSTAES_Bank3.Rows(RowIndex).Cells(ColumnIndex).ErrorText = "" Then
                    ' A single digit is padded and upper-cased, so "a" becomes "0A". Two digits
                    ' are only upper-cased, so "3f" becomes "3F".
                    If Len(FormattedValue) = 1 Then MemInfoTable_Bank3.Rows(RowIndex).Item(ColumnIndex) = UCase("0" + FormattedValue) Else _
                            MemInfoTable_Bank3.Rows(RowIndex).Item(ColumnIndex) = UCase(FormattedValue)
                    .DataGridView_DSTAES_Bank3.Refresh()
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Same rules as bank 3, but for byte columns 1 to 4.
    ''' </summary>
    Public Sub Validate_Write_Data_Bank7(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer, ByVal FormattedValue As String)

        With My.Forms.Cylator

            .DataGridView_DSTAES_Bank7.Rows(RowIndex).Cells(ColumnIndex).ErrorText = ""

            If ColumnIndex <= 4 And ColumnIndex > 0 Then
                If Len(FormattedValue) > 2 Then
                    .DataGridView_DSTAES_Bank7.Rows(RowIndex).Cells(ColumnIndex).ErrorText = "Input Error (more then 2 digits)!"
                Else
                    If Len(FormattedValue) <> 0 Then
                        If Not Utility.IsHexStr(FormattedValue) Then .DataGridView_DSTAES_Bank7.Rows(RowIndex).Cells(ColumnIndex).ErrorText = "Not a valid hex number!"
                    End If
                End If

                If .DataGridView_DSTAES_Bank7.Rows(RowIndex).Cells(ColumnIndex).ErrorText = "" Then
                    If Len(FormattedValue) = 1 Then MemInfoTable_Bank7.Rows(RowIndex).Item(ColumnIndex) = UCase("0" + FormattedValue) Else _
                            MemInfoTable_Bank7.Rows(RowIndex).Item(ColumnIndex) = UCase(FormattedValue)
                    .DataGridView_DSTAES_Bank7.Refresh()
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Sends a program command for each page with Program Enable checked, then shows the decoded
    ''' status per page.
    ''' </summary>
    Public Sub Write_Memory_Bank3()

        Dim PageData, ProgReply, StatCode, ProgCommand, StatusByte As String
        Dim Col As Integer
        Dim Row As Integer
        Dim BytesError, Attempt As Boolean
        Dim Pagecol, Statuscol As Color
        Dim ColorCol As Integer

        PageData = ""
        ProgReply = ""
        BytesError = False
        Attempt = False

        With My.Forms.Cylator

            ' ===================== Prepare columns for new frame ====================

            For Row = 0 To 12
                ' Only Status is cleared here. The byte cells keep the entered data that is about
                ' to be written.
                .DataGridView_DSTAES_Bank3.Item(9, Row).Style.BackColor = Color.White
                MemInfoTable_Bank3.Rows(Row).Item(9) = ""
            Next
            .DataGridView_DSTAES_Bank3.Refresh()

            ' ================== Program commmand for each enabled row ================

            For Row = 0 To 12
                ' Column 10 is Program Enable.
                If MemInfoTable_Bank3.Rows(Row).Item(10) = True Then
                    Attempt = True
                    BytesError = False

                    ' ========= Check if there are no error before sending to reader =========

                    For Col = 0 To 7
                        ' A page is sent only if none of its byte cells carries an ErrorText.
                        If .DataGridView_DSTAES_Bank3.Rows(Row).Cells(Col + 1).ErrorText <> "" Then BytesError = True
                    Next

                    If Not BytesError Then
                        PageData = ""

                        ' Builds the page Byte 0 first. With Byte 0 = "00" through Byte 7 = "77"
                        ' the result is "0011223344556677", the same order the read reply uses. An
                        ' empty cell adds no characters and shortens the string.
                        For Col = 0 To 7
                            PageData = MemInfoTable_Bank3.Rows(Row).Item(Col + 1) & PageData
                        Next

                        ProgCommand = .DSTAES_General_Program(3, CByte(Row), PageData)
                        ProgReply = .SendReceive_ReaderCommand(.Construct_DSTAES_ReaderCommand(ProgCommand, 14, True))
                        ' Mid on a short or "?" reply gives a short or empty string. The value is
                        ' used only after the length check below.
                        StatusByte = Mid(ProgReply, 29, 2)

                        If (ProgReply <> "?") And (Len(ProgReply) = 38) Then
                            StatCode = Decode_Memory_Access_Status_Codes("General Program", StatusByte, Pagecol, Statuscol)
                            MemInfoTable_Bank3.Rows(Row).Item(9) = StatCode
                            .DataGridView_DSTAES_Bank3.Item(9, Row).Style.BackColor = Statuscol
                            For ColorCol = 0 To 7
                                .DataGridView_DSTAES_Bank3.Item(ColorCol + 1, Row).Style.BackColor = Pagecol
                            Next
                        Else
                            MemInfoTable_Bank3.Rows(Row).Item(9) = "No Response"
                        End If
                        .DataGridView_DSTAES_Bank3.Refresh()
                    Else
                        MsgBox("Data Error exists, cannot write!")
                    End If
                End If
            Next

            ' This message appears only when no page had Program Enable checked.
            If Not Attempt Then MsgBox("No Page is enabled for writing!")

        End With

    End Sub

    ''' <summary>
    ''' Sends a lock command for each page with Lock Enable checked, using the lock bits from the
    ''' checkboxes.
    ''' </summary>
    Public Sub Lock_Memory_Bank3()

        Dim LockData, ProgReply, StatCode, StatusByte As String
        Dim Lock_Bits As Byte           ' 4 bits Lock bits are relevant
        Dim Row As Integer
        Dim Attempt As Boolean
        Dim Pagecol, Statuscol As Color
        Dim Col As Integer

        LockData = ""
        ProgReply = ""
        Attempt = False
        Lock_Bits = &H0

        With My.Forms.Cylator

            ' ===================== Prepare columns for new frame ====================

            For Row = 0 To 12
                .DataGridView_DSTAES_Bank3.Item(9, Row).Style.BackColor = Color.White
                MemInfoTable_Bank3.Rows(Row).Item(9) = ""
            Next
            .DataGridView_DSTAES_Bank3.Refresh()

            ' ================== Program Lock for each enabled row ================

            For Row = 0 To 12
                ' Column 11 is Lock Enable.
                If MemInfoTable_Bank3.Rows(Row).Item(11) = True Then
                    Attempt = True
                    Lock_Bits = &H0

                    ' The three checkboxes give bits 0 to 2, a value from 0 to 7, so CByte cannot
                    ' overflow. Every enabled page gets the same bits.
                    If .CheckBox_DSTAES_Bank3_Lock_Bit0.Checked Then Lock_Bits = CByte(Lock_Bits + 1)
                    If .CheckBox_DSTAES_Bank3_Lock_Bit1.Checked Then Lock_Bits = CByte(Lock_Bits + 2)
                    If .CheckBox_DSTAES_Bank3_Lock_Bit2.Checked Then Lock_Bits = CByte(Lock_Bits + 4)

                    ' No ErrorText check is made here, because the lock command takes no byte data
                    ' from the grid.
                    LockData = .DSTAES_General_Lock(3, CByte(Row), Lock_Bits)

                    ProgReply = .SendReceive_ReaderCommand(.Construct_DSTAES_ReaderCommand(LockData, 14, True))
                    StatusByte = Mid(ProgReply, 29, 2)

                    If (ProgReply <> "?") And (Len(ProgReply) = 38) Then
                        ' On a successful lock the page cells turn Wheat, the same color a later
                        ' read gives a locked page.
                        StatCode = Decode_Memory_Access_Status_Codes("General Lock", StatusByte, Pagecol, Statuscol)
                        MemInfoTable_Bank3.Rows(Row).Item(9) = StatCode
                        .DataGridView_DSTAES_Bank3.Item(9, Row).Style.BackColor = Statuscol
                        For Col = 0 To 7
                            .DataGridView_DSTAES_Bank3.Item(Col + 1, Row).Style.BackColor = Pagecol
                        Next
                    Else
                        MemInfoTable_Bank3.Rows(Row).Item(9) = "No Response"
                    End If
                    .DataGridView_DSTAES_Bank3.Refresh()
                End If
            Next

            If Not Attempt Then MsgBox("No Page is enabled for locking!")

        End With

    End Sub

    ''' <summary>
    ''' Sends a program command for each bank 7 page with Program Enable checked, the same way as
    ''' bank 3.
    ''' </summary>
    Public Sub Write_Memory_Bank7()

        Dim PageData, ProgReply, StatCode, ProgCommand, StatusByte As String
        Dim Col As Integer
        Dim Row As Integer
        Dim BytesError, Attempt As Boolean
        Dim Pagecol, Statuscol As Color
        Dim ColorCol As Integer

        PageData = ""
        ProgReply = ""
        BytesError = False
        Attempt = False

        With My.Forms.Cylator

            ' ===================== Prepare columns for new frame ====================

            For Row = 0 To 31
                .DataGridView_DSTAES_Bank7.Item(6, Row).Style.BackColor = Color.White
                MemInfoTable_Bank7.Rows(Row).Item(6) = ""
            Next
            .DataGridView_DSTAES_Bank7.Refresh()

            ' ================== Program command for each enabled row ================

            For Row = 0 To 31
                ' Column 7 is Program Enable.
                If MemInfoTable_Bank7.Rows(Row).Item(7) = True Then
                    Attempt = True
                    BytesError = False

                    ' ========= Check if there are no error before sending to reader =========

                    For Col = 0 To 3
                        If .DataGridView_DSTAES_Bank7.Rows(Row).Cells(Col + 1).ErrorText <> "" Then BytesError = True
                    Next

                    If Not BytesError Then
                        PageData = ""
                        ' Builds the 4-byte page Byte 0 first, in the same order the read reply
                        ' uses.
                        For Col = 0 To 3
                            PageData = MemInfoTable_Bank7.Rows(Row).Item(Col + 1) & PageData
                        Next

                        ProgCommand = .DSTAES_General_Program(7, CByte(Row), PageData)
                        ' 10 goes with the 30-character reply checked below.
                        ProgReply = .SendReceive_ReaderCommand(.Construct_DSTAES_ReaderCommand(ProgCommand, 10, True))
                        StatusByte = Mid(ProgReply, 21, 2)

                        If (ProgReply <> "?") And (Len(ProgReply) = 30) Then
                            StatCode = Decode_Memory_Access_Status_Codes("General Program", StatusByte, Pagecol, Statuscol)
                            MemInfoTable_Bank7.Rows(Row).Item(6) = StatCode
                            .DataGridView_DSTAES_Bank7.Item(6, Row).Style.BackColor = Statuscol
                            For ColorCol = 0 To 3
                                .DataGridView_DSTAES_Bank7.Item(ColorCol + 1, Row).Style.BackColor = Pagecol
                            Next
                        Else
                            MemInfoTable_Bank7.Rows(Row).Item(6) = "No Response"
                        End If
                        .DataGridView_DSTAES_Bank7.Refresh()
                    Else
                        MsgBox("Data Error exists, cannot write!")
                    End If
                End If
            Next

            If Not Attempt Then MsgBox("No Page is enabled for writing!")

        End With

    End Sub

    ''' <summary>
    ''' Sends a lock command for each bank 7 page with Lock Enable checked, the same way as bank 3.
    ''' </summary>
    Public Sub Lock_Memory_Bank7()

        Dim LockData, ProgReply, StatCode, StatusByte As String
        Dim Lock_Bits As Byte           ' 4 bits Lock bits are relevant
        Dim Row As Integer
        Dim Attempt As Boolean
        Dim Pagecol, Statuscol As Color
        Dim Col As Integer

        LockData = ""
        ProgReply = ""
        Attempt = False
        Lock_Bits = &H0

        With My.Forms.Cylator

            ' ===================== Prepare columns for new frame ====================

            For Row = 0 To 31
                .DataGridView_DSTAES_Bank7.Item(6, Row).Style.BackColor = Color.White
                MemInfoTable_Bank7.Rows(Row).Item(6) = ""
            Next
            .DataGridView_DSTAES_Bank7.Refresh()

            ' ================== Program Lock for each enabled row ================

            For Row = 0 To 31
                ' Column 8 is Lock Enable.
                If MemInfoTable_Bank7.Rows(Row).Item(8) = True Then
                    Attempt = True
                    Lock_Bits = &H0

                    ' The bank 7 checkboxes give a value from 0 to 7, and it is applied to every
                    ' enabled page.
                    If .CheckBox_DSTAES_Bank7_Lock_Bit0.Checked Then Lock_Bits = CByte(Lock_Bits + 1)
                    If .CheckBox_DSTAES_Bank7_Lock_Bit1.Checked Then Lock_Bits = CByte(Lock_Bits + 2)
                    If .CheckBox_DSTAES_Bank7_Lock_Bit2.Checked Then Lock_Bits = CByte(Lock_Bits + 4)

                    LockData = .DSTAES_General_Lock(7, CByte(Row), Lock_Bits)

                    ProgReply = .SendReceive_ReaderCommand(.Construct_DSTAES_ReaderCommand(LockData, 10, True))
                    StatusByte = Mid(ProgReply, 21, 2)

                    If (ProgReply <> "?") And (Len(ProgReply) = 30) Then
                        StatCode = Decode_Memory_Access_Status_Codes("General Lock", StatusByte, Pagecol, Statuscol)
                        MemInfoTable_Bank7.Rows(Row).Item(6) = StatCode
                        .DataGridView_DSTAES_Bank7.Item(6, Row).Style.BackColor = Statuscol
                        For Col = 0 To 3
                            .DataGridView_DSTAES_Bank7.Item(Col + 1, Row).Style.BackColor = Pagecol
                        Next
                    Else
                        MemInfoTable_Bank7.Rows(Row).Item(6) = "No Response"
                    End If
                    .DataGridView_DSTAES_Bank7.Refresh()
                End If
            Next

            If Not Attempt Then MsgBox("No Page is enabled for locking!")

        End With

    End Sub

#End Region

End Class
