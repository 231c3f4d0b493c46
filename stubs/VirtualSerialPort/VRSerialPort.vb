' Stand-in for the outside program's virtual COM port (VirtualSerialPort.VRSerialPort). Port "VCOMn"
' on side "C" is the pty link /tmp/vcom/VCOMn.C; the outside program opens the other end,
' /tmp/vcom/VCOMn.S, of the socat pair that stubs/vcom-pairs.sh makes. Written from its callers.
Namespace VirtualSerialPort

    Public Class VRSerialPort
        Public Property PortName As String = "VCOM1"
        Public Property Side As String = "C"
        Public Event DataReceived(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs)

        ' One reader thread per link, kept across Close and Open: a read blocked on a pty can't be
        ' cut short, so a thread per Open would swallow bytes meant for the next Open.
        Private Class Link
            Public Stream As FileStream
            Public Owner As VRSerialPort
        End Class
        Private Shared ReadOnly Links As New Dictionary(Of String, Link)

        Private ReadOnly rxQueue As New Queue(Of Byte)
        Private txStream As FileStream
        Private myLink As Link
        Private Shared ReadOnly charsArgs As SerialDataReceivedEventArgs = MakeArgs()

        ' The event args have no public constructor; the handler doesn't read them.
        Private Shared Function MakeArgs() As SerialDataReceivedEventArgs
            Try
                Return Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, New Object() {SerialData.Chars}, Nothing)
            Catch
                Return Nothing
            End Try
        End Function

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return myLink IsNot Nothing
            End Get
        End Property

        ''' <summary>Opens the link; when it isn't there IsOpen just stays False.</summary>
        Public Sub Open()
            If IsOpen Then Return
            Dim path = "/tmp/vcom/" & PortName & "." & Side
            Try
                If Not File.Exists(path) Then Return
                txStream = New FileStream(path, FileMode.Open, FileAccess.Write, FileShare.ReadWrite)
                SyncLock Links
                    Dim l As Link = Nothing
                    If Not Links.TryGetValue(path, l) Then
                        l = New Link With {.Stream = New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)}
                        Links(path) = l
                        Dim t As New Thread(Sub() ReadLoop(path, l))
                        t.IsBackground = True
                        t.Start()
                    End If
                    SyncLock rxQueue
                        rxQueue.Clear()
                    End SyncLock
                    l.Owner = Me
                    myLink = l
                End SyncLock
            Catch
                Close()
            End Try
        End Sub

        Public Sub Close()
            SyncLock Links
                If myLink IsNot Nothing AndAlso myLink.Owner Is Me Then myLink.Owner = Nothing
                myLink = Nothing
            End SyncLock
            If txStream IsNot Nothing Then
                Try
                    txStream.Dispose()
                Catch
                End Try
                txStream = Nothing
            End If
            SyncLock rxQueue
                Monitor.PulseAll(rxQueue)
            End SyncLock
        End Sub

        ''' <summary>Reads the link; bytes go to the port that has it open, else are dropped.</summary>
        Private Shared Sub ReadLoop(ByVal path As String, ByVal l As Link)
            Dim buf(4095) As Byte
            Do
                Dim n As Integer
                Try
                    n = l.Stream.Read(buf, 0, buf.Length)
                Catch
                    n = 0
                End Try
                Dim owner As VRSerialPort
                SyncLock Links
                    owner = l.Owner
                    If n <= 0 Then
                        ' The pair is gone (socat ended): the port closes.
                        Links.Remove(path)
                        l.Stream.Dispose()
                        If owner IsNot Nothing Then owner.myLink = Nothing
                    End If
                End SyncLock
                If owner Is Nothing Then
                    If n <= 0 Then Return
                    Continue Do
                End If
                SyncLock owner.rxQueue
                    For i = 0 To n - 1
                        owner.rxQueue.Enqueue(buf(i))
                    Next
                    Monitor.PulseAll(owner.rxQueue)
                End SyncLock
                If n <= 0 Then Return
                owner.OnDataReceived()
            Loop
        End Sub

        Private Sub OnDataReceived()
            RaiseEvent DataReceived(Me, charsArgs)
        End Sub

        Public ReadOnly Property BytesToRead As Integer
            Get
                SyncLock rxQueue
                    Return rxQueue.Count
                End SyncLock
            End Get
        End Property

        ''' <summary>Waits for the next byte; -1 once the port is closed.</summary>
        Public Function ReadByte() As Integer
            SyncLock rxQueue
                Do While rxQueue.Count = 0
                    If Not IsOpen Then Return -1
                    Monitor.Wait(rxQueue, 100)
                Loop
                Return rxQueue.Dequeue()
            End SyncLock
        End Function

        Public Sub Write(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer)
            If txStream Is Nothing Then Throw New InvalidOperationException("The port is closed.")
            txStream.Write(buffer, offset, count)
            txStream.Flush()
        End Sub
    End Class

End Namespace
