Imports DalreZa.My

''' <summary>
''' Checks the PC information window against facts read from this machine, the hardware readers
''' against hand-written records, and the memory bar against a controlled memory file. OpenPcInfo
''' arms a one-shot dialog handler before clicking the menu. That handler copies both grids into
''' name=value texts and closes the window, so the caller has the tables once PerformClick returns.
''' The reader test uses reflection to set private fields, a temp file name and the row before the
''' first new one. It then invokes each private reader and collects only the rows that reader added.
''' </summary>
<Collection("UI")>
Public Class PcInfoTests

    ''' <summary>Opens PC information from its menu and hands back both tables' texts.</summary>
    Private Shared Function OpenPcInfo(main As DalreZa.frm_Main) As String()()
        ' Stays Nothing if the window never shows, which then makes the caller's asserts fail.
        Dim tables As String()() = Nothing
        Dim done As Boolean = False
        Ui.OnDialog = Sub(f)
                          Dim info = TryCast(f, DalreZa.frm_PcInfo)
                          If info Is Nothing OrElse done OrElse Not info.Visible Then Return
                          done = True
                          ' OS rows pair columns 0 and 1, hardware rows columns 0 and 2;
                          ' Convert.ToString turns an empty cell into empty text.
                          tables = {info.dgv_OS.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells(0).Value) & "=" & Convert.ToString(r.Cells(1).Value)).ToArray(),
                                    info.dgv_Hardware.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells(0).Value) & "=" & Convert.ToString(r.Cells(2).Value)).ToArray()}
                          info.Close()
                      End Sub
        main.Menu_Option_PCInfo.PerformClick()
        Return tables
    End Function

    <Fact>
    Public Sub Pc_information_shows_this_machines_os_and_hardware_each_time_it_opens()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain({})
                   ' Opened twice, so the second open must show the same facts again.
                   For Each time In {1, 2}
                       Dim tables = OpenPcInfo(main)
                       Dim version = Environment.OSVersion.Version
                       ' The expected install date is the last write time of /etc/machine-id in
                       ' yyyy/MM/dd form.
                       Dim installed = File.GetLastWriteTime("/etc/machine-id").ToString("yyyy/MM/dd")
                       ' The version text is Major.Minor, two spaces, then (Build n).
                       Assert.Contains("バージョン（ビルド）=" & version.Major & "." & version.Minor & "  (Build " & version.Build & ")", tables(0))
                       Assert.Contains("インストール日=" & installed, tables(0))
                       Assert.Contains("コンピュータ名=" & Net.Dns.GetHostName(), tables(1))
                       ' Some hardware row must end with this machine's eth0 MAC address in
                       ' brackets.
                       Dim mac = File.ReadAllText("/sys/class/net/eth0/address").Trim()
                       Assert.Contains(tables(1), Function(r) r.EndsWith("[" & mac & "]"))
                       Assert.Contains(tables(1), Function(r) r.StartsWith("CPU="))
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub Hardware_readers_turn_wmic_records_into_rows()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain({})
                   Dim hardware = MyProject.Forms.cls_Info_OS_Hardware
                   Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                   Dim grid = MyProject.Forms.frm_PcInfo.dgv_Hardware
                   MyProject.Forms.cls_DGV.prc_Prepare_dgv_Hardware()
                   Dim read = Function(reader As String, records As String) As String()
                                  Dim file = Path.GetTempFileName()
                                  ' Records are written between blank lines, and a blank line
                                  ' between two records separates them, as in the CPU and sound
                                  ' cases.
                                  IO.File.WriteAllText(file, vbCrLf & records & vbCrLf & vbCrLf)
                                  GetType(DalreZa.cls_Info_OS_Hardware).GetField("TextFileName", flags).SetValue(hardware, file)
                                  Dim before = grid.RowCount
                                  ' myRow gets the index of the last existing row; rows from index
                                  ' before onward are read back as the reader's output.
                                  GetType(DalreZa.cls_Info_OS_Hardware).GetField("myRow", flags).SetValue(hardware, before - 1)
                                  GetType(DalreZa.cls_Info_OS_Hardware).GetMethod(reader, flags).Invoke(hardware, Nothing)
                                  Return Enumerable.Range(before, grid.RowCount - before).Select(Function(r) Convert.ToString(grid(0, r).Value) & "=" & Convert.ToString(grid(2, r).Value)).ToArray()
                              End Function
                   ' The expected BIOS row puts the maker in brackets, then the name, then the
                   ' serial after S/N:.
                   Assert.Equal({"BIOS=(Maker Inc.) BIOS 1.2 [S/N:SN-42]"},
                                read("prc_Read_File_BIOS", "Manufacturer=Maker Inc." & vbCrLf & "Name=BIOS 1.2" & vbCrLf & "SerialNumber=SN-42"))
                   ' Two CPU records give two rows; SystemName adds no row of its own.
                   Assert.Equal({"CPU=Core X", "CPU=Core Y"},
                                read("prc_Read_File_CPU", "Name=Core X" & vbCrLf & "SystemName=PC" & vbCrLf & vbCrLf & "Name=Core Y"))
                   Assert.Equal({"NIC=Ethernet [00:11:22:33:44:55]"},
                                read("prc_Read_File_NIC", "MACAddress=00:11:22:33:44:55" & vbCrLf & "Manufacturer=M" & vbCrLf & "Name=eth0" & vbCrLf & "ProductName=Ethernet"))
                   ' Only the first sound row gets the label; the second has an empty name cell.
                   Assert.Equal({"サウンド=Speaker A", "=Speaker B"},
                                read("prc_Read_File_SoundDev", "ProductName=Speaker A" & vbCrLf & vbCrLf & "ProductName=Speaker B"))
                   ' Setting the default instance to Nothing disposes it, so the next test gets a
                   ' new window.
                   MyProject.Forms.frm_PcInfo = Nothing
               End Sub)
    End Sub

    <Fact>
    Public Sub Ram_usage_comes_from_the_available_memory_of_this_machine()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain({})
                   Dim usage = MyProject.Forms.cls_Usage
                   Dim bar As Bitmap = Nothing
                   ' Pointed at a temp file so the test controls the memory figures; it is set
                   ' back to /proc/meminfo after the menu returns.
                   DalreZa.PerformanceCounter.MemInfoFile = Path.GetTempFileName()
                   Ui.OnDialog = Sub(f)
                                     Dim info = TryCast(f, DalreZa.frm_PcInfo)
                                     If info Is Nothing OrElse Not info.Visible OrElse bar IsNot Nothing Then Return
                                     ' A quarter of the memory available: 75% used.
                                     File.WriteAllText(DalreZa.PerformanceCounter.MemInfoFile, "MemTotal:  " & usage.TotalMemory & " kB" & vbLf &
                                                       "MemAvailable:  " & usage.TotalMemory \ 4 & " kB" & vbLf)
                                     ' The usage is read from the file just written, and the bar
                                     ' is taken from column 3 of the memory row.
                                     usage.prc_RAM_Usage()
                                     bar = CType(info.dgv_Hardware(3, usage.RowMemory).Value, Bitmap)
                                     info.Close()
                                 End Sub
                   main.Menu_Option_PCInfo.PerformClick()
                   DalreZa.PerformanceCounter.MemInfoFile = "/proc/meminfo"

                   ' The cell shows "75%" as the program writes it (its bar image is a blank placeholder).
                   Dim expected As New Bitmap(bar.Width, bar.Height)
                   Using g = Graphics.FromImage(expected)
                       g.DrawString("75%", New Font("Times New Roman", 11), Brushes.White, 5, 4)
                   End Using
                   ' Every pixel as an ARGB value, row by row, so any difference in the drawing
                   ' fails the comparison.
                   Dim pixels = Function(b As Bitmap) Enumerable.Range(0, b.Width * b.Height).Select(Function(i) b.GetPixel(i Mod b.Width, i \ b.Width).ToArgb()).ToArray()
                   Assert.Equal(pixels(expected), pixels(bar))
               End Sub)
    End Sub

End Class
