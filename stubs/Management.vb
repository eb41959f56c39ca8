' Stand-in for WMI, which Mono lacks: the members clsPs calls, answering the running OS version.
Namespace Global.System.Management
    Public Class ManagementObjectSearcher
        Public Sub New(ByVal QueryString As String)
        End Sub
        Public Function [Get]() As ManagementBaseObject()
            Return {New ManagementBaseObject()}
        End Function
    End Class

    Public Class ManagementBaseObject
        Default Public ReadOnly Property Item(ByVal PropertyName As String) As Object
            Get
                Return Environment.OSVersion.Version.ToString()
            End Get
        End Property
    End Class
End Namespace
