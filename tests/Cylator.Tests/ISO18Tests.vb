Public Class ISO18Tests

    <Fact>
    Public Sub DataModeSwitchKeepsEachModesLastData()
        UI.Run(Sub(f)
                   f.TabControl_Main.SelectedTab = f.TabPage_ISO18000
                   f.RadioButton_ISO18_DM80.Checked = True
                   ' The 80-bit default survived the change raised during InitializeComponent.
                   Assert.Equal("12341234567890ABCDEF", f.TextBox_ISO18_ProgData.Text)
                   Assert.Equal(20, f.TextBox_ISO18_ProgData.MaxLength)
                   Assert.False(f.TextBox_ISO18_ProgCRC.Visible)
                   f.TextBox_ISO18_ProgData.Text = "00112233445566778899"
                   f.RadioButton_ISO18_DM64.Checked = True
                   Assert.Equal("1234567890ABCDEF", f.TextBox_ISO18_ProgData.Text)
                   Assert.Equal(16, f.TextBox_ISO18_ProgData.MaxLength)
                   Assert.True(f.TextBox_ISO18_ProgCRC.Visible)
                   f.RadioButton_ISO18_DM80.Checked = True
                   Assert.Equal("00112233445566778899", f.TextBox_ISO18_ProgData.Text)
                   f.RadioButton_ISO18_DM64.Checked = True
               End Sub)
    End Sub

End Class
