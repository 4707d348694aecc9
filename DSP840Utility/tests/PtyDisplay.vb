Imports System.Runtime.InteropServices
Imports System.Threading

''' <summary>
''' Plays the display for a test: a pseudo-terminal whose far end is linked at /dev/ttyACM9, so
''' the program lists it before /dev/ttyS0. Each chunk the program writes is kept in Received and
''' handed to Answer, whose bytes go back on the line.
''' </summary>
Public Class PtyDisplay
    Implements IDisposable

    ''' <summary>
    ''' The link in /dev that points at the pty's slave end; ProgramLine saves this path as the
    ''' chosen port, and both New and Dispose remove any link already there.
    ''' </summary>
    Public Const LinkPath As String = "/dev/ttyACM9"
    ''' <summary>
    ''' Called on the reader thread with each chunk as it arrives, so a test can set or swap it at
    ''' any time; a Nothing or empty reply sends nothing back.
    ''' </summary>
    Public Answer As Func(Of Byte(), Byte())
    ''' <summary>
    ''' The reader thread appends and the test thread takes, so every use is inside SyncLock on this
    ''' list.
    ''' </summary>
    Private ReadOnly m_Received As New List(Of Byte)
    ''' <summary>
    ''' Opened non-blocking, so read returns at once when nothing is waiting and the reader loop can
    ''' notice m_Running going False.
    ''' </summary>
    Private ReadOnly m_Master As Integer
    Private ReadOnly m_Slave As Integer
    Private m_Running As Boolean = True
    Private ReadOnly m_Reader As Thread

    <DllImport("libc")> Private Shared Function posix_openpt(ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function grantpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function unlockpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function ptsname(ByVal fd As Integer) As IntPtr
    End Function
    <DllImport("libc")> Private Shared Function open(ByVal path As String, ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function close(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function read(ByVal fd As Integer, ByVal buf() As Byte, ByVal count As IntPtr) As IntPtr
    End Function
    <DllImport("libc")> Private Shared Function write(ByVal fd As Integer, ByVal buf() As Byte, ByVal count As IntPtr) As IntPtr
    End Function
    <DllImport("libc")> Private Shared Function tcgetattr(ByVal fd As Integer, ByVal termios() As Byte) As Integer
    End Function
    <DllImport("libc")> Private Shared Sub cfmakeraw(ByVal termios() As Byte)
    End Sub
    <DllImport("libc")> Private Shared Function tcsetattr(ByVal fd As Integer, ByVal actions As Integer, ByVal termios() As Byte) As Integer
    End Function
    <DllImport("libc")> Private Shared Function symlink(ByVal target As String, ByVal linkpath As String) As Integer
    End Function
    <DllImport("libc")> Private Shared Function unlink(ByVal path As String) As Integer
    End Function

    Public Sub New()
        ' Opaque buffer for the native termios struct; its bytes are only passed from tcgetattr
        ' through cfmakeraw to tcsetattr, never read here.
        Dim termios(255) As Byte
        ' O_RDWR Or O_NOCTTY Or O_NONBLOCK
        m_Master = posix_openpt(2 Or &H100 Or &H800)
        ' grantpt and unlockpt must both run before the slave can be opened; their results are not
        ' checked.
        grantpt(m_Master)
        unlockpt(m_Master)
        ' The name is copied into a managed string straight away, before any other call can reuse
        ' ptsname's buffer.
        Dim slavePath As String = Marshal.PtrToStringAnsi(ptsname(m_Master))
        ' Holding the slave open keeps the line up while the program closes and reopens its port.
        m_Slave = open(slavePath, 2 Or &H100)
        ' Raw mode turns off echo, line buffering and byte translation on the slave, so frames
        ' pass through unchanged both ways.
        tcgetattr(m_Slave, termios)
        cfmakeraw(termios)
        ' Action 0 applies the settings at once.
        tcsetattr(m_Slave, 0, termios)
        ' symlink fails if the path already exists, so a link left by an earlier run is removed
        ' first.
        unlink(LinkPath)
        symlink(slavePath, LinkPath)
        m_Reader = New Thread(AddressOf ReadLoop)
        m_Reader.IsBackground = True
        m_Reader.Start()
    End Sub

    Private Sub ReadLoop()
        Dim buf(4095) As Byte
        Do While m_Running
            ' With no data the non-blocking read returns -1, which the next check turns into a 2
            ' ms wait.
            Dim n As Integer = read(m_Master, buf, New IntPtr(buf.Length)).ToInt32()
            If n <= 0 Then
                Thread.Sleep(2)
                Continue Do
            End If
            ' A chunk is whatever one read returned, so one frame may arrive split over chunks or
            ' several frames in one; Answer sees those boundaries as they fall.
            Dim chunk(n - 1) As Byte
            Array.Copy(buf, chunk, n)
            SyncLock m_Received
                m_Received.AddRange(chunk)
            End SyncLock
            ' Answer runs outside the lock, so a slow reply never holds up TakeReceived.
            Dim reply As Byte() = If(Answer Is Nothing, Nothing, Answer(chunk))
            If reply IsNot Nothing AndAlso reply.Length > 0 Then Send(reply)
        Loop
    End Sub

    Public Sub Send(ByVal bytes() As Byte)
        ' The count written is not checked.
        write(m_Master, bytes, New IntPtr(bytes.Length))
    End Sub

    ''' <summary>Everything received so far; clears the record.</summary>
    Public Function TakeReceived() As Byte()
        ' The pause lets the reader collect bytes the program has just written; anything later
        ' lands in the next call.
        Thread.Sleep(100)
        SyncLock m_Received
            Dim all As Byte() = m_Received.ToArray()
            m_Received.Clear()
            Return all
        End SyncLock
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Running = False
        ' Joining before closing keeps the reader from reading a descriptor that is already
        ' closed.
        m_Reader.Join()
        unlink(LinkPath)
        close(m_Slave)
        close(m_Master)
    End Sub
End Class
