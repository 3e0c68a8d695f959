Imports System.Collections.Concurrent
Imports System.Threading
Imports DalreZa.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test's body on one thread that owns every form, as the program's own UI thread
''' does, and answers the message boxes and dialogs that the program opens.
''' </summary>
Public Module Ui

    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly UiThread As Thread = StartThread()
    Private WithEvents Watcher As System.Windows.Forms.Timer

    ''' <summary>Texts of the message boxes shown since the last Run began.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Answers for the coming message boxes, in order; Yes when none is left.</summary>
    Public ReadOnly Answers As New Queue(Of DialogResult)
    ''' <summary>Called for any other modal form that opens; it must close that form.</summary>
    Public OnDialog As Action(Of Form)

    Private Function StartThread() As Thread
        Dim t As New Thread(Sub()
                                Watcher = New System.Windows.Forms.Timer With {.Interval = 100}
                                Watcher.Start()
                                For Each action As Action In Work.GetConsumingEnumerable()
                                    action()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Public Sub Run(body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            Work.Add(Sub()
                         Messages.Clear()
                         Answers.Clear()
                         OnDialog = Nothing
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Private Sub Watcher_Tick(sender As Object, e As EventArgs) Handles Watcher.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If f.GetType().Name = "MessageBoxForm" Then
                Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(CStr(text.GetValue(f)))
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.Yes)
            ElseIf f.Modal AndAlso OnDialog IsNot Nothing Then
                OnDialog(f)
            End If
        Next
    End Sub

    ''' <summary>Lets pending window messages and timers run.</summary>
    Public Sub Pump(Optional milliseconds As Integer = 300)
        Dim until As DateTime = DateTime.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While DateTime.Now < until
    End Sub

    '''<summary>Pumps until the condition holds, ten seconds at most.</summary>
    Public Sub WaitUntil(condition As Func(Of Boolean))
        Dim until = DateTime.Now.AddSeconds(10)
        Do Until condition() OrElse DateTime.Now > until
            Pump(100)
        Loop
    End Sub

    '''<summary>The last link, unescaped, that the stand-in opener was given and that starts so.</summary>
    Public Function OpenedLink(start As String) As String
        Dim line = "xdg-open" & vbTab & start
        WaitUntil(Function() StubStarts().Any(Function(l) l.StartsWith(line)))
        Return Uri.UnescapeDataString(StubStarts().Last(Function(l) l.StartsWith(line)).Split(ControlChars.Tab)(1))
    End Function

    Public ReadOnly Property DataFolder As String
        Get
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "AppData", "Local", "DalreZa")
        End Get
    End Property

    ''' <summary>
    ''' One task.TSV line: the file name in column 1, the given columns set, every other empty
    ''' (column 24, the delay, is "0" as the program writes it).
    ''' </summary>
    Public Function TaskLine(name As String, ParamArray cells() As Object) As String
        Dim cols(28) As String
        For i As Integer = 0 To 28
            cols(i) = ""
        Next
        cols(1) = name
        cols(24) = "0"
        For i As Integer = 0 To cells.Length - 1 Step 2
            cols(CInt(cells(i))) = CStr(cells(i + 1))
        Next
        Return String.Join(vbTab, cols)
    End Function

    ''' <summary>
    ''' Starts frm_Main anew, as the program starts it, over the given task.TSV and log.TSV
    ''' lines, and returns it.
    ''' </summary>
    Public Function StartMain(taskLines() As String, Optional logLines() As String = Nothing) As DalreZa.frm_Main
        CloseMain()
        Directory.CreateDirectory(DataFolder)
        If taskLines IsNot Nothing Then File.WriteAllLines(Path.Combine(DataFolder, "task.TSV"), taskLines)
        If logLines IsNot Nothing OrElse taskLines IsNot Nothing Then File.WriteAllLines(Path.Combine(DataFolder, "log.TSV"), If(logLines, {}))
        Dim main = MyProject.Forms.frm_Main
        main.Show()
        Pump(500)
        Return main
    End Function

    ''' <summary>
    ''' Disposes the running frm_Main, and with it its tray icon.
    ''' </summary>
    Public Sub CloseMain()
        MyProject.Forms.frm_Main = Nothing
    End Sub

    ''' <summary>
    ''' Starts frm_Main and brings it back from the tray with its menu's 表示する, as a user does.
    ''' </summary>
    Public Function ShowMain(taskLines() As String, Optional logLines() As String = Nothing) As DalreZa.frm_Main
        Dim main = StartMain(taskLines, logLines)
        If Not main.Visible Then main.ContextMenu_Show_Dalreza.PerformClick()
        Pump(200)
        Return main
    End Function

    Public Function ReadTasks() As String()
        Return File.ReadAllLines(Path.Combine(DataFolder, "task.TSV"))
    End Function

    ''' <summary>The lines that the stand-in programs recorded, each "name TAB arguments".</summary>
    Public Function StubStarts() As String()
        Dim file As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "stubs.log")
        Return If(IO.File.Exists(file), IO.File.ReadAllLines(file), {})
    End Function

    Public Function ReadLog() As String()
        Return File.ReadAllLines(Path.Combine(DataFolder, "log.TSV"))
    End Function

End Module

''' <summary>
''' Every test class joins this collection, so that the forms are closed on their own thread,
''' with the tray icon taken down, before the runner unloads the tests.
''' </summary>
<CollectionDefinition("UI")>
Public Class UiCollection
    Implements ICollectionFixture(Of UiCollection), IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub()
                   ' Every default instance that was made, the main form last.
                   Dim forms = MyProject.Forms
                   For Each field In forms.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
                       Dim f = TryCast(field.GetValue(forms), Form)
                       If f IsNot Nothing AndAlso Not TypeOf f Is DalreZa.frm_Main Then f.Dispose()
                   Next
                   Ui.CloseMain()
               End Sub)
    End Sub
End Class
