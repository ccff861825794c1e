''' <summary>
''' Tests that starting the program through Main either opens the main form on its first tab with
''' the fixture's two sites loaded and closes it on exit, or shows a connection message and opens no
''' form once the accounting-server setup row is altered.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainShowsTheMainFormOnTheReceiptsTabWithTheSitesAndEndsOnExit()
        LoadFixture()
        Dim tab = -1, sites = 0, site As Object = Nothing
        ' Values are read inside the callback, while Main's form is still open.
        RunMain(Sub(f)
                    tab = f.tabsetting.SelectedTabIndex
                    sites = f.cmbSaup_sunap.Items.Count
                    site = f.cmbSaup_sunap.SelectedValue
                End Sub)
        Assert.Equal(0, tab)
        Assert.Equal(2, sites)
        Assert.Equal("01", site)
        Assert.Empty(Application.OpenForms.OfType(Of frmAcctInterface))
    End Sub

    <Fact>
    Public Sub MainStopsWithItsMessageWhenTheAccountingServerRefuses()
        LoadFixture()
        Support.Rows("UPDATE setup SET su_value = 'Y,a,127.0.0.1,1,dzicube' WHERE su_kwamok = '00' AND su_no = '199'")
        Try
            Dim said = Run(AddressOf modAcctInterface.Main)
            Assert.Contains("더존 서버와 연결을 확인하세요!", said)
            Assert.Empty(Application.OpenForms.OfType(Of frmAcctInterface))
        Finally
            ' Restoring in Finally keeps a failed assertion from leaving the altered setting for
            ' later tests.
            Support.Rows("UPDATE setup SET su_value = 'Y,a,127.0.0.1,14330,dzicube' WHERE su_kwamok = '00' AND su_no = '199'")
        End Try
    End Sub

End Class
