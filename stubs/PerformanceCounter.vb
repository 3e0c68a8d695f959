' Stand-in for the one performance counter that Mono answers with 0 here,
' System.Diagnostics.PerformanceCounter("Memory", "Available KBytes"): each NextValue reads the
' available memory (MemAvailable, in KB) afresh from this machine's /proc/meminfo.
Imports System.IO

Public Class PerformanceCounter

    ''' <summary>
    ''' Where the kernel tells the memory; a test may point it at a file of its own.
    ''' </summary>
    Public Shared MemInfoFile As String = "/proc/meminfo"

    Public Sub New(categoryName As String, counterName As String)
    End Sub

    Public Function NextValue() As Single
        For Each line As String In File.ReadAllLines(MemInfoFile)
            If line.StartsWith("MemAvailable:") Then Return Single.Parse(line.Substring(13).Trim().Split(" "c)(0))
        Next
        Return 0
    End Function

End Class
