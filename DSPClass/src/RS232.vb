' Wraps a SerialPort to send byte commands and collect the reply. Each transfer opens the port on
' demand and writes. It then either closes the port, or polls the receive buffer until polls run
' out or an end byte arrives. Two flags can keep the port open after a transfer: KeepPortOpen sets
' one, and a short extra read after each reply sets the other when bytes are still arriving.
' COMClose clears both.
Imports System.IO.Ports
Imports System.Threading

Public Class RS232

    Private m_rs232 As SerialPort
    ''' <summary>
    ''' Set by CheckKeepRead when bytes keep arriving after a reply; while True, isPortClose leaves
    ''' the port open.
    ''' </summary>
    Private m_KeepRead As Boolean = False
    ''' <summary>
    ''' Set only by KeepPortOpen; while True, transfers do not close the port.
    ''' </summary>
    Private m_KeepWorking As Boolean = False

    ''' <summary>
    ''' Cleared while CheckKeepRead runs its nested Receive, so that inner call polls once and exits
    ''' without checking again or closing the port.
    ''' </summary>
    Private m_Checking As Boolean = True
    '建立建構子
    Public Sub New()

        '建立通訊物件
        ' The first port listed, or COM1, the program's default port, on a machine with none.
        Dim saPort() As String = GetPortName()
        m_rs232 = New IO.Ports.SerialPort(If(saPort.Length > 0, saPort(0), "COM1"), 19200, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)

    End Sub

    Public Sub New(ByVal sPortName As String, ByVal iBaudRate As Integer, ByVal Paritys As Parity, ByVal iDataBit As Integer, ByVal Stopbit As StopBits)
        '建立通訊物件
        m_rs232 = New IO.Ports.SerialPort(sPortName, iBaudRate, Paritys, iDataBit, Stopbit)

    End Sub

    '用來設定Baudrate如無法使用115200時可用此改低
    Public Sub setBaudRate(ByVal newBaudRate As Integer)
        m_rs232.BaudRate = newBaudRate
    End Sub

    '設定位元同位，在DTM、noise不溝通的情況下需要用到
    Public Sub setParity(ByVal newParity As Parity)
        m_rs232.Parity = newParity
    End Sub

    '輸入的變數要是和讀出來相同的形式字串，範例"N,8,1"
    '用來改變COM Port的設定，他會將奇偶性、資料位元、終止位元分開設定。
    Public Sub ChangeSetting(ByVal newSetting As String)
        Dim NewParity As String
        Dim NewDataBits As Integer
        Dim Newstop As Integer

        ' Expects at least five characters with fields at positions 0, 2 and 4, as in "E,7,2"; a
        ' shorter string throws. Val turns the digits into 7 and 2.
        NewParity = newSetting.Chars(0)
        NewDataBits = Val(newSetting.Chars(2))
        Newstop = Val(newSetting.Chars(4))
        '設定奇偶性
        Select Case NewParity
            Case "N"
                setParity(IO.Ports.Parity.None)
            Case "O"
                setParity(IO.Ports.Parity.Odd)
            Case "E"
                setParity(IO.Ports.Parity.Even)
            Case "M"
                setParity(IO.Ports.Parity.Mark)
            Case Else
                ' Any letter other than N, O, E or M selects Space parity.
                setParity(IO.Ports.Parity.Space)
        End Select

        '設定資料位元
        setDataBit(NewDataBits)

        '設定終止位元
        Select Case Newstop
            Case 0
                setStopBit(IO.Ports.StopBits.None)
            Case 1
                setStopBit(IO.Ports.StopBits.One)
            Case 2
                setStopBit(IO.Ports.StopBits.Two)
            Case Else
                setStopBit(IO.Ports.StopBits.OnePointFive)
        End Select
    End Sub

    '用來保持Open port的狀態，且將KeepWorking設定為True。進入此函式前請確認該DSP沒有做異動，及已經Close_port。
    Public Sub KeepPortOpen()
        ' Setting the flag keeps isPortClose from closing the port after each transfer until
        ' COMClose clears it.
        Me.m_KeepWorking = True
        Me.COMOpen()
    End Sub

    '設定資料位元要在6.0以上才準
    Public Sub setDataBit(ByVal newDataBits As Integer)
        m_rs232.DataBits = newDataBits
    End Sub

    '改變終止位元
    Public Sub setStopBit(ByVal newStopBits As IO.Ports.StopBits)
        m_rs232.StopBits = newStopBits
    End Sub

    '設定使用的port
    Public Sub setPortName(ByVal newPortName As String)
        ' No name, as the port list gives on a machine with no ports, keeps the port as it is.
        If newPortName <> "" Then m_rs232.PortName = newPortName
    End Sub

    '會自動依新增大小排列並儲存在array
    Public Function GetPortName() As String()
        Dim Array As New ArrayList
        Dim Port As String

        For Each Port In IO.Ports.SerialPort.GetPortNames
            Array.Add(Port)
        Next Port

        ' Sorted as strings, so COM10 comes before COM2; with no ports the result is an empty
        ' array.
        Array.Sort()

        Return Array.ToArray(GetType(System.String))
    End Function

    '關閉COM Port
    Public Sub COMClose()
        If m_rs232.IsOpen Then
            m_KeepWorking = False
            Me.m_KeepRead = False
            m_rs232.Close()

        End If

    End Sub

    '開啟COM Port
    Public Sub COMOpen()
        If Not m_rs232.IsOpen Then
            m_rs232.Open()
        End If

    End Sub

    '用來傳送命令
    Public Function TransferCommand(ByRef bCmd() As Byte) As Integer
        Dim iResult As Integer

        Try

            COMOpen()
            ' A write that blocks longer than 100 ms throws and ends in the ERR_PORT_OPEN_FAILED result
            ' below.
            Me.m_rs232.WriteTimeout = 100
            m_rs232.Write(bCmd, 0, bCmd.Length)

            ' Closes the port unless either keep flag is set.
            isPortClose()

            iResult = DSPERR.SUCCESS

        Catch ex As Exception

            If m_rs232.IsOpen Then m_rs232.Close()
            ' Any exception gives ERR_PORT_OPEN_FAILED, whether opening or writing failed.
            iResult = DSPERR.ERR_PORT_OPEN_FAILED

        End Try

        Return iResult

    End Function

    Public Function TransferCommandAndReply(ByRef bCmd() As Byte, ByRef bReceive() As Byte, Optional ByRef offset As Integer = 0, Optional ByVal MaxRead As Integer = 5, Optional ByVal EndChar As Byte = &H0) As Integer
        Dim iRedata As Integer

        Try

            COMOpen()
            Me.m_rs232.WriteTimeout = 100

            m_rs232.Write(bCmd, 0, bCmd.Length)


            ' Receive closes the port itself and turns its own errors into ERR_RECEIVE_FAIL, so
            ' only open or write failures reach this Catch.
            iRedata = Receive(bReceive, offset, MaxRead, EndChar)

        Catch ex As Exception

            If m_rs232.IsOpen Then m_rs232.Close()
            iRedata = DSPERR.ERR_PORT_OPEN_FAILED

        End Try

        Return iRedata

    End Function

    '用來接收資料
    ' When reading in binary, find the NULL character in the Array.
    ' 	In Visual Basic, a NULL is declared as ControlChars.NullChar, and in ASCII, it is 0.
    '   In C++, this is '\0'.
    Public Function Receive(ByRef bReceive() As Byte, Optional ByRef offset As Integer = 0, Optional ByVal MaxRead As Integer = 5, Optional ByVal EndChar As Byte = &H0) As Integer

        Dim ReadCount As Integer = MaxRead

        ' Receive data from serial port.
        Dim iResult As Integer
        Dim iTemp As Long = 0
        Dim iTotal As Long = 0
        Dim IsEndChar As Boolean = False
        Dim tempoffset As Integer = offset
        Dim startoffset As Integer = 0
        Dim isOK As Boolean = False

        ' A zero offset starts a fresh reply and clears stale bytes; a nonzero offset appends to
        ' data already in the buffer.
        If (offset = 0) Then
            Array.Clear(bReceive, 0, bReceive.Length)
        End If

        Try
            '1.check port
            COMOpen()

            Do
                ' Each pass waits 50 ms before checking the pending byte count, so the timeout is
                ' a number of polls rather than a clock.
                System.Threading.Thread.Sleep(50)

                m_rs232.ReadTimeout = 200
                iTemp = m_rs232.BytesToRead
                If (iTemp > 0) Then
                    iTotal = bReceive.Length - 1
                    ' if message is longer than buffer,
                    ' extend buffer length to accomdate.
                    If ((offset + iTemp - 1) > iTotal) Then
                        ' Grows the buffer to fit: length 4, offset 2 and 5 pending bytes give
                        ' upper bound 6, length 7.
                        ReDim Preserve bReceive(offset + iTemp - 1)
                    End If

                    '讀取buffer
                    startoffset = offset
                    offset = offset + m_rs232.Read(bReceive, offset, CInt(iTemp))

                    ' With an end byte, every poll lacking it counts down, so MaxRead 5 allows
                    ' about five polls in all. Without one, each poll with data resets the count,
                    ' so the call ends after MaxRead empty polls in a row, about 250 ms of silence
                    ' by default.
                    If (EndChar <> &H0) Then
                        ' Searches only the bytes read in this pass.
                        If Findkey(bReceive, EndChar, startoffset, offset - 1) Then
                            isOK = True
                            ReadCount = 0
                        Else
                            '如果有設定最大值則減1
                            If (ReadCount > 0) Then ReadCount = ReadCount - 1


                        End If
                    Else
                        ReadCount = MaxRead
                    End If

                ElseIf (iTemp <= 0) Then
                    If (ReadCount > 0) Then ReadCount = ReadCount - 1
                End If

                ' check to see if the iReadCount is greater than zero
                ' if it is not then return the error.
                If ReadCount = 0 Then
                    ' Success needs at least one byte since the call began, and with an end byte
                    ' set, that byte must also have been found.
                    If (offset = tempoffset) Then
                        iResult = DSPERR.ERR_RECEIVE_FAIL
                    Else
                        iResult = DSPERR.SUCCESS
                    End If

                    If ((EndChar <> &H0) And Not isOK) Then
                        iResult = DSPERR.ERR_RECEIVE_FAIL
                    End If

                    ' Only the outer call enters here; the nested call from CheckKeepRead finds
                    ' m_Checking False and just leaves the loop.
                    If m_Checking Then
                        Me.m_Checking = False
                        ' Reads whatever followed the reply into the same buffer and sets
                        ' m_KeepRead before the close decision.
                        CheckKeepRead(bReceive, offset)
                        '如果沒有保持通道連接則關閉COMPort


                        isPortClose()

                        ' Turns the filled count into the index of the last byte: 7 bytes read
                        ' from 0 return offset 6. The result was fixed before the extra read, so
                        ' trailing bytes do not change it.
                        If (offset > 0) Then
                            offset = offset - 1
                        End If

                        Return iResult
                    End If

                    Exit Do
                End If
            Loop

        Catch ex As Exception

            ' Any exception, including a failed open or read, closes the port and reports
            ' ERR_RECEIVE_FAIL.
            If m_rs232.IsOpen Then m_rs232.Close()
            Return DSPERR.ERR_RECEIVE_FAIL

        End Try

    End Function

    ''' <summary>
    ''' True if key occurs from start through final inclusive. A negative final means the upper
    ''' bound, and final below start, as after a zero-byte read, gives False.
    ''' </summary>
    Private Function Findkey(ByRef Source() As Byte, ByVal key As Byte, Optional ByVal start As Integer = 0, Optional ByVal final As Integer = -1) As Boolean
        Dim i As Integer = 0
        '如果Final有帶值的話就用原本的如果沒帶值則用UBound的值
        If final < 0 Then final = UBound(Source)
        If final < start Then Return False
        For i = start To final

            If (Source(i) = key) Then Return True
        Next

        Return False
    End Function

    Private Sub isPortClose()
        If (Not m_KeepRead) And (Not m_KeepWorking) Then
            COMClose()
        End If
    End Sub

    Private Sub CheckKeepRead(ByRef bReceive() As Byte, ByRef offset As Integer)
        Dim startoffset As Integer = 0
        m_Checking = False
        startoffset = offset


        ' MaxRead 0 with no end byte makes the nested Receive poll once, appending any pending
        ' bytes at offset.
        Receive(bReceive, offset, 0, 0)

        ' Any new byte means data is still arriving, so the port stays open for the next read.
        If (offset = startoffset) Then
            m_KeepRead = False
        Else
            m_KeepRead = True
        End If

        m_Checking = True

    End Sub

End Class
