Imports ScopeControl

''' <summary>
''' J1 start and licence, J2 registration, J28 About, J29 Help, J30 Exit.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsEulaThenDemoModeWithTenWaves()
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.Start()
                   Assert.Equal("True", GetSetting("ScopeComm", "E", "38505", "False"))
                   Assert.Contains("ScopeComm will run in Demo Mode.", Ui.Messages)
                   Assert.Equal("Contoso ScopeComm: Demo Mode", main.Text)
                   Assert.True(main.Lbl_Demo.Visible)
                   Assert.StartsWith("Notice:", main.StatusBar1.Panels(1).Text)
                   Assert.Contains("ScopeComm Program has been opened.", Form1.Frm_Log.Txt_Log.Text)
                   For Each item In {main.Mnu_AutoScale, main.Mnu_AutoSave, main.Mnu_WaveMath, main.Mnu_AdvOps, main.Mnu_LiveView, main.Mnu_PerMeas, main.Mnu_SendData, main.Mnu_PopSave, main.Mnu_PopCopy, main.Mnu_AddData}
                       Assert.False(item.Enabled, item.Text)
                   Next
                   Dim charts = {main.Chart1, main.Chart2, main.Chart3, main.Chart4, main.Chart5, main.Chart6, main.Chart7, main.Chart8, main.Chart9, main.Chart10}
                   For Each c In charts
                       Dim data = CType(c.ChartData, Single(,))
                       Assert.Equal(1023, c.ColumnCount)
                       Assert.True(data.Cast(Of Single).Any(Function(v) v <> 0))
                   Next
                   Assert.Equal(-1.0F * CType(charts(0).ChartData, Single(,))(1, 700), CType(charts(8).ChartData, Single(,))(1, 700), 3)
                   Ui.Finish(main)
                   Assert.Contains("Thank you for trying the ScopeComm Demo.", Ui.Messages)
               End Sub)
    End Sub

End Class
