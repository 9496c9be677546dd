' Stand-in for a Windows COM port and the device on it, for machines where System.IO.Ports
' cannot serve them (Mono on Linux). The ports are the entries of the folder named by the
' environment variable SERIAL_PORTS, such as a socat pseudo-terminal link COM1 whose other end
' plays the device. Only the members that FrmAlmeDex calls are here.
Imports System.ComponentModel
Imports System.IO
Imports System.Threading

Namespace Global.System.IO.Ports

    Public Class SerialDataReceivedEventArgs
        Inherits EventArgs
    End Class

    Public Class SerialPort
        Inherits Component

        Private stream As FileStream
        Private streamEntry As String
        Private opened As Boolean
        Private ReadOnly received As New Queue(Of Byte)
        Private ReadOnly raising As New Object

        Public Event DataReceived(sender As Object, e As SerialDataReceivedEventArgs)

        Public Property PortName As String
        Public Property BaudRate As Integer
        Public Property DataBits As Integer
        Public Property StopBits As StopBits
        Public Property Parity As Parity

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' The names of the entries of the folder SERIAL_PORTS; none where it is unset.
        ''' </summary>
        Public Shared Function GetPortNames() As String()
            Dim folder As String = Environment.GetEnvironmentVariable("SERIAL_PORTS")
            If String.IsNullOrEmpty(folder) OrElse Not Directory.Exists(folder) Then
                Return New String() {}
            End If
            Return Directory.GetFileSystemEntries(folder).Select(Function(entry) Path.GetFileName(entry)).ToArray()
        End Function

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return opened
            End Get
        End Property

        ''' <summary>
        ''' Opens the entry PortName of SERIAL_PORTS. The reader of an earlier Open of the same entry
        ''' is taken up again: it still waits on the device, and a second reader would share its bytes.
        ''' </summary>
        Public Sub Open()
            If IsOpen Then
                Throw New InvalidOperationException("The port is already open.")
            End If
            Dim entry As String = Path.Combine(Environment.GetEnvironmentVariable("SERIAL_PORTS"), PortName)
            SyncLock received
                If stream Is Nothing OrElse entry <> streamEntry Then
                    Dim device As New FileStream(entry, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
                    stream = device
                    streamEntry = entry
                    Dim reader As New Thread(Sub() Receive(device)) With {.IsBackground = True}
                    reader.Start()
                End If
                opened = True
            End SyncLock
        End Sub

        ''' <summary>
        ''' Waits, as the Windows port does, until a DataReceived handler that is running has returned.
        ''' </summary>
        Public Sub Close()
            SyncLock raising
                opened = False
            End SyncLock
        End Sub

        ''' <summary>
        ''' Reads what the device sends, on its own thread, and raises DataReceived there as the
        ''' Windows port does. Bytes that come while the port is closed are dropped; the thread ends
        ''' when the device's end goes away or another entry is opened.
        ''' </summary>
        Private Sub Receive(device As FileStream)
            Dim buffer(255) As Byte
            Try
                Do
                    Dim count As Integer = device.Read(buffer, 0, buffer.Length)
                    If count = 0 Then Exit Do
                    SyncLock received
                        If stream IsNot device Then Exit Do
                        If Not opened Then Continue Do
                        For index As Integer = 0 To count - 1
                            received.Enqueue(buffer(index))
                        Next
                    End SyncLock
                    SyncLock raising
                        RaiseEvent DataReceived(Me, New SerialDataReceivedEventArgs())
                    End SyncLock
                Loop
            Catch ex As IOException
            End Try
            SyncLock received
                If stream Is device Then stream = Nothing
            End SyncLock
            device.Dispose()
        End Sub

        Public ReadOnly Property BytesToRead As Integer
            Get
                SyncLock received
                    Return received.Count
                End SyncLock
            End Get
        End Property

        Public Function ReadByte() As Integer
            SyncLock received
                Return received.Dequeue()
            End SyncLock
        End Function

        Public Function ReadExisting() As String
            SyncLock received
                Dim existing As String = Text.Encoding.ASCII.GetString(received.ToArray())
                received.Clear()
                Return existing
            End SyncLock
        End Function

        Public Sub Write(buffer As Byte(), offset As Integer, count As Integer)
            If Not IsOpen Then
                Throw New InvalidOperationException("The port is closed.")
            End If
            stream.Write(buffer, offset, count)
            stream.Flush()
        End Sub

    End Class

End Namespace
