''' <summary>
''' The program's link to the USBXpress library, SiUSBXp.dll, that reaches the device. Every call
''' returns a status, SI_SUCCESS when it worked.
''' </summary>
Module SiUSBXp

    Public Const SI_SUCCESS As Integer = &H0
    Public Const SI_RETURN_SERIAL_NUMBER As Integer = &H0

    ' Handle of the device opened by frmSelect, and the status of the last call.
    Public hUSBDevice As IntPtr
    Public Status As Integer

    Public Declare Function SI_GetNumDevices Lib "SiUSBXp.dll" (ByRef lpdwNumDevices As Integer) As Integer
    ' The string is at most 256 bytes.
    Public Declare Function SI_GetProductString Lib "SiUSBXp.dll" (ByVal dwDeviceNum As Integer, ByRef lpvDeviceString As Byte, ByVal dwFlags As Integer) As Integer
    Public Declare Function SI_Open Lib "SiUSBXp.dll" (ByVal dwDevice As Integer, ByRef cyHandle As IntPtr) As Integer
    Public Declare Function SI_Close Lib "SiUSBXp.dll" (ByVal cyHandle As IntPtr) As Integer
    Public Declare Function SI_Read Lib "SiUSBXp.dll" (ByVal cyHandle As IntPtr, ByRef lpBuffer As Byte, ByVal dwBytesToRead As Integer, ByRef lpdwBytesReturned As Integer, ByVal o As IntPtr) As Integer
    Public Declare Function SI_Write Lib "SiUSBXp.dll" (ByVal cyHandle As IntPtr, ByRef lpBuffer As Byte, ByVal dwBytesToWrite As Integer, ByRef lpdwBytesWritten As Integer, ByVal o As IntPtr) As Integer

End Module
