Imports System.Collections.Concurrent

''' <summary>
''' Holds serial send requests in a thread-safe queue and converts hex text into the bytes to send.
''' </summary>
Module ModuleSendSignal

    ''' <summary>
    ''' ConcurrentQueue lets threads enqueue and dequeue SendSignalData without locking.
    ''' </summary>
    Public sendSignalQueue As New ConcurrentQueue(Of SendSignalData)

    ''' <summary>
    ''' Spaces are removed first, so "0A 1B" gives {&amp;H0A, &amp;H1B}. An odd number of remaining
    ''' characters throws, as does any pair that is not hex, and an empty string yields an empty
    ''' array.
    ''' </summary>
    Public Function HexStringToByteArray(ByVal s As String) As Byte()
        s = s.Replace(" ", "")
        If ((s.Length And 1) = 1) Then
            Throw New FormatException("Odd string length when even string length is required.")
        End If

        Dim l As Integer = s.Length \ 2
        Dim b(l - 1) As Byte
        For i = 0 To l - 1
            b(i) = Convert.ToByte(s.Substring((i * 2), 2), 16)
        Next i
        Return b
    End Function

    ''' <summary>
    ''' Port, command and baud rate stay strings; the parameterless constructor stamps the current
    ''' local time, and the other takes a given one.
    ''' </summary>
    Public Class SendSignalData
        Private mComport, mCmd, mBaudrate As String
        Private mSendTime As DateTime
        Public Sub New()
            mSendTime = Now()
        End Sub
        Public Sub New(ByVal sendTime As DateTime)
            mSendTime = sendTime
        End Sub
        Public Property SendTime As DateTime
            Get
                Return mSendTime
            End Get
            Set(ByVal value As DateTime)
                mSendTime = value
            End Set
        End Property
        Public Property ComPort As String
            Get
                Return mComport
            End Get
            Set(ByVal value As String)
                mComport = value
            End Set
        End Property
        Public Property Cmd As String
            Get
                Return mCmd
            End Get
            Set(ByVal value As String)
                mCmd = value
            End Set
        End Property
        Public Property Baudrate As String
            Get
                Return mBaudrate
            End Get
            Set(ByVal value As String)
                mBaudrate = value
            End Set
        End Property
    End Class

End Module
