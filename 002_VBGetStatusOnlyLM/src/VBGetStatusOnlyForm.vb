' Windows Forms test panel that drives a printer-status DLL through button handlers. Each handler
' calls one or more pa* functions and writes the results into a shared set of text boxes. Most
' handlers start with Clear_Fields, so only the latest request's output stays on screen. Status
' calls fill a 1024-byte buffer owned by the caller and return the byte count through a
' one-element array; the handlers then show that reply as hex, as ASCII with zeros marked, and as
' fields parsed by paParseStatus. SelectedPrinter is set at load from the default printer and
' replaced by Set New Printer, and it is the name passed to the port, driver and print calls.
Imports namespace_PADLL_DOT_NET
Imports PADLL_DOT_NET
Imports namespace_PADLL_DOT_NET.paUtils
Imports namespace_PADLL_DOT_NET.paFunctions

''' <summary>
''' Requests run synchronously inside the click handlers. The status paths call Application.DoEvents
''' before the DLL call, so their pending text is painted while the call blocks. The RFID handlers
''' send an escape-prefixed command and decode the printer's ASCII reply into the same output boxes.
''' </summary>
Public Class VBGetStatusOnlyForm
    ''' <summary>
    ''' Printer name used by the port lookup, driver version and test-print calls. It is assigned
    ''' only when the default printer lookup succeeds at load, or when Set New Printer passes; until
    ''' then it stays Nothing.
    ''' </summary>
    Public SelectedPrinter As String
    ''' <summary>
    ''' Sets the DLL timeouts, shows the default printer with its port and driver, preselects radio
    ''' buttons and fills both key lists. A failed timeout call only raises a message box, and
    ''' loading continues.
    ''' </summary>
    Private Sub VBGetStatusOnlyForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim return_code As Integer = 0
        ' Each StringBuilder has capacity 1024. For the printer name, that same size is passed to
        ' the DLL in pcchBuffer(0).
        Dim pPrinterName As New System.Text.StringBuilder(1024)
        Dim pszPort As New System.Text.StringBuilder(1024)
        Dim pDriverName As New System.Text.StringBuilder(1024)
        ' One-element array, so the DLL can write the returned length back into element 0. It goes
        ' in holding the buffer size.
        Dim pcchBuffer(0) As Integer

        'set pipe timeout to 20 seconds
        If Not paLMSetPipeTimeOut(DEFAULT_PIPE_TIMEOUT) Then
            MsgBox("Could not set default pipe timeout")
        End If
        If Not paLMSetStatusTimeOut(DEFAULT_STATUS_TIMEOUT) Then
            MsgBox("Could not set default status timeout")
        End If
        ' Shows the status timeout that was requested, even if setting it failed.
        txtTimeOut.Text = Convert.ToString(DEFAULT_STATUS_TIMEOUT)

        pcchBuffer(0) = 1024
        ' Zero means success. The port and driver are looked up only after a name was found, and
        ' each is shown only if its own call returns zero.
        return_code = paNewGetDefaultPrinter(pPrinterName, pcchBuffer)
        If return_code = 0 Then
            txtPrinterName.Text = pPrinterName.ToString()
            SelectedPrinter = txtPrinterName.Text()
            return_code = paNewGetPrinterPort(pPrinterName.ToString, pszPort)
            If return_code = 0 Then
                ' At load the port is placed in the raw status box and the driver in the ASCII
                ' box. The first handler that calls Clear_Fields wipes both.
                txtRawStatus.Text = pszPort.ToString
            End If
            return_code = paNewGetPrinterDriver(pPrinterName.ToString, pDriverName)
            If return_code = 0 Then
                txtAsciiStatus.Text = pDriverName.ToString
            End If
        Else
            ' SelectedPrinter is left unset on this path, so later calls that use it receive
            ' Nothing until Set New Printer succeeds.
            txtPrinterName.Text = "Default Printer not found"
        End If

        ' Preselects one radio in each group, so the status, orientation and cut handlers start
        ' with a known choice.
        bShort.Checked = True
        bOrientPortrait.Checked = True
        bCutAll.Checked = True

        'Fill combo boxes with registry key names
        cmbKeyList.Items.Add("DeleteAllJobsOnStart")
        ' These names are sent exactly as shown to paLMSetRegistryKey by cmdSetRegistryKey_Click.
        ' The order in the list has no effect on the call.
        cmbKeyList.Items.Add("DRWdebugMask")
        cmbKeyList.Items.Add("DRWenable")
        cmbKeyList.Items.Add("DRWMaxFileSize")
        cmbKeyList.Items.Add("DRWMinFileSize")
        cmbKeyList.Items.Add("DRWpollTime")
        cmbKeyList.Items.Add("ECPmode")
        cmbKeyList.Items.Add("EnableDiags")
        cmbKeyList.Items.Add("EnableHeartBeat")
        cmbKeyList.Items.Add("EOJEjectSendLastPage")
        cmbKeyList.Items.Add("EOJTimeout")
        cmbKeyList.Items.Add("HeartBeatRate")
        cmbKeyList.Items.Add("JAVAlowPaperDisable")
        cmbKeyList.Items.Add("JAVAticketNotTakenDisable")
        cmbKeyList.Items.Add("LPmode")
        cmbKeyList.Items.Add("ParallelPacketSize")
        cmbKeyList.Items.Add("SerialPacketSize")
        cmbKeyList.Items.Add("USBAbortOnWriteTimeout")
        cmbKeyList.Items.Add("USBPacketSize")
        cmbKeyList.Items.Add("USBprintingTimeout")
        cmbKeyList.Items.Add("USBReadIntervalTimeout")
        cmbKeyList.Items.Add("USBReadTotalTimeoutConstant")
        cmbKeyList.Items.Add("USBReadTotalTimeoutMultiplier")
        cmbKeyList.Items.Add("USBWDGlobalEnable")
        cmbKeyList.Items.Add("USBWDtimeout")
        cmbKeyList.Items.Add("USBWDResetPrinterOnCRCError")
        cmbKeyList.Items.Add("USBWriteTotalTimeoutConstant")
        cmbKeyList.Items.Add("USBWriteTotalTimeoutMultiplier")
        cmbKeyList.Items.Add("USBWriteTotalTimeoutMultiplierFlashUpdate")

        cmbKeyList.Items.Add("LPLatchEnable")
        cmbKeyList.Items.Add("LPLatched")
        cmbKeyList.Items.Add("LPLatchThreshold")
        cmbKeyList.Items.Add("LPLatchCount")
        ' BadValue sits in the list like any other name and is sent unchanged, so the message the
        ' DLL returns for it appears in the ASCII box.
        cmbKeyList.Items.Add("BadValue")
        ' Starts the value at 1, so the IsNumeric check in the set handler passes without any
        ' editing.
        txtKeyValue.Text = "1"

        ' Printer-level key names for paSetPrinterKeyByName. Like the registry list, this one ends
        ' with a BadValue entry.
        cmbPrinterKeyList.Items.Add("ROTATE_IMAGE_180")
        cmbPrinterKeyList.Items.Add("AUTOSIZE")
        cmbPrinterKeyList.Items.Add("BACKUP_CONTROL")
        cmbPrinterKeyList.Items.Add("BEEPER_CONTROL")
        cmbPrinterKeyList.Items.Add("DO_NOT_COMPRESS")
        cmbPrinterKeyList.Items.Add("ENERGY_LEVEL")
        cmbPrinterKeyList.Items.Add("ENERGY_TABLE")
        cmbPrinterKeyList.Items.Add("EOD_CONTROL")
        cmbPrinterKeyList.Items.Add("JAM_ERROR_CONTROL")
        cmbPrinterKeyList.Items.Add("LOCKED")
        cmbPrinterKeyList.Items.Add("LOW_PAPER_ACTIVE_DETECT")
        cmbPrinterKeyList.Items.Add("LOW_PAPER_ALGORITHMN")
        cmbPrinterKeyList.Items.Add("MIN_FORM_LENGTH")
        cmbPrinterKeyList.Items.Add("SJO_CONFIG")
        cmbPrinterKeyList.Items.Add("TNT_CONTROL")
        cmbPrinterKeyList.Items.Add("TNT_DISPOSE")
        cmbPrinterKeyList.Items.Add("TNT_EJECT_ALWAYS")
        cmbPrinterKeyList.Items.Add("USE_IPS_LIMIT")
        cmbPrinterKeyList.Items.Add("BadValue")
        ' Same starting value as the registry key box, for the same IsNumeric check in
        ' cmdSetPrtRegistryKey_Click.
        txtPrinterKeyValue.Text = "1"

    End Sub
    ''' <summary>
    ''' Pattern shared by the single-flag handlers: clear the display, ask the DLL for one Boolean,
    ''' and show one of two sentences. A non-zero return shows GetReturnCodeString's text in a
    ''' message box and leaves the display empty.
    ''' </summary>
    Private Sub cmdGetLowPaperStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGetLowPaperStatus.Click
        Dim return_code As Integer = 0
        Dim Status As New SimpleStatusBool

        Clear_Fields()
        return_code = paLMGetLowPaperStatus(Status)
        If return_code = 0 Then
            ' MarshalledSimpleStatus True means the condition named by the call holds, here low
            ' paper.
            If Status.MarshalledSimpleStatus Then
                txtAsciiStatus.Text = "Paper supply is low"
            Else : txtAsciiStatus.Text = "Paper supply is not low"
            End If
        Else : MsgBox(GetReturnCodeString(return_code))
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the low-paper handler, with True meaning the printer is able to print.
    ''' </summary>
    Private Sub cmdPrinterOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrinterOK.Click
        Dim return_code As Integer = 0
        Dim Status As New SimpleStatusBool

        Clear_Fields()
        return_code = paLMGetPrinterOKStatus(Status)
        If return_code = 0 Then
            If Status.MarshalledSimpleStatus Then
                txtAsciiStatus.Text = "Printer is ready to print"
            Else : txtAsciiStatus.Text = "Printer has problem, cannot print"
            End If
        Else : MsgBox(GetReturnCodeString(return_code))
        End If
    End Sub

    ''' <summary>
    ''' Here True reads as deselected and False as selected.
    ''' </summary>
    Private Sub cmdGetManDeselectStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGetManDeselectStatus.Click
        Dim return_code As Integer = 0
        Dim Status As New SimpleStatusBool

        Clear_Fields()
        return_code = paLMGetManDeselectStatus(Status)
        If return_code = 0 Then
            If Status.MarshalledSimpleStatus Then
                txtAsciiStatus.Text = "Printer is Deselected"
            Else : txtAsciiStatus.Text = "Printer is Selected"
            End If
        Else : MsgBox(GetReturnCodeString(return_code))
        End If
    End Sub

    ''' <summary>
    ''' True means the head lever is up, False that it is down.
    ''' </summary>
    Private Sub cmsGetheadLeverStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsGetheadLeverStatus.Click
        Dim return_code As Integer = 0
        Dim Status As New SimpleStatusBool

        Clear_Fields()
        return_code = paLMGetHeadLeverOpenStatus(Status)
        If return_code = 0 Then
            If Status.MarshalledSimpleStatus Then
                txtAsciiStatus.Text = "Print head lever is up"
            Else : txtAsciiStatus.Text = "Print head lever is down"
            End If
        Else : MsgBox(GetReturnCodeString(return_code))
        End If
    End Sub

    ''' <summary>
    ''' True means the printer is out of tickets.
    ''' </summary>
    Private Sub cmdGetOutOfPaperStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGetOutOfPaperStatus.Click
        Dim return_code As Integer = 0
        Dim Status As New SimpleStatusBool

        Clear_Fields()
        return_code = paLMGetOutOfPaperStatus(Status)
        If return_code = 0 Then
            If Status.MarshalledSimpleStatus Then
                txtAsciiStatus.Text = "Printer is out of paper (tickets)"
            Else : txtAsciiStatus.Text = "Print has paper (tickets)"
            End If
        Else : MsgBox(GetReturnCodeString(return_code))
        End If
    End Sub

    ''' <summary>
    ''' True means the printer reports a jam.
    ''' </summary>
    Private Sub cmdGetJamStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGetJamStatus.Click
        Dim return_code As Integer = 0
        Dim Status As New SimpleStatusBool

        Clear_Fields()
        return_code = paLMGetJamStatus(Status)
        If return_code = 0 Then
            If Status.MarshalledSimpleStatus Then
                txtAsciiStatus.Text = "Printer is Jammed"
            Else : txtAsciiStatus.Text = "Printer is NOT jammed"
            End If
        Else : MsgBox(GetReturnCodeString(return_code))
        End If
    End Sub

    ''' <summary>
    ''' A true ticket-not-taken flag is shown as a document still in the transporter.
    ''' </summary>
    Private Sub cmdGetTNTStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGetTNTStatus.Click
        Dim return_code As Integer = 0
        Dim Status As New SimpleStatusBool

        Clear_Fields()
        return_code = paLMGetTicketNotTakenStatus(Status)
        If return_code = 0 Then
            If Status.MarshalledSimpleStatus Then
                txtAsciiStatus.Text = "Document in transporter"
            Else : txtAsciiStatus.Text = "No document in transporter"
            End If
        Else : MsgBox(GetReturnCodeString(return_code))
        End If
    End Sub
    ''' <summary>
    ''' Fetches the status type chosen by the radio buttons and shows it three ways: hex bytes,
    ''' printable characters and parsed fields. It then fetches flash progress into the same buffer.
    ''' </summary>
    Private Sub cmdGetStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGetStatus.Click
        Dim sTemp As String
        ' The radio buttons share GroupBox1, so at most one is checked. The ticket count default
        ' only applies if none is. No radio maps to PA_STAT_FORMLENGTH.
        Dim StatusType As Integer = PA_STAT_COUNT 'ticket count is default
        Dim i, return_code As Integer
        Dim pszProgress As String

        Dim pRetBuff(1023) As Byte          'returned status in binary type
        Dim pcchBuff(0) As Integer
        Dim pctrl As New ParseStatus
        Clear_Fields()

        ' Each later If overrides an earlier one, so the bottom-most checked radio decides the
        ' type.
        If bShort.Checked Then StatusType = PA_STAT_SHORT
        If bNormal.Checked Then StatusType = PA_STAT_NORMAL
        If bExtended.Checked Then StatusType = PA_STAT_EXTENDED
        If bTicketCount.Checked Then StatusType = PA_STAT_COUNT
        If bPHTemp.Checked Then StatusType = PA_STAT_TEMPERATURE
        If bComplete.Checked Then StatusType = PA_STAT_COMPLETE

        ' Sets the pending text for the chosen type. Case Else returns without calling the DLL and
        ' leaves the illegal-request text in place.
        Select Case StatusType
            Case PA_STAT_SHORT ' short status
                txtRawStatus.Text = "Short Status Pending ................"
            Case PA_STAT_NORMAL  'normal status
                txtRawStatus.Text = "Normal Status Pending ................"
            Case PA_STAT_EXTENDED 'extended status
                txtRawStatus.Text = "Extended Status Pending ................"
            Case PA_STAT_COUNT
                txtRawStatus.Text = "Ticket Count Pending ................"
            Case PA_STAT_TEMPERATURE
                txtRawStatus.Text = "Print Head temperature Pending ................"
            Case PA_STAT_FORMLENGTH
                txtRawStatus.Text = "Forms length Pending ................"
            Case PA_STAT_COMPLETE
                txtRawStatus.Text = "Complete Pending ................"
            Case Else
                txtRawStatus.Text = "Illegal Status request ................"
                Exit Sub
        End Select
        ' Lets the pending text repaint before paLMGetStatus blocks the UI thread.
        Application.DoEvents()
        ' Passes a 1024-byte buffer and its size. On success pcchBuff(0) holds the number of bytes
        ' written, and only that many are shown.
        return_code = paLMGetStatus(StatusType, pRetBuff, 1024, pcchBuff)
        If return_code = 0 Then
            sTemp = ""
            ' Hex view: each byte becomes two lowercase digits and a space, so bytes 0x1B and 0x41
            ' give "1b 41 ".
            For i = 0 To pcchBuff(0) - 1
                sTemp += String.Format("{0:x2} ", pRetBuff(i))
            Next
            txtRawStatus.Text = sTemp
            sTemp = ""
            ' ASCII view: non-zero bytes map through Chr and zero bytes show as a dot, so the text
            ' has exactly one character per returned byte.
            For i = 0 To pcchBuff(0) - 1
                If pRetBuff(i) > 0 Then
                    sTemp += (Chr(pRetBuff(i)))
                Else : sTemp += "."
                End If
            Next
            txtAsciiStatus.Text = sTemp
            pctrl = New ParseStatus
            ' Hands the reply and its length to paParseStatus, which fills pctrl. Its text fields
            ' are copied to the boxes unchanged.
            return_code = paParseStatus(pRetBuff, pcchBuff(0), pctrl)
            txtVersion.Text = pctrl.ver
            txtCode.Text = pctrl.type
            txtBits.Text = pctrl.chStatBits
            txtTemp.Text = pctrl.chTemperature
            txtCount.Text = pctrl.chDocCount
            txtErrorCode.Text = pctrl.chError
            txtLength.Text = pctrl.chFormLength
            ' Ready state is shown only when the parsed type is not "A". For type A, txtReady
            ' stays blank from Clear_Fields.
            If pctrl.type <> "A" Then
                ' If bit 0x8000 of lStatBits is set, the printer is shown as not ready. And gives
                ' a non-zero Integer that VB treats as True. Example: 0x8004 And 0x8000 = 0x8000,
                ' not ready; 0x0004 gives 0, ready.
                If pctrl.lStatBits And &H8000 Then
                    txtReady.Text = "Printer Not Ready"
                Else : txtReady.Text = "Printer Ready"
                End If
            End If
            ' Runs after all status text is shown, because it reuses pRetBuff and pcchBuff and
            ' overwrites the status reply.
            return_code = paLMGetProgress("O", pRetBuff, 1024, pcchBuff)
            Dim enc As System.Text.ASCIIEncoding = New System.Text.ASCIIEncoding()
            ' Decodes the whole 1024-byte buffer, not only the first pcchBuff(0) bytes, before the
            ' text is handed to paLMParseFlashProgress.
            pszProgress = enc.GetString(pRetBuff)
            Dim flashProgress As New flashProgress
            return_code = paLMParseFlashProgress(pszProgress, flashProgress)
        Else : MsgBox(GetReturnCodeString(return_code))
        End If
    End Sub

    ''' <summary>
    ''' Requests an addressed status by sending a fixed command through paLMGetAddStatus. The reply
    ''' is shown like in cmdGetStatus_Click, but without the ready check or the progress fetch.
    ''' </summary>
    Private Sub cmdGetAddStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGetAddStatus.Click
        Dim sTemp As String
        Dim i, return_code As Integer

        Dim pRetBuff(1023) As Byte          'returned status in binary type
        Dim pcchBuff(0) As Integer
        Dim pctrl As New ParseStatus
        Clear_Fields()
        txtRawStatus.Text = "Getting addressed status Status request ................"

        Application.DoEvents()

        'set up string to request addressed status
        Dim cNewString As String
        ' The command is four characters: ESC (0x1B), "I", "A", then the byte 0x05.
        cNewString = Chr(&H1B)
        cNewString = cNewString & "I"
        cNewString = cNewString & "A"
        cNewString = cNewString & Chr(&H5)

        ' Same buffer contract as paLMGetStatus: capacity 1024 in, byte count out in pcchBuff(0).
        return_code = paLMGetAddStatus(cNewString, pRetBuff, 1024, pcchBuff)
        If return_code = 0 Then
            sTemp = ""
            ' The hex and ASCII views are built exactly as in cmdGetStatus_Click, limited to the
            ' returned byte count.
            For i = 0 To pcchBuff(0) - 1
                sTemp += String.Format("{0:x2} ", pRetBuff(i))
            Next
            txtRawStatus.Text = sTemp
            sTemp = ""
            For i = 0 To pcchBuff(0) - 1
                If pRetBuff(i) > 0 Then
                    sTemp += (Chr(pRetBuff(i)))
                Else : sTemp += "."
                End If
            Next
            txtAsciiStatus.Text = sTemp
            pctrl = New ParseStatus
            ' Parsed fields are copied to the boxes. txtReady is not set on this path, so it stays
            ' blank.
            return_code = paParseStatus(pRetBuff, pcchBuff(0), pctrl)
            txtVersion.Text = pctrl.ver
            txtCode.Text = pctrl.type
            txtBits.Text = pctrl.chStatBits
            txtTemp.Text = pctrl.chTemperature
            txtCount.Text = pctrl.chDocCount
            txtErrorCode.Text = pctrl.chError
            txtLength.Text = pctrl.chFormLength
        Else : MsgBox(GetReturnCodeString(return_code))
        End If
    End Sub
    ''' <summary>
    ''' Empty handler: changes to txtVersion, including those from parsed status, trigger nothing.
    ''' </summary>
    Private Sub txtVersion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVersion.TextChanged

    End Sub

    ''' <summary>
    ''' Blanks every output box that the status, RFID and settings handlers write to. Calling it
    ''' first means a failed request cannot leave the previous result on screen. The printer name,
    ''' timeout, key value and timed count boxes are not touched.
    ''' </summary>
    Public Sub Clear_Fields()
        txtVersion.Text = ""
        txtCode.Text = ""
        txtBits.Text = ""
        txtTemp.Text = ""
        txtCount.Text = ""
        txtErrorCode.Text = ""
        txtLength.Text = ""
        txtReady.Text = ""

        txtAsciiStatus.Text = ""
        txtRawStatus.Text = ""
    End Sub

