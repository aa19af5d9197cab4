''' <summary>
''' The tests drive the Setup Mode sub-tab of the TX Protocol page. OnSetupTab opens that sub-tab,
''' then runs the body with the form and its clsSetup_Mode control. In a Finally it resets the
''' register to index 0, the value to 00 and the sub-tab to Legacy, so that later tests start from
''' the same frame. Pick selects a register by its hex address. The register choice and the Read or
''' Write option build the frame in TB_MR_TX_Data, and Button_Send exchanges it and fills the reply
''' and decoded boxes. The second test sets ReturnValues directly to drive the decoding without
''' sending.
''' </summary>
Public Class SetupModeTests

    ''' <summary>Opens TX Protocol > Setup Mode, runs body, then goes back to the Legacy sub-tab.</summary>
    Private Shared Sub OnSetupTab(ByVal body As Action(Of Global.Cylator.Cylator, Global.Cylator.clsSetup_Mode))
        UI.Run(Sub(f)
                   f.TabControl_Main.SelectedTab = f.TabPage_TX_Protocol
                   f.TabControl_TX_Protocol_Selection.SelectedIndex = 3
                   Try
                       body(f, f.Setup_Mode1)
                   Finally
                       f.Setup_Mode1.ComboBox_Register.SelectedIndex = 0
                       f.Setup_Mode1.TextBox_Value.Text = "00"
                       f.TabControl_TX_Protocol_Selection.SelectedIndex = 0
                   End Try
               End Sub)
    End Sub

    Private Shared Sub Pick(ByVal sm As Global.Cylator.clsSetup_Mode, ByVal register As String)
        ' FindString returns -1 when no entry starts with the text, and SelectedIndex -1 leaves
        ' nothing selected.
        sm.ComboBox_Register.SelectedIndex = sm.ComboBox_Register.FindString("0x" & register)
    End Sub

    <Fact>
    Public Sub SetupModeReadsAndWritesTheReaderThroughSend()
        OnSetupTab(Sub(f, sm)
                       ' File.Exists checks a path relative to the working directory.
                       Assert.True(IO.File.Exists("COM1"), "COM1 missing: run through stubs/run-with-reader.sh")
                       ' Register index 0 in short read form: length 02, BCC 02 Xor 83 Xor 00 =
                       ' 81.
                       Assert.Equal("0102830081", f.TB_MR_TX_Data.Text)
                       f.Button_Send.PerformClick()
                       Assert.Equal("0207", sm.TextBox_Reply.Text)
                       Assert.Contains("V2.07", sm.TextBox_Decoded.Text)

                       Pick(sm, "45")
                       sm.RadioButton_Write.Checked = True
                       sm.TextBox_Value.Text = "0a"
                       Assert.Equal("0A", sm.TextBox_Value.Text)
                       ' A lower-case value is turned into upper case. The BCC is 03 Xor 83 Xor 45
                       ' Xor 0A = CF.
                       Assert.Equal("010383450ACF", f.TB_MR_TX_Data.Text)
                       sm.TextBox_Value.Text = "0G"
                       Assert.Equal(Drawing.Color.Tomato, sm.TextBox_Value.BackColor)
                       ' A value that is not hex turns the box Tomato and leaves the last valid
                       ' frame in place.
                       Assert.Equal("010383450ACF", f.TB_MR_TX_Data.Text)
                       f.Button_Send.PerformClick()
                       Assert.Equal("Write accepted", sm.TextBox_Decoded.Text)

                       sm.RadioButton_Read.Checked = True
                       ' The read frame carries FF in the value place, giving BCC 03 Xor 83 Xor 45
                       ' Xor FF = 3A.
                       Assert.Equal("01038345FF3A", f.TB_MR_TX_Data.Text)
                       f.Button_Send.PerformClick()
                       Assert.Equal("0A", sm.TextBox_Reply.Text)
                       ' The reply 0A is 10, so the decoded text shows 10ms.
                       Assert.Contains("10ms", sm.TextBox_Decoded.Text)
                       ' The stand-in's 50 ms back, for the tests after this one.
                       sm.RadioButton_Write.Checked = True
                       sm.TextBox_Value.Text = "32"
                       f.Button_Send.PerformClick()
                   End Sub)
    End Sub

    <Fact>
    Public Sub SetupModeRepliesThatAreNotAValue()
        OnSetupTab(Sub(f, sm)
                       ' SIG_IN_0 is a 1-byte register read in the short form.
                       Pick(sm, "47")
                       ' The BCC is 02 Xor 83 Xor 47 = C6.
                       Assert.Equal("01028347C6", f.TB_MR_TX_Data.Text)

                       ' Button_Send hands Mid("RX error", 5, 2) on a failed exchange; OKT's
                       ' GenStr would throw on it.
                       Pick(sm, "45")
                       sm.ReturnValues = "rr"
                       Assert.Equal("Communication error", sm.TextBox_Decoded.Text)

                       ' GenStr_Serial_Port_Speed turns its argument into "COM Error" on a bad length.
                       Pick(sm, "40")
                       sm.ReturnValues = "0102"
                       Assert.Equal("Length Error", sm.TextBox_Decoded.Text)
                       ' The reply box keeps the raw value even when decoding reports a length
                       ' error.
                       Assert.Equal("0102", sm.TextBox_Reply.Text)

                       sm.RadioButton_Write.Checked = True
                       sm.ReturnValues = "01"
                       Assert.Equal("Write accepted", sm.TextBox_Decoded.Text)

                       ' A multi-byte register cannot be written: back to its read frame.
                       Pick(sm, "03")
                       Assert.False(sm.RadioButton_Write.Checked)
                       ' Write is turned off, and the read frame's BCC is 02 Xor 83 Xor 03 = 82.
                       Assert.Equal("0102830382", f.TB_MR_TX_Data.Text)
                   End Sub)
    End Sub

End Class
