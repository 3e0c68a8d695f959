' Stand-in for System.Windows.Forms.SystemInformation.PowerStatus, which throws
' NotImplementedException under Mono: reads this machine's power supply from
' /sys/class/power_supply. A machine that lists none is a desktop on mains.
Imports System.IO

''' <summary>
''' Of the many members of Windows Forms' SystemInformation, only PowerStatus is here.
''' </summary>
Public Class SystemInformation

    ''' <summary>
    ''' Where the kernel lists the power supplies; a test may point it at a folder of its own.
    ''' </summary>
    Public Shared PowerSupplyFolder As String = "/sys/class/power_supply"

    Public Shared ReadOnly Property PowerStatus As PowerStatus
        Get
            Return New PowerStatus(PowerSupplyFolder)
        End Get
    End Property

End Class

Public Class PowerStatus

    ''' <summary>
    ''' Windows Forms exposes these as read-only properties, not fields, and also has
    ''' BatteryFullLifetime and BatteryLifeRemaining, which this stub lacks.
    ''' </summary>
    Public ReadOnly PowerLineStatus As PowerLineStatus = PowerLineStatus.Online
    Public ReadOnly BatteryChargeStatus As BatteryChargeStatus = BatteryChargeStatus.NoSystemBattery
    ''' <summary>
    ''' 0.0 to 1.0, as Windows Forms reports it.
    ''' </summary>
    Public ReadOnly BatteryLifePercent As Single = 1.0F

    Friend Sub New(folder As String)
        If Not Directory.Exists(folder) Then Exit Sub
        Dim hasMains As Boolean = False
        Dim mainsOnline As Boolean = False
        Dim hasBattery As Boolean = False
        For Each supply As String In Directory.GetDirectories(folder)
            Select Case ReadValue(supply, "type")
                Case "Mains"
                    hasMains = True
                    If ReadValue(supply, "online") = "1" Then mainsOnline = True
                Case "Battery"
                    If ReadValue(supply, "present") = "0" Then Continue For
                    hasBattery = True
                    Dim capacity As Integer
                    If Integer.TryParse(ReadValue(supply, "capacity"), capacity) Then
                        BatteryLifePercent = capacity / 100.0F
                        If capacity > 66 Then
                            BatteryChargeStatus = BatteryChargeStatus.High
                        ElseIf capacity < 5 Then
                            BatteryChargeStatus = BatteryChargeStatus.Critical
                        ElseIf capacity < 33 Then
                            BatteryChargeStatus = BatteryChargeStatus.Low
                        Else
                            BatteryChargeStatus = 0
                        End If
                    Else
                        BatteryChargeStatus = BatteryChargeStatus.Unknown
                    End If
                    If ReadValue(supply, "status") = "Charging" Then BatteryChargeStatus = BatteryChargeStatus Or BatteryChargeStatus.Charging
            End Select
        Next
        If hasMains Then
            PowerLineStatus = If(mainsOnline, PowerLineStatus.Online, PowerLineStatus.Offline)
        ElseIf hasBattery Then
            PowerLineStatus = PowerLineStatus.Offline
        End If
    End Sub

    Private Shared Function ReadValue(supply As String, name As String) As String
        Dim file As String = Path.Combine(supply, name)
        If Not IO.File.Exists(file) Then Return ""
        Try
            Return IO.File.ReadAllText(file).Trim()
        Catch ex As IOException
            Return ""
        End Try
    End Function

End Class