#Region "Set New Printer"
    ''' <summary>
    ''' Asks the DLL to switch printers by the typed name. SelectedPrinter and the displayed name
    ''' change only on success, so after a failure the previous SelectedPrinter is still used by
    ''' later calls.
    ''' </summary>
    Private Sub cmdSetNewPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetNewPrinter.Click
        Dim pass As Boolean = False
        Clear_Fields()
        pass = paSetNewPrinter(txtNewPrinter.Text)
        If pass Then
            txtAsciiStatus.Text = "Set printer name passed"
            SelectedPrinter = txtNewPrinter.Text
            txtPrinterName.Text = SelectedPrinter
        Else
            txtAsciiStatus.Text = "Set printer name FAILED"
            MsgBox("BAD printer name")
        End If
    End Sub

#End Region
#Region "Timed Status"
    ''' <summary>
    ''' Starts one-second polling. The count box starts at 1 and a poll runs at once, so after n
    ''' ticks it reads n+1, the number of polls made.
    ''' </summary>
    Private Sub cmdStartTimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdStartTimer.Click

        Timer1.Enabled = True
        Timer1.Interval = 1000
        txtTimedCount.Text = 1
        cmdGetStatus_General()
    End Sub

    ''' <summary>
    ''' Stopping only disables the timer; the last results stay on screen.
    ''' </summary>
    Private Sub cmdStopTimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdStopTimer.Click
        Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' Public copy of the cmdGetStatus_Click logic, called by the timer so that each tick reads the
    ''' current radio choice. A change to the status display has to be made here, in
    ''' cmdGetStatus_Click and in btnPtrGetCompleteStatus_Click.
    ''' </summary>
    Public Sub cmdGetStatus_General()
        Dim sTemp As String
        Dim StatusType As Integer = PA_STAT_COUNT 'ticket count is default
        Dim i, return_code As Integer
        Dim pszProgress As String

        Dim pRetBuff(1023) As Byte          'returned status in binary type
        Dim pcchBuff(0) As Integer
        Dim pctrl As New ParseStatus
        Clear_Fields()

        If bShort.Checked Then StatusType = PA_STAT_SHORT
        If bNormal.Checked Then StatusType = PA_STAT_NORMAL
        If bExtended.Checked Then StatusType = PA_STAT_EXTENDED
        If bTicketCount.Checked Then StatusType = PA_STAT_COUNT
        If bPHTemp.Checked Then StatusType = PA_STAT_TEMPERATURE
        If bComplete.Checked Then StatusType = PA_STAT_COMPLETE

        Select Case StatusType
            Case PA_STAT_SHORT ' short status
                txtRawStatus.Text = "Short Status Pending ................"
            Case PA_STAT_NORMAL  'normal status
                txtRawStatus.Text = "Normal Status Pending ................"
            Case PA_STAT_EXTENDED 'extended status
                txtRawStatus.Text = "Extended Status Pending ................"
            Case PA_STAT_COUNT
                txtRawStatus.Text = "Ticket Count Pending ................"
            Case PA_STAT_TEMPERATURE
                txtRawStatus.Text = "Print Head temperature Pending ................"
            Case PA_STAT_FORMLENGTH
                txtRawStatus.Text = "Forms length Pending ................"
            Case PA_STAT_COMPLETE
                txtRawStatus.Text = "Complete Pending ................"
            Case Else
                txtRawStatus.Text = "Illegal Status request ................"
                Exit Sub
        End Select
        ' Repaints before the blocking call. With the timer running, this also lets other queued
        ' UI messages run, such as a Stop click.
        Application.DoEvents()
        ' Same call and buffer contract as in cmdGetStatus_Click; pcchBuff(0) limits both views
        ' below.
        return_code = paLMGetStatus(StatusType, pRetBuff, 1024, pcchBuff)
        If return_code = 0 Then
            sTemp = ""
            For i = 0 To pcchBuff(0) - 1
                sTemp += String.Format("{0:x2} ", pRetBuff(i))
            Next
            txtRawStatus.Text = sTemp
            sTemp = ""
            For i = 0 To pcchBuff(0) - 1
                If pRetBuff(i) > 0 Then
                    sTemp += (Chr(pRetBuff(i)))
                Else : sTemp += "."
                End If
            Next
            txtAsciiStatus.Text = sTemp
            pctrl = New ParseStatus
            return_code = paParseStatus(pRetBuff, pcchBuff(0), pctrl)
            txtVersion.Text = pctrl.ver
            txtCode.Text = pctrl.type
            txtBits.Text = pctrl.chStatBits
            txtTemp.Text = pctrl.chTemperature
            txtCount.Text = pctrl.chDocCount
            txtErrorCode.Text = pctrl.chError
            txtLength.Text = pctrl.chFormLength
            ' Same ready-bit test as in cmdGetStatus_Click: skipped for type "A", and bit 0x8000
            ' set means not ready.
            If pctrl.type <> "A" Then
                If pctrl.lStatBits And &H8000 Then
                    txtReady.Text = "Printer Not Ready"
                Else : txtReady.Text = "Printer Ready"
                End If
            End If
            ' Comes after the display is filled, because it overwrites pRetBuff and pcchBuff.
            return_code = paLMGetProgress("O", pRetBuff, 1024, pcchBuff)
            Dim enc As System.Text.ASCIIEncoding = New System.Text.ASCIIEncoding()
            pszProgress = enc.GetString(pRetBuff)
            Dim flashProgress As New flashProgress
            return_code = paLMParseFlashProgress(pszProgress, flashProgress)
        Else : MsgBox(GetReturnCodeString(return_code))
        End If
    End Sub
    ''' <summary>
    ''' Each tick polls once and then bumps the counter. txtTimedCount.Text + 1 relies on VB
    ''' converting the text to a number, so "4" becomes 5; non-numeric text in the box throws an
    ''' InvalidCastException.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        cmdGetStatus_General()
        txtTimedCount.Text = txtTimedCount.Text + 1
    End Sub

#End Region

#Region "Misc Tab"

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click

    End Sub
    ''' <summary>
    ''' Same single-flag pattern as the status handlers; True means printing is in progress.
    ''' </summary>
    Private Sub cmdGetPrintInPrc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetPrintInPrc.Click
        Dim return_code As Integer = 0
        Dim Status As New SimpleStatusBool

        Clear_Fields()
        return_code = paLMGetPrintInProgress(Status)
        If return_code = 0 Then
            If Status.MarshalledSimpleStatus Then
                txtAsciiStatus.Text = "Printing is in progress"
            Else : txtAsciiStatus.Text = "Printing is not in progress"
            End If
        Else : MsgBox(GetReturnCodeString(return_code))
        End If
    End Sub

    ''' <summary>
    ''' Shows the default printer name without changing SelectedPrinter. If the lookup fails, the
    ''' box shows whatever the builder holds, which starts empty.
    ''' </summary>
    Private Sub cmdGetPrinterName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGetPrinterName.Click
        Dim pPrinterName As New System.Text.StringBuilder(1024)
        Dim pcchPrinterName(0) As Integer '//size of buffer

        Clear_Fields()
        ' The same in/out length array is used at load.
        pcchPrinterName(0) = 1024 '//set in == buffer size out == length of data returned
        paNewGetDefaultPrinter(pPrinterName, pcchPrinterName)
        txtAsciiStatus.Text = pPrinterName.ToString
    End Sub

    ''' <summary>
    ''' Looks up the port of SelectedPrinter, not the name typed in the new-printer box.
    ''' </summary>
    Private Sub cmdGetPortName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetPortName.Click
        Dim pszPort As New System.Text.StringBuilder(1024)

        Clear_Fields()
        paNewGetPrinterPort(SelectedPrinter, pszPort)
        txtAsciiStatus.Text = pszPort.ToString
    End Sub

    ''' <summary>
    ''' Reads the DLL version into a 1024-byte buffer and decodes all of it as ASCII. pcchVersion(0)
    ''' receives a length, but the text box gets the whole buffer, so zero bytes after the text are
    ''' kept as NUL characters. The other output boxes are not cleared.
    ''' </summary>
    Private Sub cmdGetDLLVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetDLLVersion.Click
        Dim szVersion(1023) As Byte '//returned version string
        Dim pcchVersion(0) As Integer
        Dim returncode As Integer = 0
        Dim str As String

        returncode = paGetDLLVersion(szVersion, 1024, pcchVersion)

        Dim enc As System.Text.Encoding = System.Text.Encoding.ASCII
        str = New String(enc.GetChars(szVersion))
        txtAsciiStatus.Text = str
    End Sub

    ''' <summary>
    ''' Works the same way as the DLL version handler, but through paLMGetLMVersion.
    ''' </summary>
    Private Sub cmdGetLMVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetLMVersion.Click
        Dim szVersion(1023) As Byte '//returned version string
        Dim pcchVersion(0) As Integer
        Dim returncode As Integer = 0
        Dim str As String

        returncode = paLMGetLMVersion(szVersion, 1024, pcchVersion)

        Dim enc As System.Text.Encoding = System.Text.Encoding.ASCII
        str = New String(enc.GetChars(szVersion))
        txtAsciiStatus.Text = str
    End Sub

    ''' <summary>
    ''' Fetches progress with the "O" argument, parses it, and shows the five flashProgress fields
    ''' in one message box without touching the text boxes.
    ''' </summary>
    Private Sub cmdGetProgress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetProgress.Click
        Dim return_code As Integer
        Dim pProgressBuf(1023) As Byte
        Dim pProgressBufLength(0) As Integer

        Dim pszProgress As String
        return_code = paLMGetProgress("O", pProgressBuf, 1024, pProgressBufLength)
        Dim enc As System.Text.ASCIIEncoding = New System.Text.ASCIIEncoding()
        pszProgress = enc.GetString(pProgressBuf)

        Dim flashProgress As New flashProgress
        return_code = paLMParseFlashProgress(pszProgress, flashProgress)
        ' state, max and current use the x1 format, lowercase hex with at least one digit, so 26
        ' prints as 1a. PassFail and note use their default text.
        MsgBox(String.Format("{0:x1},{1:x1},{2:x1},{3},{4} ", flashProgress.state, flashProgress.max, flashProgress.current, flashProgress.PassFail, flashProgress.note))
    End Sub

#End Region

#Region "Set Registry Keys"


    Private Sub cmbPrinterKeyList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrinterKeyList.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Checks only that the value text is numeric, then sets the chosen printer key. The combo text
    ''' is sent as shown, so BadValue reaches the DLL like any listed name.
    ''' </summary>
    Private Sub cmdSetPrtRegistryKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetPrtRegistryKey.Click
        Clear_Fields()
        Dim return_code As Long
        If Not IsNumeric(txtPrinterKeyValue.Text) Then
            txtAsciiStatus.Text = "Value to Set is not a number"
            Exit Sub
        End If
        ' Zero is success. Any other code goes through FormatReturnCode into the ASCII box instead
        ' of a message box.
        return_code = paSetPrinterKeyByName(cmbPrinterKeyList.Text, txtPrinterKeyValue.Text)
        If return_code = 0 Then
            txtAsciiStatus.Text = "Set Printer registry key success"
        Else : txtAsciiStatus.Text = FormatReturnCode(return_code)
        End If
    End Sub

    ''' <summary>
    ''' Sets a registry key by name and shows the message the DLL writes into pMessageKey. That
    ''' message is displayed whatever the outcome.
    ''' </summary>
    Private Sub cmdSetRegistryKey_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSetRegistryKey.Click

        Dim pMessageKey As New System.Text.StringBuilder(1024)
        Dim pcchMessageKey(0) As Integer

        Clear_Fields()

        ' Rejects text such as "abc" before any DLL call, so the DLL only receives values VB
        ' considers numeric.
        If Not IsNumeric(txtKeyValue.Text) Then
            txtAsciiStatus.Text = "Value to Set is not a number"
            Exit Sub
        End If
        'Dim key As String, value As Integer, pName outstring TCHAR*, int BufferLength, pcchMessageKey outint
        paLMSetRegistryKey(cmbKeyList.Text, txtKeyValue.Text, pMessageKey, 1024, pcchMessageKey)
        ' pMessageKey has capacity 1024, the size passed in the call. pcchMessageKey(0) receives a
        ' length, but the full builder text is shown.
        txtAsciiStatus.Text = pMessageKey.ToString

    End Sub

    ''' <summary>
    ''' Gets the driver version for SelectedPrinter, which may differ from the default printer found
    ''' at load if Set New Printer ran since.
    ''' </summary>
    Private Sub cmdGetDriverVersion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGetDriverVersion.Click
        Dim pVersion As New System.Text.StringBuilder(1024)
        Dim pcchVersion(0) As Integer

        Clear_Fields()
        paLMGetDriverVersion(SelectedPrinter, pVersion, 1024, pcchVersion)
        txtAsciiStatus.Text = pVersion.ToString

    End Sub
#End Region

#Region "Form Size"
    ''' <summary>
    ''' Requests a sheet size from the two desired-size boxes, then shows what the size arrays hold
    ''' after the call.
    ''' </summary>
    Private Sub cmdSetSheetSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetSheetSize.Click
        Dim pWidth(0) As Single
        Dim pLength(0) As Single

        Dim return_code As Long
        Clear_Fields()
        Application.DoEvents()
        ' Empty boxes default to 8.0. Other text is converted implicitly to Single, so "4.5" gives
        ' 4.5, while non-numeric text throws an InvalidCastException before the DLL is called.
        If txtDesiredWidth.Text = "" Then
            pWidth(0) = 8.0
        Else : pWidth(0) = txtDesiredWidth.Text
        End If
        If txtDesiredLength.Text = "" Then
            pLength(0) = 8.0
        Else : pLength(0) = txtDesiredLength.Text
        End If

        ' Arrays are passed by reference, so paSetSheetSize can change element 0, and the
        ' actual-size boxes below show those elements.
        return_code = paSetSheetSize(pWidth, pLength)
        If return_code = 0 Then
            txtAsciiStatus.Text = "Exact form size set"
        Else
            txtAsciiStatus.Text = FormatReturnCode(return_code)
        End If

        ' Shown whether or not the call succeeded. If nothing was written back, these are just the
        ' requested values.
        txtActualWidth.Text = pWidth(0)
        txtActualLength.Text = pLength(0)

    End Sub

    ''' <summary>
    ''' Prints a test job to SelectedPrinter through paPrinter. The second argument is 1 here and 3
    ''' in the cut packet test.
    ''' </summary>
    Private Sub cmdSetFormSizePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetFormSizePrint.Click
        Dim print As New paPrinter
        print.print("Test Set Form Size", 1, SelectedPrinter)
    End Sub

#End Region

#Region "Orientation"
    ''' <summary>
    ''' The radio choice only changes the printed label. The mode itself is set separately by
    ''' cmdSetOrientMode_Click.
    ''' </summary>
    Private Sub cmdOrientPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOrientPrint.Click
        Dim print As New paPrinter

        If bOrientPortrait.Checked = True Then
            print.print("Portrait mode", 1, SelectedPrinter)
        Else : print.print("Landscape Mode", 1, SelectedPrinter)
        End If

    End Sub

    ''' <summary>
    ''' Any state other than portrait checked selects landscape.
    ''' </summary>
    Private Sub cmdSetOrientMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetOrientMode.Click
        Dim lRet As Long
        Clear_Fields()
        If bOrientPortrait.Checked = True Then
            lRet = paSetOrientation(DMORIENT_PORTRAIT)
        Else : lRet = paSetOrientation(DMORIENT_LANDSCAPE)
        End If
        ' 0L is success; other codes are formatted into the ASCII box.
        If lRet = 0L Then
            txtAsciiStatus.Text = "Set Orientation Passed"
        Else : txtAsciiStatus.Text = FormatReturnCode(lRet)
        End If
    End Sub

