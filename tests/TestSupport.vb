Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on one UI thread, answers the program's message boxes and modal forms, and
''' gives each test a fresh settings store, data folder and logger folder.
''' </summary>
Public Module TestSupport
    ''' <summary>Texts of the message boxes shown since the test began.</summary>
    Public Messages As New List(Of String)
    Private ReadOnly Answers As New Queue(Of DialogResult)
    Private ReadOnly FormHandlers As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly Handled As New HashSet(Of Form)
    Private UiThread As Thread
    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private WithEvents Watcher As Windows.Forms.Timer
    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "vsdsp-tests-" & Process.GetCurrentProcess().Id)

    ''' <summary>Runs a test body on the UI thread with empty settings, data folder and answers.</summary>
    Public Sub Ui(body As Action)
        If UiThread Is Nothing Then
            UiThread = New Thread(Sub()
                                      Watcher = New Windows.Forms.Timer With {.Interval = 50}
                                      Watcher.Start()
                                      For Each a In Work.GetConsumingEnumerable()
                                          a()
                                      Next
                                  End Sub)
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.IsBackground = True
            UiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         Reset()
                         body()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         For Each f In Application.OpenForms.Cast(Of Form).ToList()
                             f.Dispose()
                         Next
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(120000) Then Throw New TimeoutException("test body did not finish")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Private Sub Reset()
        Messages.Clear() : Answers.Clear() : FormHandlers.Clear()
        Try
            DeleteSetting("VS_DSP")
        Catch
        End Try
        Dim work As String = Path.Combine(Root, Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(work)
        Directory.SetCurrentDirectory(work)
        Environment.SetEnvironmentVariable("VSDSP_DEVICE", Nothing)
    End Sub

    ''' <summary>The answers given, in order, to the next message boxes (OK when none is queued).</summary>
    Public Sub Answer(ParamArray results() As DialogResult)
        For Each r In results
            Answers.Enqueue(r)
        Next
    End Sub

    ''' <summary>Runs handler on the named form once it is shown modally; the handler closes it.</summary>
    Public Sub OnForm(name As String, handler As Action(Of Form))
        FormHandlers(name) = handler
    End Sub

    Private Sub Watcher_Tick(sender As Object, e As EventArgs) Handles Watcher.Tick
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible OrElse Handled.Contains(f) Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Handled.Add(f)
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
            ElseIf FormHandlers.ContainsKey(f.Name) Then
                Dim h = FormHandlers(f.Name)
                FormHandlers.Remove(f.Name)
                ' Run after this tick, so message boxes the handler raises are answered too.
                Dim target As Form = f
                f.BeginInvoke(New Action(Sub() h(target)))
            End If
        Next
    End Sub

    ''' <summary>Calls a form's private event handler as its control would.</summary>
    Public Sub Fire(target As Object, handler As String, Optional e As EventArgs = Nothing)
        Dim m = target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Try
            m.Invoke(target, {target, If(e, EventArgs.Empty)})
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>A form's control or field by name.</summary>
    Public Function Ctl(Of T)(target As Object, name As String) As T
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim p = target.GetType().GetProperty(name, flags)
        If p IsNot Nothing Then Return CType(p.GetValue(target), T)
        Return CType(target.GetType().GetField(name, flags).GetValue(target), T)
    End Function

    ''' <summary>Makes a logger folder with the given logs (rows as the stand-in reads them) and attaches it.</summary>
    Public Function Device(ParamArray logs()() As String) As String
        Dim dir As String = Path.Combine(Directory.GetCurrentDirectory(), "device")
        Directory.CreateDirectory(dir)
        For i = 0 To logs.Length - 1
            File.WriteAllLines(Path.Combine(dir, "log" & (i + 1) & ".txt"), logs(i))
        Next
        File.WriteAllLines(Path.Combine(dir, "sensor.txt"), {"temp=25.0", "humi=50.0"})
        Environment.SetEnvironmentVariable("VSDSP_DEVICE", dir)
        Return dir
    End Function
End Module
