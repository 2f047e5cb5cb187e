''' <summary>
''' Drives the form as a user does: clicks its buttons, types into its boxes and reads the
''' message boxes that the jobs show. The modem behind the driver is shared, so each test sets
''' up the state it needs.
''' </summary>
Public Class ClientTests
    Implements IDisposable

    Private Const OwnNumber As String = "+15550100"
    Private form As client.client

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts with its own freshly shown
    ''' form, and Dispose closes it afterwards.
    ''' </summary>
    Public Sub New()
        Open()
    End Sub

    ''' <summary>Opens the form as the program does.</summary>
    Private Sub Open()
        form = New client.client()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
    End Sub

    ''' <summary>Runs an action; returns each message box it showed as "[caption] text", closed.</summary>
    Private Shared Function Boxes(ByVal action As Action) As List(Of String)
        Dim shown As New List(Of String)
        ' A message box is modal, so action() does not return while one is open. This Windows
        ' Forms timer ticks on the UI thread during the box's own message loop, which lets the
        ' handler record and close the box and lets action finish.
        Dim timer As New Timer With {.Interval = 20}
        AddHandler timer.Tick,
            Sub()
                ' OpenForms is copied first because closing a form removes it from that collection
                ' during the loop.
                For Each box As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    ' Only forms with a non-public instance field named msgbox_text count as
                    ' boxes; the client form itself lacks it and is skipped.
                    Dim text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If text Is Nothing Then Continue For
                    ' For example, caption "Error" with text "No port name given" is recorded as
                    ' "[Error] No port name given".
                    shown.Add("[" & box.Text & "] " & text.GetValue(box))
                    box.Close()
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            ' The timer is disposed even when action throws, so it cannot close boxes in later
            ' steps.
            timer.Dispose()
        End Try
        Return shown
    End Function

    Private Function Click(ByVal button As String) As List(Of String)
        ' Find searches nested controls too; indexing (0) throws if no control has that name.
        Return Boxes(AddressOf CType(form.Controls.Find(button, True)(0), Button).PerformClick)
    End Function

    Private Function Box(ByVal name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

    Private Function Memory() As String()
        Return CType(Box("ListMemory"), ListBox).Items.Cast(Of String).ToArray()
    End Function

    ''' <summary>
    ''' Initialize runs first so the port box holds the default COM1 before connecting.
    ''' </summary>
    Private Sub Connect()
        Click("ButtonInitialize")
        Click("ButtonConnect")
    End Sub

    Private Function SendToOwnNumber(ByVal body As String) As List(Of String)
        ' The modem hands any SMS sent to its own number back as a received message, so this both
        ' stores it in memory and raises an incoming-SMS box.
        Box("TextBoxTo").Text = OwnNumber
        Box("TextBoxBody").Text = body
        Return Click("ButtonSend")
    End Function

    <Fact>
    Public Sub InitializeShowsDefaultPortAndConnectNeedsOne()
        Assert.Empty(Click("ButtonInitialize"))
        Assert.Equal("COM1", Box("TextBoxPort").Text)
        Box("TextBoxPort").Text = ""
        Assert.Equal({"[Error] No port name given"}, Click("ButtonConnect"))
    End Sub

    <Fact>
    Public Sub ModemStatusShowsConnection()
        ' Only the caption is checked here, not the exact error text.
        Assert.StartsWith("[Error] ", Assert.Single(Click("ButtonDisconnect")))
        Click("ButtonInitialize")
        Box("TextBoxPort").Text = "COM7"
        Assert.Empty(Click("ButtonConnect"))
        Assert.Equal({"[Modem status] Connected on COM7. Own number: " & OwnNumber}, Click("ButtonStatus"))
        Click("ButtonDisconnect")
        Assert.Equal({"[Modem status] Not connected. Own number: " & OwnNumber}, Click("ButtonStatus"))
    End Sub

    <Fact>
    Public Sub SMSStatusFollowsSend()
        Connect()
        Assert.Equal({"[SMS status] Not sent"}, Click("ButtonSMSStatus"))
        Box("TextBoxBody").Text = "hi"
        Assert.Equal({"[Error] No recipient given"}, Click("ButtonSend"))
        Box("TextBoxTo").Text = "+15550198"
        ' Sending to another number shows no box, and the status then names the most recent
        ' recipient.
        Assert.Empty(Click("ButtonSend"))
        Box("TextBoxTo").Text = "+15550199"
        Click("ButtonSend")
        Assert.Equal({"[SMS status] Sent to +15550199"}, Click("ButtonSMSStatus"))
    End Sub

    <Fact>
    Public Sub SMSToOwnNumberComesIn()
        Connect()
        Box("TextBoxURL").Text = "http://example.test"
        ' The URL is appended to the body after a space; the box caption is that text and the box
        ' text names the sender.
        Assert.Equal({"[hello http://example.test] SMS from " & OwnNumber}, SendToOwnNumber("hello"))
    End Sub

    <Fact>
    Public Sub MemoryIsReadDeletedAndCleared()
        Click("ButtonInitialize")
        ' Modem state outlives each form, so the test disconnects and clears memory itself instead
        ' of relying on earlier tests.
        Click("ButtonDisconnect")
        Assert.Equal({"[Error] The modem is not connected"}, Click("ButtonRefresh"))
        Click("ButtonConnect")
        Click("ButtonClear")
        SendToOwnNumber("first")
        SendToOwnNumber("second")
        Assert.Equal({"[Completed] Reading completed"}, Click("ButtonRefresh"))
        Assert.Equal({"first", "second"}, Memory())
        CType(Box("ListMemory"), ListBox).SelectedIndex = 0
        Click("ButtonDelete")
        Assert.Equal({"second"}, Memory())
        ' The list still holds only "second" after a refresh, which shows the delete reached the
        ' modem's memory and not just the list box.
        Click("ButtonRefresh")
        Assert.Equal({"second"}, Memory())
        Click("ButtonClear")
        Assert.Empty(Memory())
        Click("ButtonRefresh")
        Assert.Empty(Memory())
    End Sub

    <Fact>
    Public Sub USSDCommandIsAnswered()
        Connect()
        Box("USSDCommand").Text = "*100#"
        Assert.Equal({"[] USSD reply: Answer to *100#"}, Click("ButtonUSSD"))
    End Sub

    <Fact>
    Public Sub ClosingShowsNoBoxAndStopsIncomingSMS()
        Assert.Empty(Boxes(AddressOf form.Close))
        Open()
        Connect()
        ' If the closed form still received SMS, the send below would show two boxes instead of
        ' one.
        form.Close()
        Open()
        Connect()
        Assert.Single(SendToOwnNumber("once"))
    End Sub
End Class