#End Region

#Region "Cut Packeting"

    ''' <summary>
    ''' Chooses a cut setting from the radio buttons and applies it with paSetBinByBinName. The test
    ''' job is printed only if that call returns zero.
    ''' </summary>
    Private Sub cmdCutPacketTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCutPacketTest.Click
        Dim cutString As String
        Dim print As New paPrinter
        ' PA_CUT_ALL is the default when no radio is checked. Each later If overrides an earlier
        ' one, so the last checked radio wins.
        cutString = PA_CUT_ALL

        If bCutAll.Checked Then cutString = PA_CUT_ALL
        If bEvery2nd.Checked Then cutString = PA_CUT_2ND
        If bEveryThird.Checked Then cutString = PA_CUT_3RD
        If bEvery4th.Checked Then cutString = PA_CUT_4TH
        If bEvery5th.Checked Then cutString = PA_CUT_5TH
        If bCutLast.Checked Then cutString = PA_CUT_LAST
        If bCutDisable.Checked Then cutString = PA_NO_CUT
        Dim lRet As Long
        lRet = paSetBinByBinName(cutString)
        If lRet = 0L Then
            txtAsciiStatus.Text = "Set bin by name passed"
            print.print("Cut Packeting Test", 3, SelectedPrinter)
        Else : txtAsciiStatus.Text = FormatReturnCode(lRet)
        End If

    End Sub
