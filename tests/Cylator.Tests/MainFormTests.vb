Public Class MainFormTests

    <Fact>
    Public Sub MainWindowComesUpWithItsTabsAndTheLegacyFrame()
        UI.Run(Sub(f)
                   Assert.Equal(9, f.TabControl_Main.TabPages.Count)
                   Assert.Equal("0102083238", f.TB_MR_TX_Data.Text)
               End Sub)
    End Sub

End Class
