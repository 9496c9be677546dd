Imports System.IO
Imports System.Reflection

' One window at a time: Mono's Windows Forms does not take forms on several threads at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main window as the program shows it, on a socat pair whose one end is the port COM1
''' in the folder SERIAL_PORTS and whose other end plays the device.
''' </summary>
Friend NotInheritable Class Bench
    Implements IDisposable

    Friend ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Friend ReadOnly Ports As String = Path.Combine(Folder, "ports")
    Friend ReadOnly Form As FrmAlmeDex
    Friend ReadOnly Messages As New List(Of String)
    Private ReadOnly Received As New List(Of Byte)
    Private ReadOnly socat As Process
    Private ReadOnly answerer As New Timer With {.Interval = 50}
    Private device As FileStream

    Friend Sub New(Optional withDevice As Boolean = True)
        Directory.CreateDirectory(Ports)
        Environment.SetEnvironmentVariable("SERIAL_PORTS", Ports)
        If withDevice Then
            socat = Process.Start("socat", $"pty,raw,echo=0,link={Ports}/COM1 pty,raw,echo=0,link={Folder}/device")
            Assert.True(Pump(Function() File.Exists(Path.Combine(Folder, "device")) AndAlso File.Exists(Path.Combine(Ports, "COM1"))), "socat gave no pair")
            device = New FileStream(Path.Combine(Folder, "device"), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
            Task.Run(AddressOf Listen)
        End If
        AddHandler answerer.Tick, AddressOf AnswerMessageBoxes
        answerer.Start()
        Form = New FrmAlmeDex()
        Form.Show()
        Pump(Function() Form.TspCbxSerialPortName.Items.Count = Directory.GetFileSystemEntries(Ports).Length)
    End Sub

    ''' <summary>
    ''' Runs the message loop until the condition holds or the time is up.
    ''' </summary>
    Friend Shared Function Pump(condition As Func(Of Boolean), Optional seconds As Double = 5) As Boolean
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(10)
        Loop While watch.Elapsed.TotalSeconds < seconds
        Return False
    End Function

    ''' <summary>
    ''' Reads and closes each message box that the form shows.
    ''' </summary>
    Private Sub AnswerMessageBoxes(sender As Object, e As EventArgs)
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Dim text As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text IsNot Nothing AndAlso box.Visible Then
                Messages.Add(CStr(text.GetValue(box)))
                box.Close()
            End If
        Next
    End Sub

    Friend Shared Sub Click(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    Friend Sub Choose(portName As String)
        Form.TspCbxSerialPortName.SelectedItem = portName
        Assert.Equal(portName, Form.TspCbxSerialPortName.Text)
    End Sub

    Friend Sub Activate()
        Choose("COM1")
        Form.TspBtnSerialPortState.PerformClick()
        Assert.Equal("ACTIVATED", Form.TspBtnSerialPortState.Text)
    End Sub

    Friend Sub Send(ParamArray bytes As Byte())
        device.Write(bytes, 0, bytes.Length)
        device.Flush()
    End Sub

    ''' <summary>
    ''' Collects, on its own thread, the bytes that reach the device end.
    ''' </summary>
    Private Sub Listen()
        Dim buffer(63) As Byte
        Try
            Do
                Dim count As Integer = device.Read(buffer, 0, buffer.Length)
                If count = 0 Then Exit Do
                SyncLock Received
                    Received.AddRange(buffer.Take(count))
                End SyncLock
            Loop
        Catch ex As IOException
        End Try
    End Sub

    Friend Function ReceivedBytes() As Byte()
        SyncLock Received
            Return Received.ToArray()
        End SyncLock
    End Function

    ''' <summary>
    ''' Ends socat as a user would, so that it removes its links.
    ''' </summary>
    Friend Sub EndDevice()
        Process.Start("kill", socat.Id.ToString).WaitForExit()
        socat.WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        answerer.Dispose()
        If socat IsNot Nothing AndAlso Not socat.HasExited Then EndDevice()
        Directory.Delete(Folder, True)
    End Sub

End Class
