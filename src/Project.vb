''' <summary>
''' Holds a serial session's settings: port parameters, send and display options, saved orders and
''' messages, and send/receive counters. Each setter for DataBit, Parity, StopBits, Handshake, RTS,
''' DTR, SendByHex, SendWithNewLine, DisplayHex and DisplayTime raises changed only when the new
''' value differs from the stored one. Baudrate, Com, fn, the two lists and the counters are plain
''' members that leave changed as it is.
''' </summary>
Public Class Project
    ''' <summary>
    ''' Baud rate is kept as text, defaulting to "9600"; assigning it does not set changed.
    ''' </summary>
    Public Property Baudrate As String = "9600"
    Public Property Com As String
    Public fn As String
    Public Property Orders As New List(Of Order)
    Public Msgs As New List(Of Msg)
    ''' <summary>
    ''' Both counters start at zero, and nothing in this class updates them.
    ''' </summary>
    Public SendNum As Integer = 0
    Public RecvNum As Integer = 0
    ''' <summary>
    ''' The setters below only ever set this to True; nothing here resets it to False.
    ''' </summary>
    Public changed As Boolean = False

    Dim _databit As String
    Public Property DataBit As String
        Get
            Return _databit
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing as equal to "", so assigning "" to an unset
            ' DataBit leaves changed False. The same holds for Parity, StopBits and Handshake.
            If _databit <> value Then
                _databit = value
                changed = True
            End If
        End Set
    End Property

    Dim _parity As String
    Public Property Parity As String
        Get
            Return _parity
        End Get
        Set(value As String)
            If _parity <> value Then
                _parity = value
                changed = True
            End If
        End Set
    End Property

    Dim _stopbits As String
    Public Property StopBits As String
        Get
            Return _stopbits
        End Get
        Set(value As String)
            If _stopbits <> value Then
                _stopbits = value
                changed = True
            End If
        End Set
    End Property

    Dim _Handshake As String
    Public Property Handshake As String
        Get
            Return _Handshake
        End Get
        Set(value As String)
            If _Handshake <> value Then
                _Handshake = value
                changed = True
            End If
        End Set
    End Property

    Dim _rts As Boolean
    ''' <summary>
    ''' The Boolean backing fields start False, so a first assignment of False to RTS or DTR does
    ''' not mark changed.
    ''' </summary>
    Public Property RTS As Boolean
        Get
            Return _rts
        End Get
        Set(value As Boolean)
            If _rts <> value Then
                _rts = value
                changed = True
            End If
        End Set
    End Property

    Dim _dtr As Boolean
    Public Property DTR As Boolean
        Get
            Return _dtr
        End Get
        Set(value As Boolean)
            If _dtr <> value Then
                _dtr = value
                changed = True
            End If
        End Set
    End Property

    '发送状态
    Dim _sendbyhex As Boolean = True
    ''' <summary>
    ''' The backing field starts True, so only assigning False registers as a change. Set False and
    ''' then True, and changed is already True after the first step.
    ''' </summary>
    Public Property SendByHex As Boolean
        Get
            Return _sendbyhex
        End Get
        Set(value As Boolean)
            If _sendbyhex <> value Then
                _sendbyhex = value
                changed = True
            End If
        End Set
    End Property

    Dim _sendwithnewline As Boolean
    Public Property SendWithNewLine As Boolean
        Get
            Return _sendwithnewline
        End Get
        Set(value As Boolean)
            If _sendwithnewline <> value Then
                _sendwithnewline = value
                changed = True
            End If
        End Set
    End Property
    '发送状态
    '显示状态
    Dim _displayhex As Boolean = True
    ''' <summary>
    ''' DisplayHex defaults to True like SendByHex, so a fresh project shows received data as hex
    ''' until it is switched off.
    ''' </summary>
    Public Property DisplayHex As Boolean
        Get
            Return _displayhex
        End Get
        Set(value As Boolean)
            If _displayhex <> value Then
                _displayhex = value
                changed = True
            End If
        End Set
    End Property

    Dim _displaytime As Boolean = True
    ''' <summary>
    ''' Timestamps are shown by default, and only a real toggle marks the project as changed.
    ''' </summary>
    Public Property DisplayTime As Boolean
        Get
            Return _displaytime
        End Get
        Set(value As Boolean)
            If _displaytime <> value Then
                _displaytime = value
                changed = True
            End If
        End Set
    End Property
    '显示状态
End Class
