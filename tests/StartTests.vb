Imports Microsoft.Win32

''' <summary>
''' Joining the "Program" collection runs these tests one at a time on the shared registry and
''' forms.
''' </summary>
<Collection("Program")>
Public Class StartTests

    <Fact>
    Public Sub Start_WritesItsDefaultsAndShowsTheNamesFromTheRegistry()
        Dim main As frm_AutoShutdown = Start()
        ' Start empties the registry first, so this value can only be the default the program
        ' wrote back.
        Assert.Equal("COMPUTER SHOP NAME", Registry.GetValue(Dravinor, "AppShopName", Nothing))
        Assert.Equal("COMPUTER SHOP NAME", main.lbl_ShopName.Text)
        Assert.Equal("< INSERT COIN TO CONTINUE >", main.lbl_banner2.Text)
        Assert.Equal("Ver:" & main.AppVersion, main.lbl_appversion.Text)
        Assert.Equal("YES", main.AppRGBbar)

        ' Restart keeps the registry, and both names start with App, so they go to DRAVINOR.
        main = Restart("AppShopName=CORNER NET", "AppPcName=PC-7")
        Assert.Equal("CORNER NET", main.lbl_ShopName.Text)
        Assert.Equal("PC-7", main.lbl_PcName.Text)
    End Sub

    <Fact>
    Public Sub Start_FallsBackOnUnparsableNumbersAndReadsTheCoinCount()
        Dim coins As String = IO.Path.GetTempFileName()
        ' The trailing line break must not reach the label, which expects "7" alone.
        IO.File.WriteAllText(coins, "7" & vbCrLf)
        ' "soon" cannot be parsed, so the timer falls back to 60, while a rate of 2 is expected as
        ' 120 (2 × 60).
        Dim main As frm_AutoShutdown = Start("AppShutDownTime=soon", "AppCoinMinRate=2", "AppCoinCounterPath=" & coins)
        Assert.False(main.AppShutDownTimeTEST)
        Assert.Equal("60", main.lbl_ShutdownTimer.Text)
        Assert.True(main.AppCoinMinRateTEST)
        Assert.Equal(120, Field(main, "CoinCounterTimer"))
        Assert.Equal("7", main.lbl_coincount.Text)
    End Sub

End Class
