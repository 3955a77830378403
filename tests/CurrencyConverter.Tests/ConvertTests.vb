Imports System.Net

Public Class ConvertTests

    ''' <summary>Chooses the pair and amount, clicks Convert and returns the result shown.</summary>
    Private Shared Function Converted(ByVal main As frmCurrencyConverter, ByVal strFrom As String, ByVal strTo As String, ByVal strAmount As String) As String
        ' FindStringExact gives -1 when no entry matches exactly, which clears the selection, so a
        ' mistyped name shows up as a wrong result rather than an error here.
        main.objFrom.SelectedIndex = main.objFrom.FindStringExact(strFrom)
        main.objTo.SelectedIndex = main.objTo.FindStringExact(strTo)
        main.objAmount.Text = strAmount
        ' Cleared first so that a value left by an earlier call in the same test cannot pass the
        ' assertion.
        main.objResult.Text = ""
        ' The result is read straight after the click, so only what the click itself leaves in the
        ' box is checked.
        main.butConvert.PerformClick()
        Return main.objResult.Text
    End Function

    <Fact>
    Public Sub OfflineConvertGoesThroughTheUsdCache()
        ' Both stored as text before the program starts, with no Internet value, so the conversion
        ' uses these stored units per USD: 100 / 0.9 * 0.8 = 88.888…, shown as 88.89.
        App.Key().SetValue("EUR", "0.9")
        App.Key().SetValue("GBP", "0.8")
        App.Run(Sub(main)
                    Assert.Equal("88.89", Converted(main, "EUR Euro", "GBP Britain", "100"))
                End Sub)
    End Sub

    <Fact>
    Public Sub OfflineConvertCountsABlankAmountOrAMissingRateAsZero()
        App.Key().SetValue("EUR", "0.9")
        App.Key().SetValue("GBP", "0.8")
        App.Run(Sub(main)
                    Assert.Equal("0.00", Converted(main, "EUR Euro", "GBP Britain", ""))
                    ' AFN has no stored value, and the expected 0.00 is the same whether the
                    ' missing rate is on the From side or the To side.
                    Assert.Equal("0.00", Converted(main, "AFN Afghanistan, Afghani", "GBP Britain", "100"))
                    Assert.Equal("0.00", Converted(main, "EUR Euro", "AFN Afghanistan, Afghani", "100"))
                End Sub)
    End Sub

    <Fact>
    Public Sub OnlineConvertUsesTheLiveRateEveryTime()
        ' Stored as a DWord of 1 so the program starts online, and conversions go to the rates
        ' stub through the proxy.
        App.Key().SetValue("Internet", 1, RegistryValueKind.DWord)
        App.Run(Sub(main)
                    ' Repeated three times to check that each click gets a fresh result and leaves
                    ' the status and group ready for the next one.
                    For i As Integer = 1 To 3
                        ' rates.txt: 1 USD = 0.92 EUR, so 1 EUR = 1.0869565 USD.
                        Assert.Equal("271.74", Converted(main, "EUR Euro", "USD America", "250"))
                        Assert.Equal("Ready", main.objStatus.Text)
                        Assert.True(main.grpConvert.Enabled)
                    Next
                End Sub)
    End Sub

    <Fact>
    Public Sub OnlineConvertWithNoRateSaysSoAndGivesTheGroupBack()
        App.Key().SetValue("Internet", 1, RegistryValueKind.DWord)
        App.Run(Sub(main)
                    ' Nothing listens on port 1: the look-up fails as with no network.
                    WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:1")
                    ' Pre-filled so the check shows that a failed look-up clears the old result
                    ' rather than leaving it.
                    main.objResult.Text = "1.00"
                    main.butConvert.PerformClick()
                    Assert.Equal("", main.objResult.Text)
                    Assert.Equal("Rate not found", main.objStatus.Text)
                    Assert.True(main.grpConvert.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub CacheRefreshPassesOverARateItCannotGetAndKeepsLastUpdateWhenItGetsNone()
        ' A stored rate that the refresh should leave alone, because the rates page has none for
        ' this code.
        App.Key().SetValue("XXX", "0.5")
        App.Run(Sub(main)
                    ' A code the rates page does not quote, ahead of all the others.
                    lstCurr.Insert(0, "XXX")
                    main.mnuCache.PerformClick()
                    Assert.Equal("0.5", App.Key().GetValue("XXX"))
                    ' The last code still gets a value, so the failure on the first one did not
                    ' stop the refresh.
                    Assert.NotNull(App.Key().GetValue(lstCurr.Last()))
                    Assert.NotNull(App.Key().GetValue("LastUpdate"))
                    Assert.True(main.grpConvert.Enabled)

                    App.Key().DeleteValue("LastUpdate")
                    ' From here on every look-up in this process fails, so this second refresh
                    ' gets no rate at all and must not write LastUpdate.
                    WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:1")
                    main.mnuCache.PerformClick()
                    Assert.Null(App.Key().GetValue("LastUpdate"))
                    Assert.True(main.grpConvert.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub CacheRefreshStoresEveryRateForOfflineUse()
        Dim dicRates As New Dictionary(Of String, Double)
        ' Reads the same rates.txt that sits beside the test assembly; Val reads a period as the
        ' decimal point whatever the culture.
        For Each strLine As String In IO.File.ReadAllLines(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ConvertTests).Assembly.Location), "rates.txt"))
            dicRates(strLine.Split(" "c)(0)) = Val(strLine.Split(" "c)(1))
        Next
        App.Run(Sub(main)
                    main.mnuCache.PerformClick()
                    For Each strCode As String In lstCurr
                        Assert.Equal(dicRates(strCode), Val(App.Key().GetValue(strCode)))
                    Next
                    ' Also checks the number of codes, so the loop above covers every one of them.
                    Assert.Equal(170, lstCurr.Count)
                    Assert.NotNull(App.Key().GetValue("LastUpdate"))
                    ' The progress bar is expected to be back at zero once the refresh ends.
                    Assert.Equal(0, main.objProgress.Value)
                    Assert.Equal("Ready", main.objStatus.Text)

                    ' The expected text uses the same formula and format pattern, so it follows
                    ' rates.txt if the file changes.
                    Assert.Equal(Format(100 / dicRates("EUR") * dicRates("GBP"), "###,###,##0.00"), Converted(main, "EUR Euro", "GBP Britain", "100"))
                End Sub)
    End Sub

End Class
