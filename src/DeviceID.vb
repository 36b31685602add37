Option Strict On

Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Text

''' <summary>
''' Asks the Windows CE kernel for the device's unique ID and formats it as hex text, and also
''' offers a short string hash.
''' </summary>
Public Class DeviceID

   ''' <summary>
   ''' Declare statements record the last Win32 error, which GetLastWin32Error reads after a failed
   ''' call.
   ''' </summary>
   Public Declare Function KernelIoControl Lib "CoreDll.dll" ( _
                           ByVal dwIoControlCode As Integer, _
                           ByVal lpInBuf As IntPtr, ByVal nInBufSize As Integer, _
                           ByVal lpOutBuf As Byte(), ByVal nOutBufSize As Integer, _
                           ByRef lpBytesReturned As Integer) As Boolean

   Private Const ERROR_NOT_SUPPORTED As Integer = 50
   Private Const ERROR_INSUFFICIENT_BUFFER As Integer = 122

   Private Shared METHOD_BUFFERED As Integer = 0
   Private Shared FILE_ANY_ACCESS As Integer = 0
   Private Shared FILE_DEVICE_HAL As Integer = 257

   ''' <summary>
   ''' Follows the CTL_CODE layout: device type 257 in the high word and function &amp;H15 shifted
   ''' left two bits, giving &amp;H01010054.
   ''' </summary>
   Private Shared IOCTL_HAL_GET_DEVICEID As Integer = _
                                            ((FILE_DEVICE_HAL * 65536) Or _
                                              (FILE_ANY_ACCESS * 16384) Or _
                                              (&H15 * 4) Or METHOD_BUFFERED)

   Public Shared Function GetDeviceID() As String

      Dim DeviceIDOutput As Byte()
      Dim OutputBufferSize As Integer
      Dim BytesReturned As Integer
      Dim Result As Boolean = False

      Dim dwPresetIDOffset As Integer
      Dim dwPresetIDSize As Integer
      Dim dwPlatformIDOffset As Integer
      Dim dwPlatformIDSize As Integer

      Dim sb As StringBuilder
      Dim i As Integer

      ' A 20-byte buffer holds the header of five 32-bit fields, and the first field is set to the
      ' buffer size before the call.
      ReDim DeviceIDOutput(19)
      Result = False
      OutputBufferSize = DeviceIDOutput.Length
      BitConverter.GetBytes(OutputBufferSize).CopyTo(DeviceIDOutput, 0)

      BytesReturned = 0

      ' Repeats the call until it succeeds, growing the buffer whenever the kernel reports it is
      ' too small.
      Do While (Result = False)
         Result = KernelIoControl(IOCTL_HAL_GET_DEVICEID, _
                                  IntPtr.Zero, 0, DeviceIDOutput, OutputBufferSize, _
                                  BytesReturned)

         If (Result = False) Then
            Dim lastError As Integer = _
               Marshal.GetLastWin32Error()

            Select Case lastError
               Case ERROR_NOT_SUPPORTED
                  Return "Not Supported"
               Case ERROR_INSUFFICIENT_BUFFER
                  ' On this error the first field holds the size the kernel needs; it becomes the
                  ' new buffer size and is written back into the header.
                  OutputBufferSize = BitConverter.ToInt32(DeviceIDOutput, 0)

                  ReDim DeviceIDOutput(OutputBufferSize)
                  BitConverter.GetBytes(OutputBufferSize).CopyTo(DeviceIDOutput, 0)
               Case Else
                  Throw New Win32Exception(lastError, _
                                           "Unexpected error")
            End Select
         End If
      Loop

      ' The header fields at offsets 4 to 16 give the position and length of the preset ID and the
      ' platform ID inside the buffer.
      dwPresetIDOffset = BitConverter.ToInt32(DeviceIDOutput, 4)
      dwPresetIDSize = BitConverter.ToInt32(DeviceIDOutput, 8)
      dwPlatformIDOffset = BitConverter.ToInt32(DeviceIDOutput, 12)
      dwPlatformIDSize = BitConverter.ToInt32(DeviceIDOutput, 16)

      sb = New StringBuilder

      For i = dwPresetIDOffset To _
                  dwPresetIDOffset + dwPresetIDSize - 1
         sb.Append(String.Format("{0:X2}", DeviceIDOutput(i)))
      Next
      ' The result is the preset ID bytes and the platform ID bytes as two-digit hex, joined by a
      ' dash.
      sb.Append("-")
      For i = dwPlatformIDOffset To _
                  dwPlatformIDOffset + dwPlatformIDSize - 1
         sb.Append(String.Format("{0:X2}", DeviceIDOutput(i)))
      Next
      Return sb.ToString

   End Function

   ''' <summary>
   ''' Builds eight hex digits from two chained passes; C is not reset between them, so the second
   ''' half also depends on the first.
   ''' </summary>
   Public Shared Function Hash(ByVal a As String) As String
      'Returns 8-digit Hash
      Dim H1, H2 As String
      Dim C As Long = 0
      Dim i As Long

      'do nonlinear hash function twice, to create two hashes:
      For i = 1 To Len(a)
         C = C + Asc(Mid(a, CInt(i), 1))
         ' The modulus keeps C below 1047573, which is under &H100000, so Hex(C) never has more
         ' than five digits.
         C = ((C * 1717) + 1717) Mod 1047573
      Next

      ' Seven extra rounds keep mixing C after the last character; for an empty string they alone
      ' set its value.
      For i = 1 To 7
         C = ((C * 997) + 997) Mod 1047573
      Next i

      ' Right keeps the last four hex digits, padding shorter values with zeros and dropping a
      ' fifth high digit.
      H1 = Right("0000" & Hex(C), 4)

      For i = 1 To Len(a)
         C = C + Asc(Mid(a, CInt(i), 1))
         C = ((C * 997) + 997) Mod 1047573
      Next

      For i = 1 To 7
         C = ((C * 1717) + 1717) Mod 1047573
      Next i

      H2 = Right("0000" & Hex(C), 4)

      Hash = H1 & H2  'combines hashes
   End Function
End Class
