' A Windows form that drives a GSM modem through the HeadwindGSM objects: it sends SMS and USSD
' requests, shows incoming SMS, and lists, deletes or clears messages in the modem's memory.
' Initialize must be pressed first, because it creates the driver, handler and memory objects that
' every other button and event uses. Until then those calls fail, and the error handler reports
' the failure in a message box. Results arrive through events rather than return values. The
' handler raises IncomingSMS, the memory object raises Completed after a read, and the driver
' raises USSD when a reply comes in.
Imports HeadwindGSM

Public Class client

    Private WithEvents drv As SMSDriver
    Private WithEvents hdlr As SMSHandler
    Private WithEvents hmem As SMSMemory

    ''' <summary>
    ''' These three fields are untyped Objects, so calls on them are late-bound.
    ''' </summary>
    Private sentMsg
    Private msg
    Private ussd

    Private Sub ButtonDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDisconnect.Click
        On Error GoTo ErrorHandler
        drv.Disconnect()
        Exit Sub
ErrorHandler:
        MessageBox.Show(Err.Description, "Error")
    End Sub

    Private Sub ButtonConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConnect.Click
        On Error GoTo ErrorHandler
        drv.PortName = TextBoxPort.Text
        drv.Connect()
        Exit Sub
ErrorHandler:
        MessageBox.Show(Err.Description, "Error")
    End Sub

    Private Sub ButtonInitialize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInitialize.Click
        On Error GoTo ErrorHandler
        drv = New SMSDriver()
        TextBoxPort.Text = drv.PortName
        msg = CreateObject("HeadwindGSM.SMSMessage")
        ' This gives the SMS status button an object to query before anything has been sent.
        sentMsg = msg
        hdlr = New SMSHandler()
        hdlr.Register()
        hmem = New SMSMemory()
        Exit Sub
ErrorHandler:
        MessageBox.Show(Err.Description, "Error")
    End Sub

    Private Sub ButtonStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStatus.Click
        On Error GoTo ErrorHandler
        MessageBox.Show(drv.StatusStr, "Modem status")
        Exit Sub
ErrorHandler:
        MessageBox.Show(Err.Description, "Error")
    End Sub

    Private Sub ButtonSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSend.Click
        On Error GoTo ErrorHandler
        msg.To = TextBoxTo.Text
        msg.Body = TextBoxBody.Text
        msg.URL = TextBoxURL.Text
        msg.Send()
        ' The sent message is kept for status queries. A fresh object replaces msg so that later
        ' edits do not change the message already sent.
        sentMsg = msg
        msg = CreateObject("HeadwindGSM.SMSMessage")
        Exit Sub
ErrorHandler:
        MessageBox.Show(Err.Description, "Error")
    End Sub

    Private Sub ButtonSMSStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSMSStatus.Click
        On Error GoTo ErrorHandler
        MessageBox.Show(sentMsg.StatusStr, "SMS status")
        Exit Sub
ErrorHandler:
        MessageBox.Show(Err.Description, "Error")
    End Sub

    Private Sub hdlr_IncomingSMS(ByVal sms As Object) Handles hdlr.IncomingSMS
        On Error GoTo ErrorHandler
        MessageBox.Show("SMS from " + sms.From, sms.Body)
        Exit Sub
ErrorHandler:
        MessageBox.Show(Err.Description, "Error")
    End Sub

    Private Sub client_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error GoTo ErrorHandler
        hdlr.Unregister()
' Errors during close are ignored, because the label falls straight through to End Sub.
ErrorHandler:
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        On Error GoTo ErrorHandler
        ' The list is emptied first because hmem_Completed appends to it rather than replacing it.
        ListMemory.Items.Clear()
        ' Read only starts the work. The list is filled later, when hmem raises Completed.
        hmem.Read()
        Exit Sub
ErrorHandler:
        MessageBox.Show(Err.Description, "Error")
    End Sub

    Private Sub hmem_Completed() Handles hmem.Completed
        On Error GoTo ErrorHandler
        MessageBox.Show("Reading completed", "Completed")
        Dim sms As SMSMessage
        ' The list gets one entry per stored message, in enumeration order, so each list position
        ' matches that message's index in memory.
        For Each sms In hmem
            ListMemory.Items.Add(sms.Body)
        Next
        Exit Sub
ErrorHandler:
        MessageBox.Show(Err.Description, "Error")
    End Sub

    Private Sub drv_USSD(ByVal content As String, ByVal code As UInteger, ByVal rcpt As String) Handles drv.USSD
        MessageBox.Show("USSD reply: " + content)
    End Sub

    Private Sub ButtonClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClear.Click
        On Error GoTo ErrorHandler
        hmem.Clear()
        ListMemory.Items.Clear()
        Exit Sub
ErrorHandler:
        MessageBox.Show(Err.Description, "Error")
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        ' With no item selected, SelectedIndex is -1, so this check also keeps the CUInt
        ' conversion below from failing.
        If ListMemory.SelectedIndex < 0 Then Exit Sub
        ' The item is removed from memory first, while SelectedIndex still points at the item to
        ' delete, and then from the list.
        hmem.Remove(CUInt(ListMemory.SelectedIndex))
        ListMemory.Items.RemoveAt(ListMemory.SelectedIndex)
    End Sub

    Private Sub ButtonUSSD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUSSD.Click
        On Error GoTo ErrorHandler
        ussd = CreateObject("HeadwindGSM.USSDRequest")
        ussd.Content = USSDCommand.Text
        ' The reply is not returned here. It arrives through the driver's USSD event and is shown
        ' by drv_USSD.
        ussd.SendWithReply(drv)
        Exit Sub
ErrorHandler:
        MessageBox.Show(Err.Description, "Error")
    End Sub
End Class
