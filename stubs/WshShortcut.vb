' Stand-in for the COM library IWshRuntimeLibrary (Windows Script Host), which is not on this
' machine: reads a shortcut's target path out of its .lnk file (the Shell Link format).
Imports System.IO
Imports System.Text

Namespace Global.IWshRuntimeLibrary

    Public Class IWshShell_Class
        Public Function CreateShortcut(pathLink As String) As Object
            Return New IWshShortcut_Class(pathLink)
        End Function
    End Class

    Public Class IWshShortcut_Class
        Public ReadOnly Property TargetPath As String = ""

        Friend Sub New(pathLink As String)
            If Not File.Exists(pathLink) Then Exit Sub
            Dim data() As Byte = File.ReadAllBytes(pathLink)
            Const HasLinkTargetIDList As Integer = &H1, HasLinkInfo As Integer = &H2
            Dim flags As Integer = BitConverter.ToInt32(data, &H14)
            Dim offset As Integer = &H4C
            If (flags And HasLinkTargetIDList) <> 0 Then offset += 2 + BitConverter.ToUInt16(data, offset)
            If (flags And HasLinkInfo) = 0 Then Exit Sub
            ' LinkInfo: the local base path and the common path suffix, both ANSI and NUL-ended.
            Dim basePath As Integer = BitConverter.ToInt32(data, offset + 16)
            Dim suffix As Integer = BitConverter.ToInt32(data, offset + 24)
            If basePath > 0 Then TargetPath = AnsiAt(data, offset + basePath)
            If suffix > 0 Then TargetPath &= AnsiAt(data, offset + suffix)
        End Sub

        Private Shared Function AnsiAt(data() As Byte, start As Integer) As String
            Dim finish As Integer = Array.IndexOf(data, CByte(0), start)
            Return Encoding.Default.GetString(data, start, finish - start)
        End Function
    End Class

End Namespace
