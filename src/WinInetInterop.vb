' Declares the WinInet InternetSetOption import, which reports failure through the last Win32
' error, and a proxy structure for passing settings as a buffer.
Imports System.Runtime.InteropServices

Friend Module WinInetInterop

    <DllImport("wininet.dll", EntryPoint:="InternetSetOption", SetLastError:=True)>
    Friend Function InternetSetOption(ByVal hInternet As IntPtr, ByVal dwOption As Integer, ByVal lpBuffer As IntPtr, ByVal dwBufferLength As Integer) As Boolean
    End Function

    Friend Structure ProxyInfo
        Friend AccessType As Integer
        Friend Proxy As IntPtr
        Friend ProxyBypass As IntPtr
    End Structure

End Module
