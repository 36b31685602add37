' Stand-in for the device's Owner Information settings (Settings > Personal > Owner
' Information): stores the owner name where the device keeps it, as 36 UTF-16 characters
' padded with spaces, and creates HKLM\ControlPanel\Owner. With no name, the owner name
' is removed, as on a device where none was entered.
' Usage: mono DeviceStubs.exe ["Owner Name"]
Imports OpenNETCF.Win32

Public Module Owner
    Public Sub Main(ByVal args As String())
        Store(If(args.Length > 0, args(0), Nothing))
    End Sub

    Public Sub Store(ByVal name As String)
        Registry.LocalMachine.CreateSubKey("ControlPanel\Owner").Close()
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("ControlPanel\Owner")
        If name Is Nothing Then
            If key.GetValue("Owner") IsNot Nothing Then key.DeleteValue("Owner")
        Else
            key.SetValue("Owner", System.Text.Encoding.Unicode.GetBytes(name.PadRight(36).Substring(0, 36)))
        End If
        key.Close()
    End Sub
End Module
