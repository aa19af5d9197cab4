Public Class ExternalSRTests
    ' The stand-in loops the External SR data back: E0 and E3 answer their own data bytes, E1 and
    ' E2 the last byte sent with E1.

    ''' <summary>Every frame the tab sends while act runs, as its TX box shows them.</summary>
    Private Shared Function Sent(ByVal f As Global.Cylator.Cylator, ByVal act As Action) As List(Of String)
        Dim frames As New List(Of String)
        Dim seen As EventHandler = Sub() frames.Add(f.TB_ESR_TX_Data.Text)
        f.TB_ESR_TX_Data.Text = ""
        AddHandler f.TB_ESR_TX_Data.TextChanged, seen
        Try
            act()
        Finally
            RemoveHandler f.TB_ESR_TX_Data.TextChanged, seen
        End Try
        Return frames
    End Function

    <Fact>
    Public Sub TabSetsUpExchangesDataAndSendsTextCharacterByCharacter()
        Job(Sub(f)
                f.TB_ESR_RX_Data.Text = ""
                ' Entering sets up a 16-digit display without clock: E0 01, BCC 61.
                Assert.Equal("010383E00161", Sent(f, Sub() Enter(f, f.TabPage_ESR)).Last())
                Assert.Equal("01010100", f.TB_ESR_RX_Data.Text)
                Assert.True(f.RadioButton_ESR_Length_16.Checked)

                f.TB_ESR_DataIn_0xE1.Text = "" : f.TB_ESR_DataIn_0xE2.Text = "" : f.TB_ESR_DataIn_0xE3.Text = ""
                f.TB_ESR_DataOut_0xE1.Text = "5A"
                f.TB_ESR_DataOut_0xE3.Text = "1234"
                Assert.Equal({"010383E15A3B", "010283E263", "010483E3123442"},
                             Sent(f, Sub()
                                         f.Button_ESR_SendCmd_0xE1.PerformClick()
                                         f.Button_ESR_SendCmd_0xE2.PerformClick()
                                         f.Button_ESR_SendCmd_0xE3.PerformClick()
                                     End Sub))
                Assert.Equal({"5A", "5A", "1234"}, {f.TB_ESR_DataIn_0xE1.Text, f.TB_ESR_DataIn_0xE2.Text, f.TB_ESR_DataIn_0xE3.Text})

                ' One LCD text frame (E3 00 cc) per character.
                f.TB_ESR_LCD_Text.Text = "Hi!"
                Assert.Equal({"010483E300482C", "010483E300690D", "010483E3002145"}, Sent(f, Sub() f.Button_ESR_SendText.PerformClick()))
                Assert.Equal("0102002123", f.TB_ESR_RX_Data.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SetupFollowsLengthAndClockAndDataMustHaveItsLength()
        Job(Sub(f)
                Enter(f, f.TabPage_ESR)
                f.RadioButton_ESR_NoClock.Checked = True
                ' E0 parameter: bit 0 16 digits, bit 1 blinking clock.
                Assert.Equal({"010383E00060"}, Sent(f, Sub() f.RadioButton_ESR_Length_8.Checked = True))
                Assert.Equal({"010383E00262"}, Sent(f, Sub() f.RadioButton_ESR_WithClock.Checked = True))
                Assert.Equal({"010383E00363"}, Sent(f, Sub() f.RadioButton_ESR_Length_16.Checked = True))

                ' E1 takes exactly two hex digits and E3 four; anything else is refused unsent.
                f.TB_ESR_DataOut_0xE1.Text = "5A5"
                f.TB_ESR_DataOut_0xE3.Text = "123"
                Dim frames As List(Of String) = Nothing
                Dim boxes = Answered(Sub() frames = Sent(f, Sub()
                                                                f.Button_ESR_SendCmd_0xE1.PerformClick()
                                                                f.Button_ESR_SendCmd_0xE3.PerformClick()
                                                            End Sub))
                Assert.Equal({"Data byte error", "Data byte error"}, boxes)
                Assert.Empty(frames)
            End Sub)
    End Sub

End Class
