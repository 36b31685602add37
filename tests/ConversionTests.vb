''' <summary>Module1's parsing of FFIIXX entries and its feet-and-inch display.</summary>
Public Class ConversionTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so this resets the
    ''' module-level inchOnlyFlag before the next test runs.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        inchOnlyFlag = False
    End Sub

    <Fact>
    Public Sub EntriesParseAsFeetInchesAndNumerator()
        ' fistd returns feet: 50600 is 5 ft plus 6 in, and 300 is 3 in, or 0.25 ft.
        Assert.Equal(5.5, CDbl(fistd("50600", 16)))
        Assert.Equal(-1.5, CDbl(fistd("-10600", 16)))
        Assert.Equal(0.25, CDbl(fistd("300", 1)))
        inchOnlyFlag = True
        Assert.Equal(3.5, CDbl(fistd("308", 16)))
        Assert.Equal(12.25, CDbl(fistd("1201", 4)))
    End Sub

    <Fact>
    Public Sub DisplayCarriesInchesIntoFeet()
        ' 2.999 ft is 2 ft 11.988 in; the inches round to 12 and carry into 3 ft.
        Assert.Equal(" 3'- 0""", dtofis("2.999"))
        Assert.Equal(" 1'- 11""", dtofis(Str(23 / 12)))
        inchOnlyFlag = True
        Assert.Equal(" 12""", dtofis("11.99"))
        Assert.Equal(" 30""", dtofis("30"))
    End Sub

    <Fact>
    Public Sub DisplayRoundsToTheNearest32nd()
        inchOnlyFlag = True
        ' 0.046875 × 32 = 1.5 rounds up to 2/32, shown reduced as 1/16, while 0.01 × 32 rounds to
        ' 0.
        Assert.Equal(" 1/16""", dtofis("0.046875"))
        Assert.Equal(" 1/32""", dtofis("0.04"))
        Assert.Equal(" 2 15/16""", dtofis("2.9375"))
        Assert.Equal(" 0""", dtofis("0.01"))
    End Sub

    <Fact>
    Public Sub DisplayMarksNegativesAndValuesOutOfRange()
        ' The same leading "-  " marks both the negative and the 40000 ft value.
        Assert.Equal("-  1'- 6""", dtofis("-1.5"))
        Assert.Equal("-  40000'- 0""", dtofis("40000"))
    End Sub
End Class
