' The trial stays in force, counted in real days, and a clock set back ends it.
Public Class TrialTests

    ''' <summary>
    ''' The first run is recorded 7 or 8 days back. UsedDays counts whole days, so 7 keeps the trial
    ''' and 8 ends it.
    ''' </summary>
    <Theory>
    <InlineData(7, False)>
    <InlineData(8, True)>
    Sub TrialEndsAfterSevenDays(ByVal daysUsed As Integer, ByVal ends As Boolean)
        Reset()
        SetTrialDate("FirstRun", daysUsed)
        Run(Sub(oForm)
                Assert.Equal("Trial days used: " & daysUsed & " of 7", Said.First())
                Assert.Equal(ends, Said.Contains("Your 7 day evaluation period has expired!"))
                Assert.Equal(ends, oForm.IsDisposed)
            End Sub, fresh:=False)
    End Sub

    <Fact> Sub ClockSetBackEndsTheTrial()
        Reset()
        ' A daysBack of -1 records the last run one day ahead of now, which the program treats as
        ' a clock set back.
        SetTrialDate("LastRun", -1)
        Run(Sub(oForm)
                Assert.Equal({"This trial program has detected the clock has been changed backwards and will now exit."}, Said)
                Assert.True(oForm.IsDisposed)
            End Sub, fresh:=False)
    End Sub

End Class
