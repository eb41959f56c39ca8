Option Strict Off
Option Explicit On

Imports System.Management
Public Class clsPs
    Public Shared Function CheckAboveOsVersion_SystemManagement(ByVal MajorNumber As Integer, ByVal MinorNumber As Integer) As Boolean
        CheckAboveOsVersion_SystemManagement = False
        ' Each returned row overwrites the result, and no rows leaves False; "6.1.7601" against
        ' 6,1 gives True, since the unset build in the built version ranks below 7601.
        For Each MyObject As ManagementBaseObject In New ManagementObjectSearcher("SELECT Version FROM Win32_OperatingSystem").Get()
            CheckAboveOsVersion_SystemManagement = New Version(MyObject("Version").ToString()) >= New Version(MajorNumber, MinorNumber)
        Next
    End Function
End Class
