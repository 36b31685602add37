Imports System.IO

''' <summary>
''' Calls public helpers directly, with no form.
''' </summary>
Public Class PublicCallTests
    <Fact>
    Public Sub DeviceIdIsThePresetAndPlatformIdsInHex()
        Dim machineId = File.ReadAllText("/etc/machine-id").Trim().ToUpperInvariant()
        ' The expected ID is the first 32 characters of /etc/machine-id, upper-cased and split 16
        ' and 16 by a hyphen.
        Assert.Equal(machineId.Substring(0, 16) & "-" & machineId.Substring(16, 16), DeviceID.GetDeviceID())
    End Sub

    <Fact>
    Public Sub HashGivesEightHexDigits()
        ' One added character must change the hash, and the same input must give the same eight
        ' hex digits again.
        Dim first = DeviceID.Hash("Jane Doe")
        Dim second = DeviceID.Hash("Jane Doe.")
        Assert.Matches("^[0-9A-F]{8}$", first)
        Assert.Matches("^[0-9A-F]{8}$", second)
        Assert.NotEqual(first, second)
        Assert.Equal(first, DeviceID.Hash("Jane Doe"))
    End Sub

    <Fact>
    Public Sub ParseRpnEvaluatesEachOperator()
        Dim parser As New CParseRPN()
        Assert.Equal(14, parser.ParseRPN("3 4 + 2 *"))
        ' (9 − 4) × 2 = 10 and 10 % 3 = 1. The comparisons give 1 or 0, and 5 << 4 = 80, which
        ' shifted right by 2 is 20.
        Assert.Equal(1, parser.ParseRPN("9 4 - 2 * 3 %"))
        Assert.Equal(4, parser.ParseRPN("8 2 /"))
        Assert.Equal(1, parser.ParseRPN("3 3 =="))
        Assert.Equal(0, parser.ParseRPN("3 4 =="))
        Assert.Equal(20, parser.ParseRPN("5 4 << 2 >>"))
        Assert.Equal(7, parser.ParseRPN("5 2 |"))
        Assert.Equal(12, parser.ParseRPN("1 2 &"))
        Assert.Equal(-6, parser.ParseRPN("5 ~"))
    End Sub
End Class
