Public Class EmvTests

    ''' <summary>
    ''' Presses Start; a timer presses it again (Stop, as a user would) once the loop count reaches
    ''' stopAt, or after five seconds. Returns the loop count seen when it pressed, or "" if the run
    ''' ended by itself.
    ''' </summary>
    Private Shared Function Run(ByVal f As Global.Cylator.Cylator, ByVal stopAt As Integer) As String
        Dim pressed = ""
        Dim until = Now.AddSeconds(5)
        Dim t As New Windows.Forms.Timer With {.Interval = 10}
        AddHandler t.Tick, Sub()
                               If Val(f.TB_EMV_LoopCount.Text) >= stopAt Or Now > until Then
                                   t.Stop()
                                   pressed = f.TB_EMV_LoopCount.Text
                                   f.Button_EMV_Reader_Send.PerformClick()
                               End If
                           End Sub
        t.Start()
        f.Button_EMV_Reader_Send.PerformClick()
        t.Dispose()
        Return pressed
    End Function

    <Fact>
    Public Sub LoopCountsRunsAndErrorsAndStopsOnError()
        Job(Sub(f)
                f.TabControl_Main.SelectedTab = f.TabPage1_EMV
                f.ComboBox_EMV_SelectCommand.SelectedItem = "Charge only read"
                Assert.Equal("0102083238", f.TB_EMV_Reader_Command.Text)
                f.CB_EMV_Reader_Continuous.Checked = True

                ' First response as reference: every loop matches, until Stop.
                f.CheckBox_EMV_FirstResponseReference.Checked = True
                f.CB_EMV_Reader_StopOnError.Checked = False
                f.TB_EMV_Reader_RX_Reference.Text = ""
                Dim stoppedAt = Run(f, 3)
                Assert.True(Val(stoppedAt) >= 3, "stopped at loop " & stoppedAt)
                ' R/W transponder, status 1Dh, its CRC 5A3Ch low byte first, ID 0123456789ABCDEF.
                Assert.Equal("010B1D3C5A0123456789ABCDEF70", f.TB_EMV_Reader_RX.Text)
                Assert.Equal(f.TB_EMV_Reader_RX.Text, f.TB_EMV_Reader_RX_Reference.Text)
                Assert.Equal({stoppedAt, "0"}, {f.TB_EMV_LoopCount.Text, f.TB_EMV_ErrorCount.Text})
                Assert.Equal(Color.LightGreen, f.TB_EMV_Reader_RX_Reference.BackColor)
                Assert.Equal("Start", f.Button_EMV_Reader_Send.Text)

                ' Another reference with Stop on Error: the first loop counts an error and ends the run.
                f.CheckBox_EMV_FirstResponseReference.Checked = False
                f.CB_EMV_Reader_StopOnError.Checked = True
                f.TB_EMV_Reader_RX_Reference.Text = "010B1D"
                Assert.Equal("", Run(f, 20))
                Assert.Equal({"1", "1"}, {f.TB_EMV_LoopCount.Text, f.TB_EMV_ErrorCount.Text})
                Assert.Equal(Color.Tomato, f.TB_EMV_Reader_RX_Reference.BackColor)
                Assert.Equal("Start", f.Button_EMV_Reader_Send.Text)
            End Sub)
    End Sub

End Class
