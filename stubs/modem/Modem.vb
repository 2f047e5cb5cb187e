' Stand-in for the GSM modem driver library and the one modem behind it, with its SIM and
' network. It talks to no serial port: the modem's state lives in this process, and what it
' answers is worked out from what the client hands it. Only the members the client calls.

Friend Module Modem
    Friend Const OwnNumber As String = "+15550100"
    ''' <summary>The port the modem is connected on; Nothing while it is not connected.</summary>
    Friend Port As String
    ''' <summary>Received messages, in arrival order.</summary>
    Friend Memory As New List(Of SMSMessage)
    Friend Handlers As New List(Of SMSHandler)

    Friend Sub CheckConnected()
        If Port Is Nothing Then Throw New Exception("The modem is not connected")
    End Sub
End Module

Public Class SMSDriver
    Public Event USSD(ByVal content As String, ByVal code As UInteger, ByVal rcpt As String)

    Public Property PortName As String = "COM1"

    Public ReadOnly Property StatusStr As String
        Get
            If Port Is Nothing Then Return "Not connected. Own number: " & OwnNumber
            Return "Connected on " & Port & ". Own number: " & OwnNumber
        End Get
    End Property

    Public Sub Connect()
        If String.IsNullOrEmpty(PortName) Then Throw New Exception("No port name given")
        Port = PortName
    End Sub

    Public Sub Disconnect()
        Port = Nothing
    End Sub

    Friend Sub Reply(ByVal content As String, ByVal code As UInteger, ByVal rcpt As String)
        RaiseEvent USSD(content, code, rcpt)
    End Sub
End Class

Public Class SMSMessage
    Public Property [To] As String
    Public Property Body As String
    Public Property URL As String
    Public Property From As String
    Private sent As Boolean

    Public ReadOnly Property StatusStr As String
        Get
            If Not sent Then Return "Not sent"
            Return "Sent to " & [To]
        End Get
    End Property

    Public Sub Send()
        CheckConnected()
        If String.IsNullOrEmpty([To]) Then Throw New Exception("No recipient given")
        sent = True
        If [To] <> OwnNumber Then Return
        Dim received As New SMSMessage With {.From = OwnNumber, .Body = Body}
        If Not String.IsNullOrEmpty(URL) Then received.Body &= " " & URL
        Memory.Add(received)
        For Each handler In Handlers.ToArray()
            handler.Deliver(received)
        Next
    End Sub
End Class

Public Class SMSHandler
    Public Event IncomingSMS(ByVal sms As Object)

    Public Sub Register()
        Handlers.Add(Me)
    End Sub

    Public Sub Unregister()
        Handlers.Remove(Me)
    End Sub

    Friend Sub Deliver(ByVal sms As SMSMessage)
        RaiseEvent IncomingSMS(sms)
    End Sub
End Class

''' <summary>The modem's SMS memory; For Each gives its messages in memory order.</summary>
Public Class SMSMemory
    Implements IEnumerable

    Public Event Completed()

    Public Sub Read()
        CheckConnected()
        RaiseEvent Completed()
    End Sub

    Public Sub Remove(ByVal index As UInteger)
        Memory.RemoveAt(CInt(index))
    End Sub

    Public Sub Clear()
        Memory.Clear()
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Memory.GetEnumerator()
    End Function
End Class

Public Class USSDRequest
    Public Property Content As String

    ''' <summary>The stand-in network answers through the driver's USSD event.</summary>
    Public Sub SendWithReply(ByVal driver As SMSDriver)
        CheckConnected()
        If String.IsNullOrEmpty(Content) Then Throw New Exception("No USSD command given")
        driver.Reply("Answer to " & Content, 0, Content)
    End Sub
End Class