#End Region

#Region "RFID"
    ''' <summary>
    ''' Builds a hex dump and an ASCII view of the first lDataLength characters of an RFID reply.
    ''' Mid is 1-based, so the loop runs from 1 to lDataLength. Zero characters show as a space
    ''' here, unlike the dot used in the status views.
    ''' </summary>
    Private Sub DisplayRawAsciiText(ByRef strDisplayData As String, ByVal lDataLength As Long)
        Dim i As Integer
        Dim iCharVal As Integer
        Dim strHexField As String
        Dim strAsciiField As String

        strHexField = ""
        strAsciiField = ""

        For i = 1 To lDataLength
            iCharVal = Asc(Mid(strDisplayData, i, 1))
            'hex id
            strHexField = strHexField & " "
            ' Each value is prefixed with two spaces and padded to two hex digits. Values up to 15
            ' get a leading 0, so 10 gives "0A" and 200 gives "C8".
            If iCharVal <= 15 Then
                strHexField = strHexField & " " & "0" & Hex(iCharVal)
            Else
                strHexField = strHexField & " " & Hex(iCharVal)
            End If
            'ascii id
            If iCharVal = 0 Then
                strAsciiField = strAsciiField & " "
            Else
                strAsciiField = strAsciiField & Chr(iCharVal)
            End If
        Next
        txtAsciiStatus.Text = strAsciiField
        ' Trim removes the two leading spaces added before the first value.
        txtRawStatus.Text = Trim(strHexField)
    End Sub

    ''' <summary>
    ''' Decodes a stock status reply. Characters 5–7 must be numeric and character 8 a comma; Val
    ''' then reads the length. Only a length of 1 leads to a message, chosen by the ninth
    ''' character's code minus ASCII_ZERO. Example: "001," at positions 5–8 passes, while "010,"
    ''' gives 10 and leaves txtReady blank.
    ''' </summary>
    Private Sub DisplayRFIDStockStatus(ByRef strDisplayData As String, ByVal lDataLength As Long)
        Dim lResponseLength As Long
        Dim iValue As Integer

        txtReady.Text = ""
        ' VB's And evaluates both sides. Mid on a short reply returns "", and IsNumeric("") is
        ' False, so short replies fall through with nothing shown.
        If IsNumeric(Mid(strDisplayData, 5, 3)) And Mid(strDisplayData, 8, 1) = "," Then
            lResponseLength = Val(Mid(strDisplayData, 5, 3))
            If lResponseLength = 1 Then    'stock status detail requested
                iValue = Asc(Mid(strDisplayData, 9, 1)) - ASCII_ZERO
                Select Case iValue
                    Case 0 : txtReady.Text = "RFID READER NOT DETERMINED"
                    Case 1 : txtReady.Text = "RFID NO READER"
                    Case 2 : txtReady.Text = "RFID READER NON FUNCTIONAL"
                    Case 3 : txtReady.Text = "RFID NO STOCK"
                    Case 4 : txtReady.Text = "RFID TAGLESS STOCK"
                    Case 5 : txtReady.Text = "RFID STOCK LOADED"
                    Case 6 : txtReady.Text = "RFID TAG READY"
                    Case 7 : txtReady.Text = "RFID TAG FAULTY"
                    ' Values outside 0–7 get the unknown-status text.
                    Case Else : txtReady.Text = "RFID TAG STATUS UNKNOWN"
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Routes on the fourth character of the reply: "s" goes to the stock decoder, and anything
    ''' else uses the same length and comma checks with the general status table. txtReady is
    ''' cleared first, so a reply that fails the checks leaves it blank.
    ''' </summary>
    Private Sub DisplayRFIDStatus(ByRef strDisplayData As String, ByVal lDataLength As Long)
        Dim lResponseLength As Long
        Dim iValue As Integer

        txtReady.Text = ""
        ' The comparison is case-sensitive, so "S" takes the general status path.
        If Mid(strDisplayData, 4, 1) = "s" Then
            DisplayRFIDStockStatus(strDisplayData, lDataLength)
        Else
            If IsNumeric(Mid(strDisplayData, 5, 3)) And Mid(strDisplayData, 8, 1) = "," Then
                lResponseLength = Val(Mid(strDisplayData, 5, 3))
                If lResponseLength = 1 Then    'general status returned
                    iValue = Asc(Mid(strDisplayData, 9, 1)) - ASCII_ZERO
                    Select Case iValue
                        Case 0 : txtReady.Text = "RFID SUCCESS"
                        Case 1 : txtReady.Text = "RFID BUSY"
                        Case 2 : txtReady.Text = "RFID FAILURE"
                        Case 3 : txtReady.Text = "RFID CANCELLING"
                        Case 4 : txtReady.Text = "RFID CANCELLED"
                        Case 5 : txtReady.Text = "RFID NO STATUS"
                        Case 6 : txtReady.Text = "RFID INVALID COMMAND"
                        ' Codes outside 0–6 are shown as UNKNOWN.
                        Case Else : txtReady.Text = "UNKNOWN"
                    End Select
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends ESC followed by RFS000 and decodes the reply. The 1024 passed is the capacity given to
    ''' the DLL, and pcchBuffer(0) returns the byte count.
    ''' </summary>
    Private Sub cmdReadRFIDStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadRFIDStock.Click
        Dim strRFIDCommand As String
        Dim bCommand() As Byte

        Dim BytesRetrieved As Integer
        Dim dataBuffer(1024) As Byte
        Dim pcchBuffer(1) As Integer

        Dim returncode As Integer

        Clear_Fields()
        txtRawStatus.Text = "RFID Command Pending ................"
        txtAsciiStatus.Text = ""
        txtReady.Text = ""

        'command is RFSccc;   RFS000 = Read printer stock status
        strRFIDCommand = Chr(27) & "RFS000"
        'convert string to byte array
        bCommand = System.Text.Encoding.ASCII.GetBytes(strRFIDCommand)

        ' Len gives 7 here. That equals the byte count, because ASCII encoding yields one byte per
        ' character.
        returncode = paLMRFIDPrinter(bCommand, Len(strRFIDCommand), dataBuffer, 1024, pcchBuffer, 500)
        BytesRetrieved = pcchBuffer(0)
        ' On success the reply is shown raw and decoded. On failure any partial bytes are shown
        ' raw only, and with no bytes the raw box shows a fixed error text.
        If returncode = 0 Then
            Dim str As String
            ' Decodes exactly BytesRetrieved bytes, so leftover buffer bytes never reach the
            ' display.
            str = System.Text.Encoding.ASCII.GetString(dataBuffer, 0, BytesRetrieved)
            DisplayRawAsciiText(str, BytesRetrieved)
            DisplayRFIDStatus(str, BytesRetrieved)
        Else
            If BytesRetrieved > 0 Then
                Dim str As String
                str = System.Text.Encoding.ASCII.GetString(dataBuffer, 0, BytesRetrieved)
                DisplayRawAsciiText(str, BytesRetrieved)
            Else
                txtRawStatus.Text = "Error Returned"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends a tag read built from the typed text. Empty text stops before any DLL call.
    ''' </summary>
    Private Sub cmdRFIDReadTag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFIDReadTag.Click
        Dim strRFIDCommand As String
        Dim bCommand() As Byte

        Dim BytesRetrieved As Long
        Dim dataBuffer(1024) As Byte
        Dim pcchBuffer(1) As Integer

        Dim returncode As Long

        Clear_Fields()
        txtRawStatus.Text = "RFID Command Pending ................"
        txtAsciiStatus.Text = ""
        txtReady.Text = ""

        If Len(txtRFIDReadTag.Text) = 0 Then
            txtRawStatus.Text = "No read command to send"
        Else
            'command is RFRccc,where the 3 byte ascii representation of the length of the passed string
            strRFIDCommand = Chr(27) & "RFR" & Format(Len(txtRFIDReadTag.Text), "000") & "," & txtRFIDReadTag.Text
            'convert string to byte array
            bCommand = System.Text.Encoding.ASCII.GetBytes(strRFIDCommand)

            ' Example: the text "ABCD" gives ESC + "RFR004,ABCD", 11 bytes. Format pads to three
            ' digits but does not truncate, so text of 1000 or more characters yields a four-digit
            ' length.
            returncode = paLMRFIDPrinter(bCommand, Len(strRFIDCommand), dataBuffer, 1024, pcchBuffer, 500)
            BytesRetrieved = pcchBuffer(0)
            ' Same result handling as the stock status read: decoded on success, raw partial data
            ' or an error text on failure.
            If returncode = 0 Then
                Dim str As String
                str = System.Text.Encoding.ASCII.GetString(dataBuffer, 0, BytesRetrieved)
                DisplayRawAsciiText(str, BytesRetrieved)
                DisplayRFIDStatus(str, BytesRetrieved)

            Else
                If BytesRetrieved > 0 Then
                    Dim str As String
                    str = System.Text.Encoding.ASCII.GetString(dataBuffer, 0, BytesRetrieved)
                    DisplayRawAsciiText(str, BytesRetrieved)
                Else
                    txtRawStatus.Text = "Error Returned"
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends a tag write built from the typed data, in the same form as the read command but with
    ''' RFW. Empty text stops before any DLL call.
    ''' </summary>
    Private Sub cmdRFIDWriteTag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFIDWriteTag.Click
        Dim strRFIDCommand As String
        Dim bCommand() As Byte

        Dim BytesRetrieved As Long
        Dim dataBuffer(1024) As Byte
        Dim pcchBuffer(1) As Integer

        Dim returncode As Long

        Clear_Fields()
        txtRawStatus.Text = "RFID Command Pending ................"
        txtAsciiStatus.Text = ""
        txtReady.Text = ""

        If Len(txtRFIDWriteTag.Text) = 0 Then
            txtRawStatus.Text = "No write data to send"
        Else
            'command is RFWccc,where the 3 byte ascii representation of the length of the passed string
            strRFIDCommand = Chr(27) & "RFW" & Format(Len(txtRFIDWriteTag.Text), "000") & "," & txtRFIDWriteTag.Text
            'convert string to byte array
            bCommand = System.Text.Encoding.ASCII.GetBytes(strRFIDCommand)

            ' Example: the data "12" gives ESC + "RFW002,12", 9 bytes.
            returncode = paLMRFIDPrinter(bCommand, Len(strRFIDCommand), dataBuffer, 1024, pcchBuffer, 500)
            BytesRetrieved = pcchBuffer(0)
            If returncode = 0 Then
                Dim str As String
                str = System.Text.Encoding.ASCII.GetString(dataBuffer, 0, BytesRetrieved)
                DisplayRawAsciiText(str, BytesRetrieved)
                DisplayRFIDStatus(str, BytesRetrieved)

            Else
                If BytesRetrieved > 0 Then
                    Dim str As String
                    str = System.Text.Encoding.ASCII.GetString(dataBuffer, 0, BytesRetrieved)
                    DisplayRawAsciiText(str, BytesRetrieved)
                Else
                    txtRawStatus.Text = "Error Returned"
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends ESC followed by whatever is typed, so the user supplies the rest of the command.
    ''' </summary>
    Private Sub cmdRFIDCustomRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFIDCustomRequest.Click
        Dim strRFIDCommand As String
        Dim bCommand() As Byte

        Dim BytesRetrieved As Long
        Dim dataBuffer(1024) As Byte
        Dim pcchBuffer(1) As Integer

        Dim returncode As Long

        Clear_Fields()
        txtRawStatus.Text = "RFID Command Pending ................"
        txtAsciiStatus.Text = ""
        txtReady.Text = ""

        If Len(txtRFIDCustomRequest.Text) = 0 Then
            txtRawStatus.Text = "No command to send"
        Else
            'command is to be sent back as is
            If txtRFIDCustomRequest.Text = "IA7" Then
                strRFIDCommand = Chr(27) & "IA" & Chr(7)
            ElseIf txtRFIDCustomRequest.Text = "IA9" Then
                strRFIDCommand = Chr(27) & "IA" & Chr(9)
            Else
                ' Example: typing RFS000 sends the same bytes as the stock status button.
                strRFIDCommand = Chr(27) & txtRFIDCustomRequest.Text
            End If

            'convert string to byte array
            bCommand = System.Text.Encoding.ASCII.GetBytes(strRFIDCommand)

            returncode = paLMRFIDPrinter(bCommand, Len(strRFIDCommand), dataBuffer, 1024, pcchBuffer, 500)
            BytesRetrieved = pcchBuffer(0)
            ' The reply is decoded through DisplayRFIDStatus, so only replies in the
            ' length-and-comma form give a txtReady message.
            If returncode = 0 Then
                Dim str As String
                str = System.Text.Encoding.ASCII.GetString(dataBuffer, 0, BytesRetrieved)
                DisplayRawAsciiText(str, BytesRetrieved)
                DisplayRFIDStatus(str, BytesRetrieved)

            Else
                If BytesRetrieved > 0 Then
                    Dim str As String
                    str = System.Text.Encoding.ASCII.GetString(dataBuffer, 0, BytesRetrieved)
                    DisplayRawAsciiText(str, BytesRetrieved)
                Else
                    txtRawStatus.Text = "Error Returned"
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends ESC + RFR000, a read command with zero length and no data. The reply is decoded
    ''' through the general status table unless its fourth character is "s".
    ''' </summary>
    Private Sub cmdRFIDReadTagStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFIDReadTagStatus.Click
        Dim strRFIDCommand As String
        Dim bCommand() As Byte

        Dim BytesRetrieved As Integer
        Dim dataBuffer(1024) As Byte
        Dim pcchBuffer(1) As Integer

        Dim returncode As Integer

        Clear_Fields()
        txtRawStatus.Text = "RFID Command Pending ................"
        txtAsciiStatus.Text = ""
        txtReady.Text = ""

        strRFIDCommand = Chr(27) & "RFR000"
        'convert string to byte array
        bCommand = System.Text.Encoding.ASCII.GetBytes(strRFIDCommand)

        returncode = paLMRFIDPrinter(bCommand, Len(strRFIDCommand), dataBuffer, 1024, pcchBuffer, 500)
        BytesRetrieved = pcchBuffer(0)
        If returncode = 0 Then
            Dim str As String
            str = System.Text.Encoding.ASCII.GetString(dataBuffer, 0, BytesRetrieved)
            DisplayRawAsciiText(str, BytesRetrieved)
            DisplayRFIDStatus(str, BytesRetrieved)
        Else
            If BytesRetrieved > 0 Then
                Dim str As String
                str = System.Text.Encoding.ASCII.GetString(dataBuffer, 0, BytesRetrieved)
                DisplayRawAsciiText(str, BytesRetrieved)
            Else
                txtRawStatus.Text = "Error Returned"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends ESC + RFW000, a write command with zero length and no data, and handles the reply like
    ''' the read status button.
    ''' </summary>
    Private Sub cmdRFIDWriteTagStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFIDWriteTagStatus.Click
        Dim strRFIDCommand As String
        Dim bCommand() As Byte

        Dim BytesRetrieved As Integer
        Dim dataBuffer(1024) As Byte
        Dim pcchBuffer(1) As Integer

        Dim returncode As Integer

        Clear_Fields()
        txtRawStatus.Text = "RFID Command Pending ................"
        txtAsciiStatus.Text = ""
        txtReady.Text = ""

        strRFIDCommand = Chr(27) & "RFW000"
        'convert string to byte array
        bCommand = System.Text.Encoding.ASCII.GetBytes(strRFIDCommand)

        returncode = paLMRFIDPrinter(bCommand, Len(strRFIDCommand), dataBuffer, 1024, pcchBuffer, 500)
        BytesRetrieved = pcchBuffer(0)
        If returncode = 0 Then
            Dim str As String
            str = System.Text.Encoding.ASCII.GetString(dataBuffer, 0, BytesRetrieved)
            DisplayRawAsciiText(str, BytesRetrieved)
            DisplayRFIDStatus(str, BytesRetrieved)
        Else
            If BytesRetrieved > 0 Then
                Dim str As String
                str = System.Text.Encoding.ASCII.GetString(dataBuffer, 0, BytesRetrieved)
                DisplayRawAsciiText(str, BytesRetrieved)
            Else
                txtRawStatus.Text = "Error Returned"
            End If
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Uses the text in txtNewPrinter directly, so it works without Set New Printer. The status
    ''' type is fixed at PA_STAT_COMPLETE, the same as Complete in the status selector.
    ''' </summary>
    Private Sub btnPtrGetCompleteStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPtrGetCompleteStatus.Click
        Dim sTemp As String

        Dim i, return_code As Integer
        Dim pszProgress As String

        Dim pRetBuff(1023) As Byte          'returned status in binary type
        Dim pcchBuff(0) As Integer
        Dim pctrl As New ParseStatus
        Clear_Fields()

        ' The pending text is fixed, because the status type is not read from the radios.
        txtRawStatus.Text = "Complete Pending ................"

        Application.DoEvents()
        ' paLMPtrGetStatus takes the printer name as its first argument; apart from that, the
        ' buffer contract matches paLMGetStatus.
        return_code = paLMPtrGetStatus(txtNewPrinter.Text, PA_STAT_COMPLETE, pRetBuff, 1024, pcchBuff)
        If return_code = 0 Then
            sTemp = ""
            ' Hex and ASCII views are built as in cmdGetStatus_Click, limited to pcchBuff(0)
            ' bytes.
            For i = 0 To pcchBuff(0) - 1
                sTemp += String.Format("{0:x2} ", pRetBuff(i))
            Next
            txtRawStatus.Text = sTemp
            sTemp = ""
            For i = 0 To pcchBuff(0) - 1
                If pRetBuff(i) > 0 Then
                    sTemp += (Chr(pRetBuff(i)))
                Else : sTemp += "."
                End If
            Next
            txtAsciiStatus.Text = sTemp
            pctrl = New ParseStatus
            return_code = paParseStatus(pRetBuff, pcchBuff(0), pctrl)
            txtVersion.Text = pctrl.ver
            txtCode.Text = pctrl.type
            txtBits.Text = pctrl.chStatBits
            txtTemp.Text = pctrl.chTemperature
            txtCount.Text = pctrl.chDocCount
            txtErrorCode.Text = pctrl.chError
            txtLength.Text = pctrl.chFormLength
            ' Same ready-bit test on 0x8000, skipped for type "A".
            If pctrl.type <> "A" Then
                If pctrl.lStatBits And &H8000 Then
                    txtReady.Text = "Printer Not Ready"
                Else : txtReady.Text = "Printer Ready"
                End If
            End If
            ' The progress fetch uses paLMGetProgress, which takes no printer name. It reuses
            ' pRetBuff only after the display is filled.
            return_code = paLMGetProgress("O", pRetBuff, 1024, pcchBuff)
            Dim enc As System.Text.ASCIIEncoding = New System.Text.ASCIIEncoding()
            pszProgress = enc.GetString(pRetBuff)
            Dim flashProgress As New flashProgress
            return_code = paLMParseFlashProgress(pszProgress, flashProgress)
        Else : MsgBox(GetReturnCodeString(return_code))
        End If
    End Sub

    ''' <summary>
    ''' Reports paLMPtrIsPipe's Boolean result for the typed printer name, without changing
    ''' SelectedPrinter.
    ''' </summary>
    Private Sub btnPtrIsPipe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPtrIsPipe.Click
        Clear_Fields()
        If paLMPtrIsPipe(txtNewPrinter.Text) Then
            txtAsciiStatus.Text = "Printer has a valid pipe"
        Else
            txtAsciiStatus.Text = "Printer does NOT have a valid pipe"
        End If
    End Sub
End Class
