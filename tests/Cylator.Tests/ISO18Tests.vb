''' <summary>
''' One test drives the ISO 18000 tab through UI.Run. It checks the transponder type, then programs
''' and reads 64-bit data together with its CRC. It then switches to 80-bit mode and back, and shows
''' that each data mode keeps its own program text. After that it programs a value in 80-bit mode
''' and returns to 64-bit mode.
''' </summary>
Public Class ISO18Tests

    <Fact>
    Public Sub ProgThenReadInBothDataModesAndTheModeSwitchKeepsEachModesData()
        UI.Run(Sub(f)
                   f.TabControl_Main.SelectedTab = f.TabPage_ISO18000
                   ' Prog is asserted enabled only after Check Type has reported an R/W
                   ' transponder.
                   f.Button_ISO18_CheckType.PerformClick()
                   Assert.Equal("R/W Transponder", f.TB_ISO18_TrpType.Text)
                   Assert.True(f.RadioButton_ISO18_RW.Checked)
                   Assert.True(f.Button_ISO18_Prog.Enabled)

                   ' Sixteen hex digits fill the 64-bit MaxLength of 16 that is asserted later.
                   f.TextBox_ISO18_ProgData.Text = "1122334455667788"
                   f.Button_ISO18_Prog.PerformClick()
                   Assert.Equal("OK", f.TextBox_ISO18_ProgStatus.Text)
                   ' CRC-16 8408h reflected, start 0, over 11 22 .. 88: 7439h, low byte first.
                   Assert.Equal("3974", f.TextBox_ISO18_ProgCRC.Text)
                   f.Button_ISO18_Read.PerformClick()
                   Assert.Equal("1122334455667788", f.TextBox_ISO18_ReadData.Text)
                   Assert.Equal("3974", f.TextBox_ISO18_ReadCRC.Text)

                   f.RadioButton_ISO18_DM80.Checked = True
                   ' The 80-bit default survived the change raised during InitializeComponent.
                   Assert.Equal("12341234567890ABCDEF", f.TextBox_ISO18_ProgData.Text)
                   Assert.Equal(20, f.TextBox_ISO18_ProgData.MaxLength)
                   Assert.False(f.TextBox_ISO18_ReadCRC.Visible)
                   ' Twenty hex digits fill the 80-bit MaxLength of 20 exactly.
                   f.TextBox_ISO18_ProgData.Text = "00112233445566778899"
                   f.Button_ISO18_Prog.PerformClick()
                   Assert.Equal("OK", f.TextBox_ISO18_ProgStatus.Text)
                   f.Button_ISO18_Read.PerformClick()
                   Assert.Equal("00112233445566778899", f.TextBox_ISO18_ReadData.Text)

                   f.RadioButton_ISO18_DM64.Checked = True
                   ' Going back to 64-bit mode brings back the text programmed in that mode, not
                   ' the 80-bit one.
                   Assert.Equal("1122334455667788", f.TextBox_ISO18_ProgData.Text)
                   Assert.Equal(16, f.TextBox_ISO18_ProgData.MaxLength)
                   Assert.True(f.TextBox_ISO18_ReadCRC.Visible)
                   f.RadioButton_ISO18_DM80.Checked = True
                   Assert.Equal("00112233445566778899", f.TextBox_ISO18_ProgData.Text)

                   ' Leaves the stand-in's transponder as the other tests expect it.
                   f.TextBox_ISO18_ProgData.Text = "3C5A0123456789ABCDEF"
                   f.Button_ISO18_Prog.PerformClick()
                   f.RadioButton_ISO18_DM64.Checked = True
               End Sub)
    End Sub

End Class
