Imports System.Drawing
Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' Measures total CPU load and used memory with performance counters and draws each as a bar bitmap
''' in column 3 of frm_PcInfo's dgv_Hardware grid. RowCPU and RowMemory pick the target rows and
''' TotalMemory is the divisor for memory use, so callers set them before the usage methods run.
''' Each draw puts a new bitmap in the cell and disposes the one it displaced.
''' </summary>
Public Class cls_Usage
    Inherits frm_Main

    Public RowCPU As Integer
    Public RowMemory As Integer
    Public TotalMemory As Integer

    Public Sub prc_CPU_Usage()

        Dim pc As New System.Diagnostics.PerformanceCounter("Processor", "% Processor Time", "_Total", True)

        If pc IsNot Nothing Then

            ' The first NextValue of a rate counter has no earlier sample and returns 0, so a
            ' second reading taken one second later gives the real load; the caller is blocked for
            ' that second.
            Dim cpuUsage As Single = pc.NextValue()
            System.Threading.Thread.Sleep(1000)
            cpuUsage = pc.NextValue()
            pc.Dispose()
            prc_Set_Image_CPU_Usage(cpuUsage)

        End If

    End Sub

    Private Sub prc_Set_Image_CPU_Usage(usageCPU As Single)

        Dim bmp As New Bitmap(My.Forms.frm_PcInfo.dgv_Hardware.Columns(3).Width, 30)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim img_cpu As Image = My.Resources.img_Used
        ' The bar width scales with usage: 40% in a 200-pixel column gives 80 pixels.
        Dim width_cpu As Integer = My.Forms.frm_PcInfo.dgv_Hardware.Columns(3).Width * (usageCPU / 100)
        Dim height_cpu As Integer = My.Forms.frm_PcInfo.dgv_Hardware.RowTemplate.Height

        g.DrawImage(img_cpu, 0, 0, width_cpu, height_cpu)
        Dim fnt As New Font("Times New Roman", 11)
        g.DrawString(Format(usageCPU, "0") & "%", fnt, Brushes.White, 5, 4)
        fnt.Dispose()

        ' The image that this one replaces is released.
        Dim oldImage As Object = My.Forms.frm_PcInfo.dgv_Hardware(3, RowCPU).Value
        My.Forms.frm_PcInfo.dgv_Hardware(3, RowCPU).Value = bmp
        If TypeOf oldImage Is Image Then CType(oldImage, Image).Dispose()

        img_cpu.Dispose()
        g.Dispose()

    End Sub

    Public Sub prc_RAM_Usage()

        Dim pc As New PerformanceCounter("Memory", "Available KBytes")

        If pc IsNot Nothing Then

            ' Available KBytes is in kilobytes, so TotalMemory must be in kilobytes too: 8,000,000
            ' total and 2,000,000 available gives 0.75.
            Dim memoryUsage As Single = (TotalMemory - pc.NextValue) / TotalMemory
            prc_Set_Image_RAM_Usage(memoryUsage)

        End If

    End Sub

    Private Sub prc_Set_Image_RAM_Usage(usageRAM As Single)

        Dim bmp As New Bitmap(My.Forms.frm_PcInfo.dgv_Hardware.Columns(3).Width, 30)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim img_RAM As Image = My.Resources.img_Used
        Dim width_RAM As Integer = My.Forms.frm_PcInfo.dgv_Hardware.Columns(3).Width * usageRAM
        Dim height_RAM As Integer = My.Forms.frm_PcInfo.dgv_Hardware.RowTemplate.Height

        g.DrawImage(img_RAM, 0, 0, width_RAM, height_RAM)
        Dim fnt As New Font("Times New Roman", 11)
        ' Floor truncates the label, so 0.759 is shown as 75% rather than 76%, unlike the CPU
        ' label, which Format rounds.
        g.DrawString(Format(Math.Floor(usageRAM * 100), "0") & "%", fnt, Brushes.White, 5, 4)
        fnt.Dispose()

        Dim oldImage As Object = My.Forms.frm_PcInfo.dgv_Hardware(3, RowMemory).Value
        My.Forms.frm_PcInfo.dgv_Hardware(3, RowMemory).Value = bmp
        If TypeOf oldImage Is Image Then CType(oldImage, Image).Dispose()

        img_RAM.Dispose()
        g.Dispose()

    End Sub

End Class
