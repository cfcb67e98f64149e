' Stand-in for System.Management (WMI) on machines without it: Mono's own throws
' NotImplementedException on Get. It holds only what A_wmi calls, and answers each Win32_ class
' and property from what this machine tells; Nothing where it has no such value.
Imports System.Collections
Imports System.Collections.Generic
Imports System.IO

Namespace Global.System.Management

    Public Class ObjectQuery
        Public Property QueryString As String = ""
    End Class

    Public Class ManagementObject
        Private ReadOnly values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ParamArray pairs As Object())
            For i As Integer = 0 To pairs.Length - 2 Step 2
                values(CStr(pairs(i))) = pairs(i + 1)
            Next
        End Sub

        ''' <summary>
        ''' An unknown property name gives Nothing in this stub, unlike System.Management, where
        ''' reading a property the object lacks throws a ManagementException.
        ''' </summary>
        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                Dim value As Object = Nothing
                values.TryGetValue(propertyName, value)
                Return value
            End Get
        End Property
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable

        Private ReadOnly items As New List(Of ManagementObject)

        Friend Sub New(item As ManagementObject)
            If item IsNot Nothing Then items.Add(item)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Public Class ManagementObjectSearcher
        Public Property Query As New ObjectQuery

        Public Function [Get]() As ManagementObjectCollection
            ' Only the last word of the query picks the class here, so the property list and any
            ' WHERE clause are ignored, unlike a real WQL query, and each known class yields
            ' exactly one object.
            Dim words As String() = Query.QueryString.Split(" "c)
            Select Case words(words.Length - 1).ToLowerInvariant()
                Case "win32_operatingsystem"
                    Return New ManagementObjectCollection(New ManagementObject(
                        "csname", Environment.MachineName,
                        "caption", OsRelease("PRETTY_NAME"),
                        "serialnumber", ReadLine("/etc/machine-id"),
                        "installdate", InstallDate(),
                        "systemdirectory", Nothing,
                        "windowsdirectory", Nothing))
                Case "win32_logicaldisk"
                    Return New ManagementObjectCollection(New ManagementObject(
                        "size", New DriveInfo("/").TotalSize.ToString(),
                        "volumeserialnumber", Nothing))
                Case "win32_processor"
                    Return New ManagementObjectCollection(New ManagementObject(
                        "name", CpuInfo("model name"),
                        "ProcessorId", Nothing))
                Case "win32_baseboard"
                    Return New ManagementObjectCollection(New ManagementObject(
                        "Product", Dmi("board_name"),
                        "Version", Dmi("board_version")))
                Case "win32_computersystemproduct"
                    Return New ManagementObjectCollection(New ManagementObject(
                        "IdentifyingNumber", Dmi("product_serial"),
                        "UUID", Dmi("product_uuid")))
                Case "win32_computersystem"
                    Return New ManagementObjectCollection(New ManagementObject(
                        "manufacturer", Dmi("sys_vendor"),
                        "model", Dmi("product_name"),
                        "TotalPhysicalMemory", MemTotal()))
            End Select
            Return New ManagementObjectCollection(Nothing)
        End Function

        Private Shared Function ReadLine(path As String) As String
            Try
                Dim text As String = File.ReadAllText(path).Trim()
                If text <> "" Then Return text
            Catch ex As Exception
            End Try
            Return Nothing
        End Function

        Private Shared Function Dmi(name As String) As String
            Return ReadLine("/sys/class/dmi/id/" & name)
        End Function

        ' The value of KEY in a "KEY<sep>value" file, for /etc/os-release and /proc files.
        Private Shared Function Field(path As String, key As String, sep As Char) As String
            Try
                For Each line As String In File.ReadAllLines(path)
                    Dim at As Integer = line.IndexOf(sep)
                    If at > 0 AndAlso line.Substring(0, at).Trim() = key Then
                        Return line.Substring(at + 1).Trim().Trim(""""c)
                    End If
                Next
            Catch ex As Exception
            End Try
            Return Nothing
        End Function

        Private Shared Function OsRelease(key As String) As String
            Return Field("/etc/os-release", key, "="c)
        End Function

        Private Shared Function CpuInfo(key As String) As String
            Return Field("/proc/cpuinfo", key, ":"c)
        End Function

        Private Shared Function MemTotal() As String
            Dim kb As String = Field("/proc/meminfo", "MemTotal", ":"c)
            If kb Is Nothing Then Return Nothing
            Return (CLng(kb.Split(" "c)(0)) * 1024).ToString()
        End Function

        ' WMI's datetime form of the day this system was set up (when its machine-id was written).
        Private Shared Function InstallDate() As String
            If Not File.Exists("/etc/machine-id") Then Return Nothing
            Return File.GetLastWriteTimeUtc("/etc/machine-id").ToString("yyyyMMddHHmmss") & ".000000+000"
        End Function
    End Class

End Namespace
