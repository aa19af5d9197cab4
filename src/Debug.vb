''' <summary>
''' Simulates a reader for debugging by loading request/response pairs from a CSV file into a fixed
''' table and then answering each request from that table, or with text typed into the form.
''' LoadData fills SimData and sets SimDataEnd, and SearchConvertData reads only entries 0 through
''' SimDataEnd, so a new load replaces what is searched.
''' </summary>
Public Class Debug

#Region " Class Data "

    Private Const ResponseFile As Integer = 1
    Private Const MaxData As Integer = 100

    Private Structure structSimData
        Public DataToReader As String
        Public DataFromReader As String
        Public Comment As String
    End Structure
    Private SimData(MaxData) As structSimData
    Private SimDataEnd As Integer

#End Region

    Private Sub TextBox_ReaderSim_DataFromHost_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_ReaderSim_DataFromHost.TextChanged
        ' Echoes only the first two characters of the host data, e.g. "0A12" shows "0A".
        TextBox_ReaderSim_DataToHost.Text = Mid(TextBox_ReaderSim_DataFromHost.Text, 1, 2)
    End Sub
    Private Sub Button_ReaderSim_OpenFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_ReaderSim_OpenFile.Click
        LoadData()
    End Sub
    Private Sub LoadData()
        Dim TmpStr() As String
        Dim Count As Integer = 0
        Dim FileDialog As New OpenFileDialog()
        FileDialog.Title = "Get File"
        FileDialog.Filter = "Files (*.csv)|*.csv|All Files (*.*)|*.*"
        If FileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = System.IO.Path.GetFileName(FileDialog.FileName)
        Else
            Exit Sub
        End If

        ' READ FROM CSV IF THE FILES EXISTS
        If System.IO.File.Exists(FileDialog.FileName) Then
            FileOpen(ResponseFile, FileDialog.FileName, OpenMode.Input)
            TextBox_ReaderSim_FileContent.Text = ""
            ' Stops at end of file or once MaxData entries are stored; lines that are skipped do
            ' not count toward the limit.
            Do While (Not EOF(ResponseFile)) And (Count < MaxData)
                Dim TmpDataLine As String = LineInput(ResponseFile)
                With TextBox_ReaderSim_FileContent
                    ' The display was cleared above, so it shows this file only, as SimData holds it.
                    .Text &= TmpDataLine & vbCrLf
                End With
                TextBox_ReaderSim_FileContent.Select(TextBox_ReaderSim_FileContent.Text.Length, 0)
                TextBox_ReaderSim_FileContent.ScrollToCaret()
                ' Lines of two characters or fewer are still shown but store no entry.
                If Len(TmpDataLine) <= 2 Then Continue Do
                TmpStr = TmpDataLine.Split(","c)
                If TmpStr.Length < 3 Then Continue Do

                ' Each stored line needs at least three comma fields, a shorter one stores no
                ' entry; the first two lose their first two characters, e.g. "AB1234" becomes "1234".
                SimData(Count).DataToReader = Mid(TmpStr(0), 3, Len(TmpStr(0)))
                SimData(Count).DataFromReader = Mid(TmpStr(1), 3, Len(TmpStr(1)))
                SimData(Count).Comment = TmpStr(2)
                Count += 1
            Loop
            FileClose(ResponseFile)
            ' A file with no usable lines gives -1, so the search loop then runs zero times.
            SimDataEnd = Count - 1
        Else
            MsgBox("File Does Not Exist")
        End If
    End Sub
    Public Sub SearchConvertData(ByVal DataToReader As Object, ByRef DataFromReader As Object)

        If RadioButton_ReaderSim_Direct.Checked Then
            DataFromReader = TextBox_ReaderSim_DirectData.Text
        Else
            For i As Integer = 0 To SimDataEnd
                ' There is no early exit, so with duplicate requests the last matching row wins.
                If SimData(i).DataToReader = DataToReader Then DataFromReader = SimData(i).DataFromReader
            Next
        End If
        ' The ByRef value keeps whatever the caller passed unless a match or the direct text
        ' replaces it; only an empty result falls back to the fixed default.
        If DataFromReader = "" Then
            DataFromReader = "01010302"
        End If
    End Sub
End Class
