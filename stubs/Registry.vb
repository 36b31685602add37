' Stand-in for OpenNETCF.Win32's Registry and RegistryKey, the device's registry classes:
' only the members FICalc calls, handed on to the framework's own Microsoft.Win32 registry.
Namespace OpenNETCF.Win32
    Public NotInheritable Class Registry
        Public Shared ReadOnly LocalMachine As New RegistryKey(Microsoft.Win32.Registry.LocalMachine)
        Public Shared ReadOnly CurrentUser As New RegistryKey(Microsoft.Win32.Registry.CurrentUser)
    End Class

    Public Class RegistryKey
        Private ReadOnly key As Microsoft.Win32.RegistryKey

        Friend Sub New(ByVal key As Microsoft.Win32.RegistryKey)
            Me.key = key
        End Sub

        ' Nothing when the key does not exist, as on the device.
        Public Function OpenSubKey(ByVal name As String) As RegistryKey
            Dim subKey As Microsoft.Win32.RegistryKey = key.OpenSubKey(name)
            If subKey Is Nothing Then Return Nothing
            Return New RegistryKey(subKey)
        End Function

        Public Function CreateSubKey(ByVal name As String) As RegistryKey
            Return New RegistryKey(key.CreateSubKey(name))
        End Function

        Public ReadOnly Property ValueCount() As Integer
            Get
                Return key.ValueCount
            End Get
        End Property

        Public Function GetValue(ByVal name As String) As Object
            Return key.GetValue(name)
        End Function

        Public Sub SetValue(ByVal name As String, ByVal value As Object)
            key.SetValue(name, value)
        End Sub

        Public Sub DeleteValue(ByVal name As String)
            key.DeleteValue(name)
        End Sub

        Public Sub Close()
            key.Close()
        End Sub
    End Class
End Namespace
