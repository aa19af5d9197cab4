' Shows serial traffic in a two-column grid, with sent text in column 0 and received text in
' column 1, optionally split into two-character groups. Disp_TX_Data and Disp_New_RX_Data add a
' row and fill it. Disp_RX_Data adds no row and writes a reply beside the last sent entry, so it
' relies on an earlier add. Toggling the byte-view checkbox reformats every existing row through
' SepBytes or ConcatBytes, while new text follows the current checkbox state. Cell formatting
' builds tooltips that check sent frames.
Imports System.Windows.Forms
Public Class clsComWindow


    Private Sub ComWindow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub clsComWindow_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Finds the grid's own vertical scrollbar among its child controls. When it is visible, 10
        ' pixels come off the column width so both halves fit beside it. For example, a 600-pixel
        ' grid gives columns of 290 with the scrollbar and 300 without.
        Dim verticalScrollBar As VScrollBar = DGV_SerPortCom.Controls.OfType(Of VScrollBar)().SingleOrDefault()


        If verticalScrollBar.Visible Then
            DGV_TX_Data.Width = DGV_SerPortCom.Width / 2 - 10
        Else
            DGV_TX_Data.Width = DGV_SerPortCom.Width / 2
        End If
        ' Both columns share one width, so the received column always mirrors the sent one.
        DGV_RX_Data.Width = DGV_TX_Data.Width

    End Sub

    Sub Disp_TX_Data(ByVal TX_Data As String, ByVal TextColor As Color)

        Dim X_String As String = ""

        ' The row is added first, and the text then goes into the row at RowCount - 2, which is
        ' one above the grid's last row.
        DGV_SerPortCom.Rows.Add()
        If CheckBox_ByteView.Checked = True Then
            ' Groups the text in pairs, each followed by a space. For example, "0102A0" becomes
            ' "01 02 A0 ", and an odd-length "ABC" becomes "AB C ".
            For i As Integer = 1 To Len(TX_Data) Step 2
                X_String += Mid(TX_Data, i, 2) + " "
            Next
        Else
            X_String = TX_Data
        End If
        Me.DGV_SerPortCom.Rows(DGV_SerPortCom.RowCount - 2).Cells(0).Value = X_String
        ' Scrolls so the newest entry is in view.
        DGV_SerPortCom.FirstDisplayedScrollingRowIndex = DGV_SerPortCom.RowCount - 1
        ' The colour applies to the whole row, so a reply written into it later takes the same
        ' colour.
        DGV_SerPortCom.Rows(DGV_SerPortCom.RowCount - 2).DefaultCellStyle.ForeColor = TextColor
        Dim verticalScrollBar As VScrollBar = DGV_SerPortCom.Controls.OfType(Of VScrollBar)().SingleOrDefault()


        If verticalScrollBar.Visible Then
            DGV_TX_Data.Width = DGV_SerPortCom.Width / 2 - 10
        Else
            DGV_TX_Data.Width = DGV_SerPortCom.Width / 2
        End If
        DGV_RX_Data.Width = DGV_TX_Data.Width

    End Sub

    Sub Disp_RX_Data(ByVal RX_Data As String)

        Dim X_String As String = ""
        If CheckBox_ByteView.Checked = True Then
            For i As Integer = 1 To Len(RX_Data) Step 2
                X_String += Mid(RX_Data, i, 2) + " "
            Next
        Else
            X_String = RX_Data
        End If
        ' Writes into column 1 of the row the last add created, pairing this reply with that
        ' command instead of starting a new line. The column widths are not recalculated here.
        Me.DGV_SerPortCom.Rows(DGV_SerPortCom.RowCount - 2).Cells(1).Value = X_String
        DGV_SerPortCom.FirstDisplayedScrollingRowIndex = DGV_SerPortCom.RowCount - 1

    End Sub

    Sub Disp_New_RX_Data(ByVal RX_Data As String)

        Dim X_String As String = ""

        DGV_SerPortCom.Rows.Add()
        If CheckBox_ByteView.Checked = True Then
            For i As Integer = 1 To Len(RX_Data) Step 2
                X_String += Mid(RX_Data, i, 2) + " "
            Next
        Else
            X_String = RX_Data
        End If
        ' Column 0 of this new row stays empty, because this path records received data with no
        ' matching send.
        Me.DGV_SerPortCom.Rows(DGV_SerPortCom.RowCount - 2).Cells(1).Value = X_String
        DGV_SerPortCom.FirstDisplayedScrollingRowIndex = DGV_SerPortCom.RowCount - 1

        Dim verticalScrollBar As VScrollBar = DGV_SerPortCom.Controls.OfType(Of VScrollBar)().SingleOrDefault()


        If verticalScrollBar.Visible Then
            DGV_TX_Data.Width = DGV_SerPortCom.Width / 2 - 10
        Else
            DGV_TX_Data.Width = DGV_SerPortCom.Width / 2
        End If
        DGV_RX_Data.Width = DGV_TX_Data.Width

    End Sub


    Public Sub SepBytes()

        Dim Cadena As String = ""
        Dim Cadena_SByte As String = ""
        For Each DGV_Row As DataGridViewRow In DGV_SerPortCom.Rows

            Cadena_SByte = ""
            ' CStr turns an empty cell into "", so the inner loop does not run and the cell
            ' becomes an empty string.
            Cadena = CStr(DGV_Row.Cells(0).Value)
            For i As Integer = 1 To Len(Cadena) Step 2
                Cadena_SByte += Mid(Cadena, i, 2) + " "
            Next
            ' The pairing assumes the cell holds unspaced text, which ConcatBytes or a
            ' non-byte-view display produces.
            DGV_Row.Cells(0).Value = Cadena_SByte

            Cadena_SByte = ""
            Cadena = CStr(DGV_Row.Cells(1).Value)
            For i As Integer = 1 To Len(Cadena) Step 2
                Cadena_SByte += Mid(Cadena, i, 2) + " "
            Next
            DGV_Row.Cells(1).Value = Cadena_SByte

        Next

    End Sub

    Public Sub ConcatBytes()

        For Each DGV_Row As DataGridViewRow In Me.DGV_SerPortCom.Rows

            ' Empty cells are skipped, because calling ToString on Nothing would fail.
            If DGV_Row.Cells(0).Value IsNot Nothing Then
                ' Removing every space reverses the grouping done by SepBytes.
                DGV_Row.Cells(0).Value = DGV_Row.Cells(0).Value.ToString().Replace(" ", "")
            End If
            If DGV_Row.Cells(1).Value IsNot Nothing Then
                DGV_Row.Cells(1).Value = DGV_Row.Cells(1).Value.ToString().Replace(" ", "")
            End If

        Next

    End Sub

    Private Sub Button_SepBytes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Reformats all rows the same way that checking the byte-view box does.
        SepBytes()

    End Sub

    Private Sub CheckBox_ByteView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ByteView.CheckedChanged

        If CheckBox_ByteView.Checked = True Then
            SepBytes()
        Else
            ConcatBytes()
        End If

    End Sub

    Private Sub CheckBox_HideWindow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_HideWindow.CheckedChanged

        If CheckBox_HideWindow.Checked = True Then
            ' Clearing the box before hiding lets it act as a one-shot button that is unchecked
            ' when the form returns. The event this raises does nothing, because Checked is then
            ' False.
            CheckBox_HideWindow.Checked = False
            Me.Hide()
        End If

    End Sub

    Sub DGV_SerPortCom_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV_SerPortCom.CellFormatting

        If DGV_SerPortCom.Columns("DGV_TX_Data") IsNot Nothing Then

            If e.ColumnIndex = DGV_SerPortCom.Columns("DGV_TX_Data").Index AndAlso e.Value IsNot Nothing Then
                Dim DGV_TX As DataGridViewCell = Me.DGV_SerPortCom.Rows(e.RowIndex).Cells(e.ColumnIndex)
                DGV_TX.ToolTipText = ""
                ' Spaces are removed so the checks read the same in either view.
                Dim TX_Cadena As String = e.Value.ToString().Replace(" ", "")

                If Mid(TX_Cadena, 1, 2) <> "01" Then
                    DGV_TX.ToolTipText = "Startbyte is not '01'"
                Else
                    ' Compares HexToByte of the second character pair with the frame's byte count
                    ' minus 3. For example, "01 03 80 01 AA BB" is 12 characters, or 6 bytes, so 6
                    ' - 3 = 3 matches the length byte 03.
                    If HexToByte(Mid(TX_Cadena, 3, 2)) <> (Len(TX_Cadena) / 2) - 3 Then
                        DGV_TX.ToolTipText = "Length Byte does not match command length."
                    End If
                End If

                ' Protocol text is added only when the frame is longer than 6 characters, which
                ' ensures the third pair exists.
                If Len(TX_Cadena) > 6 Then
                    Dim Protocol As String = Mid(TX_Cadena, 5, 2)
                    If Protocol = "80" Then
                        ' Text for protocol 80 is appended, so any start-byte or length warning
                        ' stays in the tooltip.
                        DGV_TX.ToolTipText += "ECM  protocol"
                        DGV_TX.ToolTipText += vbCrLf + "Single Mode"

                        If Len(TX_Cadena) > 8 Then

                            ' The fourth pair selects the device text. Any unlisted value falls to
                            ' the unknown case.
                            Select Case Mid(TX_Cadena, 7, 2)
                                Case "00"
                                    DGV_TX.ToolTipText += vbCrLf + "Device Type RO"

                                Case "01"
                                    DGV_TX.ToolTipText += vbCrLf + "Device Type R/W"

                                Case "02"
                                    DGV_TX.ToolTipText += vbCrLf + "Device Type MPT"

                                Case "03"
                                    DGV_TX.ToolTipText += vbCrLf + "Device Type HDX+ TMS37190"

                                Case "04"
                                    DGV_TX.ToolTipText += vbCrLf + "Device Type HDX+ TMS37190B"

                                Case "07"
                                    DGV_TX.ToolTipText += vbCrLf + "Device Type PaLFI TMS37157"

                                Case "11"
                                    DGV_TX.ToolTipText += vbCrLf + "Device Type OTP TMS37124"

                                Case "2F"
                                    DGV_TX.ToolTipText += vbCrLf + "Send Raw Data of last Command"

                                Case Else
                                    DGV_TX.ToolTipText += vbCrLf + "unknown Device Type"
                            End Select

                        End If
                    ElseIf Protocol = "81" Then
                        ' Protocols 81, 82 and 83 replace the tooltip, which discards any earlier
                        ' warning.
                        DGV_TX.ToolTipText = "ECM  protocol"

                    ElseIf Protocol = "82" Then
                        DGV_TX.ToolTipText = "ECM  protocol"

                    ElseIf Protocol = "83" Then
                        DGV_TX.ToolTipText = "SM  protocol"

                    End If
                End If

            End If

        End If

        If DGV_SerPortCom.Columns("DGV_RX_Data") IsNot Nothing Then

            If e.ColumnIndex = DGV_SerPortCom.Columns("DGV_RX_Data").Index AndAlso e.Value IsNot Nothing Then
                Dim DGV_RX As DataGridViewCell = Me.DGV_SerPortCom.Rows(e.RowIndex).Cells(e.ColumnIndex)
                DGV_RX.ToolTipText = ""
                ' Received cells get no decoding, and the tooltip simply repeats the cell value.
                DGV_RX.ToolTipText = e.Value
            End If

        End If

    End Sub


End Class
