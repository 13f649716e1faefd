<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the real window: each test gets fresh copies of the stand-in printer files, shows the
''' form, clicks its buttons by name and reads its boxes.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own randomly named folder under the temp path, because xUnit
    ''' builds a fresh instance of the class for every test, so a test that deletes or edits a
    ''' printer file there cannot affect any other test. Dispose removes the folder.
    ''' </summary>
    Private ReadOnly printers As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly form As VBGetStatusOnlyForm

    ''' <summary>
    ''' The order is fixed. The folder is filled first, then the environment variable is set, and
    ''' then a printer is selected. The form is built and shown last, so everything it reads at
    ''' startup already points at this test's copies.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(printers)
        ' The source is the "printers" folder beside the test assembly. File.Copy without
        ' overwrite cannot collide here, because the target folder was created empty just above.
        For Each file As String In Directory.GetFiles(Path.Combine(Path.GetDirectoryName(GetType(FormTests).Assembly.Location), "printers"))
            System.IO.File.Copy(file, Path.Combine(printers, Path.GetFileName(file)))
        Next
        Environment.SetEnvironmentVariable("PADLL_PRINTER_DIR", printers)
        ' TicketPrinter is selected before the form exists, which is why the startup test expects
        ' it in txtPrinterName and in SelectedPrinter.
        namespace_PADLL_DOT_NET.paUtils.paSetNewPrinter("TicketPrinter")
        form = New VBGetStatusOnlyForm()
        form.Show()
        ' Pumping messages once lets the form's load and show handlers run, so the boxes hold
        ' their startup text before any assertion reads them.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The form is closed and disposed before the folder is deleted, so nothing the form still
    ''' holds is left pointing into a removed directory.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        form.Dispose()
        Directory.Delete(printers, True)
    End Sub

    ''' <summary>
    ''' The True argument makes the search include nested containers such as tab pages and group
    ''' boxes. Single throws if no control, or more than one, has the name, so a renamed control
    ''' fails the test at once.
    ''' </summary>
    Private Function Find(ByVal name As String) As Control
        Return form.Controls.Find(name, True).Single()
    End Function

    Private Function Text(ByVal name As String) As String
        Return Find(name).Text
    End Function

    Private Sub SetText(ByVal name As String, ByVal value As String)
        Find(name).Text = value
    End Sub

    ''' <summary>
    ''' The tab is brought forward before Checked is set. Checking a RadioButton clears the other
    ''' radio buttons in the same container, so each Check call picks exactly one option of its
    ''' group.
    ''' </summary>
    Private Sub Check(ByVal name As String)
        Dim radio As Control = Find(name)
        ShowTab(radio)
        CType(radio, RadioButton).Checked = True
    End Sub

    ''' <summary>
    ''' The walk climbs Parent links until it reaches a TabPage. The control must therefore sit on
    ''' some tab page; otherwise page becomes Nothing and the loop throws.
    ''' </summary>
    Private Shared Sub ShowTab(ByVal control As Control)
        Dim page As Control = control
        While Not TypeOf page Is TabPage
            page = page.Parent
        End While
        CType(page.Parent, TabControl).SelectedTab = CType(page, TabPage)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Button.PerformClick only raises Click when the button can be selected, which needs it to be
    ''' visible and enabled. A button on a hidden tab page is not visible, so ShowTab must run
    ''' first.
    ''' </summary>
    Private Sub Click(ByVal name As String)
        Dim button As Control = Find(name)
        ShowTab(button)
        CType(button, Button).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks a button and closes the message box it shows; returns the box's text, or Nothing.</summary>
    Private Function MessageFrom(ByVal button As String) As String
        ' A message box shown by the click handler runs its own modal loop inside PerformClick.
        ' The timer started here ticks inside that loop every 200 ms until an open form whose type
        ' is named MessageBoxForm appears. It then reads that form's private msgbox_text field by
        ' reflection, stops itself and closes the box so Click can return. If no box ever appears,
        ' the timer is stopped after the click and Nothing is returned.
        Dim message As String = Nothing
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If box Is Nothing Then Return
                message = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                ' Stopping before Close keeps a later tick from looking for the box again while it
                ' is closing.
                timer.Stop()
                box.Close()
            End Sub
        timer.Start()
        Click(button)
        timer.Stop()
        Return message
    End Function

    ''' <summary>
    ''' Pump keeps the message loop running for the given time so WinForms timer ticks are
    ''' delivered. A plain Thread.Sleep would block them, and the 20 ms sleep between calls to
    ''' DoEvents avoids a busy spin.
    ''' </summary>
    Private Shared Sub Pump(ByVal milliseconds As Integer)
        Dim clock As Stopwatch = Stopwatch.StartNew()
        While clock.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>
    ''' Run reads standard output to the end before WaitForExit, so a child that fills the pipe
    ''' cannot stall both processes. It returns Nothing for a nonzero exit code, and an empty string
    ''' when the program succeeded silently, as lpstat -o does when no job is queued.
    ''' </summary>
    Private Shared Function Run(ByVal program As String, ByVal arguments As String) As String
        Dim info As New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using process As Process = System.Diagnostics.Process.Start(info)
            Dim output As String = process.StandardOutput.ReadToEnd()
            process.WaitForExit()
            Return If(process.ExitCode = 0, output, Nothing)
        End Using
    End Function

    ''' <summary>Clicks a print button and waits for the PDF that cups-pdf leaves in ~/PDF: its text and page count.</summary>
    Private Shared Function Printed(ByVal click As Action) As Tuple(Of String, Integer)
        ' The folder's contents are captured before the click, so Except(before) ignores PDFs left
        ' by earlier runs. The loop then polls every 500 ms for up to 90 seconds.
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Directory.CreateDirectory(folder)
        Dim before As String() = Directory.GetFiles(folder)
        click()
        Dim clock As Stopwatch = Stopwatch.StartNew()
        While clock.Elapsed.TotalSeconds < 90
            Dim pdf As String = Directory.GetFiles(folder, "*.pdf").Except(before).FirstOrDefault()
            ' The job is done, and the file whole, once CUPS holds no job.
            Dim info As String = If(pdf Is Nothing OrElse Run("lpstat", "-o") <> "", Nothing, Run("pdfinfo", """" & pdf & """"))
            If info IsNot Nothing Then
                ' pdfinfo prints a line such as "Pages:          3". Substring(6) drops the six
                ' characters "Pages:" and Trim leaves "3", so pages is 3. Single throws if no such
                ' line exists, or more than one does.
                Dim pages As Integer = CInt(info.Split(ChrW(10)).Single(Function(l) l.StartsWith("Pages:")).Substring(6).Trim())
                ' Passing "-" as the output file makes pdftotext write the text to standard
                ' output, where Run captures it.
                Return Tuple.Create(Run("pdftotext", """" & pdf & """ -"), pages)
            End If
            Thread.Sleep(500)
        End While
        Throw New TimeoutException("no PDF in " & folder)
    End Function

    ''' <summary>
    ''' At startup the raw box holds the selected queue's port and the ASCII box holds its driver
    ''' name. Both combo boxes are filled with a fixed number of key names.
    ''' </summary>
    <Fact>
    Public Sub StartShowsDefaultPrinterPortDriverKeyListsAndTimeout()
        Assert.Equal("TicketPrinter", Text("txtPrinterName"))
        Assert.Equal("TicketPrinter", form.SelectedPrinter)
        Assert.Equal("cups-pdf:/", Text("txtRawStatus"))
        Assert.Equal("Generic CUPS-PDF Printer (w/ options)", Text("txtAsciiStatus"))
        Assert.Equal("20000", Text("txtTimeOut"))
        Assert.Equal(34, CType(Find("cmbKeyList"), ComboBox).Items.Count)
        Assert.Equal(19, CType(Find("cmbPrinterKeyList"), ComboBox).Items.Count)
    End Sub

    <Fact>
    Public Sub GetStatusShowsRawAsciiParsedFieldsAndReadyLine()
        Check("bShort")
        Click("cmdGetStatus")
        Assert.StartsWith("41 2c 54 4b 54 2d", Text("txtRawStatus"))
        Assert.Equal("A,TKT-4.20,8000,,,,", Text("txtAsciiStatus"))
        Assert.Equal("TKT-4.20", Text("txtVersion"))
        Assert.Equal("A", Text("txtCode"))
        Assert.Equal("8000", Text("txtBits"))
        ' The VB form reads the ready bit from replies other than A only.
        Assert.Equal("", Text("txtReady"))

        ' A complete reply has seven comma fields, which fill the boxes in order: code, version,
        ' bits, temp, count, error code and length. For "G,TKT-4.20,0000,038,001532,00,8" that
        ' gives G, TKT-4.20, 0000, 038, 001532, 00 and 8.
        Check("bComplete")
        Click("cmdGetStatus")
        Assert.Equal("G,TKT-4.20,0000,038,001532,00,8", Text("txtAsciiStatus"))
        Assert.Equal("G", Text("txtCode"))
        Assert.Equal("038", Text("txtTemp"))
        Assert.Equal("001532", Text("txtCount"))
        Assert.Equal("00", Text("txtErrorCode"))
        Assert.Equal("8", Text("txtLength"))
        Assert.Equal("Printer Ready", Text("txtReady"))
    End Sub

    <Fact>
    Public Sub AddressedStatusShowsTheFirmwareVersion()
        Click("cmdGetAddStatus")
        Assert.Equal("V,TKT-4.20,,,,,", Text("txtAsciiStatus"))
        Assert.Equal("V", Text("txtCode"))
        Assert.Equal("TKT-4.20", Text("txtVersion"))
    End Sub

    <Fact>
    Public Sub YesNoChecksTellEachPrintersState()
        ' The three arrays are parallel by index: buttons(i) must produce ticket(i) on
        ' TicketPrinter and kiosk(i) after switching to KioskPrinter.
        Dim buttons As String() = {"cmsGetheadLeverStatus", "cmdGetOutOfPaperStatus", "cmdGetLowPaperStatus", "cmdGetManDeselectStatus",
            "cmdGetJamStatus", "cmdGetTNTStatus", "cmdPrinterOK", "cmdGetPrintInPrc"}
        Dim ticket As String() = {"Print head lever is down", "Print has paper (tickets)", "Paper supply is not low", "Printer is Selected",
            "Printer is NOT jammed", "No document in transporter", "Printer is ready to print", "Printing is not in progress"}
        Dim kiosk As String() = {"Print head lever is up", "Printer is out of paper (tickets)", "Paper supply is not low", "Printer is Selected",
            "Printer is NOT jammed", "No document in transporter", "Printer has problem, cannot print", "Printing is not in progress"}
        For i As Integer = 0 To buttons.Length - 1
            Click(buttons(i))
            Assert.Equal(ticket(i), Text("txtAsciiStatus"))
        Next
        ' Switching through cmdSetNewPrinter makes every later button query KioskPrinter, whose
        ' complete status carries bits 8003 and reads as not ready.
        SetText("txtNewPrinter", "KioskPrinter")
        Click("cmdSetNewPrinter")
        For i As Integer = 0 To buttons.Length - 1
            Click(buttons(i))
            Assert.Equal(kiosk(i), Text("txtAsciiStatus"))
        Next
        Check("bComplete")
        Click("cmdGetStatus")
        Assert.Equal("8003", Text("txtBits"))
        Assert.Equal("Printer Not Ready", Text("txtReady"))
    End Sub

    <Fact>
    Public Sub MiscTabShowsNamesVersionsAndProgress()
        Click("cmdGetPrinterName")
        Assert.Equal("TicketPrinter", Text("txtAsciiStatus"))
        Click("cmdGetPortName")
        Assert.Equal("cups-pdf:/", Text("txtAsciiStatus"))
        Click("cmdGetDriverVersion")
        Assert.Equal("2.0.0.9", Text("txtAsciiStatus"))
        Click("cmdGetDLLVersion")
        Assert.Equal("1.0.0.0", Text("txtAsciiStatus").TrimEnd(ChrW(0)))
        Click("cmdGetLMVersion")
        Assert.Equal("LM 2.0.0.9", Text("txtAsciiStatus").TrimEnd(ChrW(0)))
        Assert.Equal("3,1a,1a,PASS,Flash update complete ", MessageFrom("cmdGetProgress"))
    End Sub

    <Fact>
    Public Sub TimedStatusCountsEverySecondUntilStopped()
        ' The first tick is shown at once as 1. After 2.6 seconds of pumping, the 2 to 4 range
        ' allows for timer jitter, and a further 1.5 seconds after stopping must leave the count
        ' unchanged.
        Click("cmdStartTimer")
        Assert.Equal("1", Text("txtTimedCount"))
        Pump(2600)
        Click("cmdStopTimer")
        Dim count As Integer = CInt(Text("txtTimedCount"))
        Assert.InRange(count, 2, 4)
        Pump(1500)
        Assert.Equal(count.ToString(), Text("txtTimedCount"))
    End Sub

    <Fact>
    Public Sub SetNewPrinterTakesAQueueAndRefusesAnUnknownName()
        SetText("txtNewPrinter", "KioskPrinter")
        Click("cmdSetNewPrinter")
        Assert.Equal("Set printer name passed", Text("txtAsciiStatus"))
        Assert.Equal("KioskPrinter", Text("txtPrinterName"))
        Assert.Equal("KioskPrinter", form.SelectedPrinter)

        ' A refused name leaves the previously selected printer in place, as the unchanged
        ' txtPrinterName shows.
        SetText("txtNewPrinter", "NoSuchPrinter")
        Assert.Equal("BAD printer name", MessageFrom("cmdSetNewPrinter"))
        Assert.Equal("Set printer name FAILED", Text("txtAsciiStatus"))
        Assert.Equal("KioskPrinter", Text("txtPrinterName"))
    End Sub

    <Fact>
    Public Sub PipeCheckAndCompleteStatusByPrinterName()
        ' The btnPtr buttons take the queue name straight from txtNewPrinter; cmdSetNewPrinter is
        ' never clicked here.
        SetText("txtNewPrinter", "KioskPrinter")
        Click("btnPtrIsPipe")
        Assert.Equal("Printer has a valid pipe", Text("txtAsciiStatus"))
        Click("btnPtrGetCompleteStatus")
        Assert.Equal("G,TKT-4.20,8003,031,000087,00,8", Text("txtAsciiStatus"))
        Assert.Equal("Printer Not Ready", Text("txtReady"))

        SetText("txtNewPrinter", "NoSuchPrinter")
        Click("btnPtrIsPipe")
        Assert.Equal("Printer does NOT have a valid pipe", Text("txtAsciiStatus"))
        Assert.Equal("Pipe Open Failed", MessageFrom("btnPtrGetCompleteStatus"))
    End Sub

    <Fact>
    Public Sub RegistryKeysAreSetAndUnknownKeysRefused()
        ' Setting Text on the combo boxes types a value, so a name missing from the list, such as
        ' BadValue, can be sent and refused.
        SetText("cmbKeyList", "EOJTimeout")
        SetText("txtKeyValue", "30")
        Click("cmdSetRegistryKey")
        Assert.Equal("EOJTimeout = 30", Text("txtAsciiStatus"))
        SetText("cmbKeyList", "BadValue")
        Click("cmdSetRegistryKey")
        Assert.Equal("BadValue is not a known key", Text("txtAsciiStatus"))

        SetText("cmbPrinterKeyList", "AUTOSIZE")
        Click("cmdSetPrtRegistryKey")
        Assert.Equal("Set Printer registry key success", Text("txtAsciiStatus"))
        SetText("cmbPrinterKeyList", "BadValue")
        Click("cmdSetPrtRegistryKey")
        Assert.Equal("Unknown key", Text("txtAsciiStatus"))

        ' An empty value is rejected before it reaches the key set call, with a not-a-number
        ' message.
        SetText("txtKeyValue", "")
        Click("cmdSetRegistryKey")
        Assert.Equal("Value to Set is not a number", Text("txtAsciiStatus"))
    End Sub

    <Fact>
    Public Sub FormSizeIsSetOrClampedAndPrinted()
        ' With the desired boxes left at their startup values, the exact size 8.5 by 11 is
        ' accepted and later reported as the length field of a complete status.
        Click("cmdSetSheetSize")
        Assert.Equal("Exact form size set", Text("txtAsciiStatus"))
        Assert.Equal("8.5", Text("txtActualWidth"))
        Assert.Equal("11", Text("txtActualLength"))
        Check("bComplete")
        Click("cmdGetStatus")
        Assert.Equal("11", Text("txtLength"))

        SetText("txtDesiredWidth", "9")
        SetText("txtDesiredLength", "30")
        Click("cmdSetSheetSize")
        Assert.Equal("Parameter 1 out of range", Text("txtAsciiStatus"))
        ' After a refused size the actual width and length boxes still show the last accepted
        ' values.
        Assert.Equal("8.5", Text("txtActualWidth"))
        Assert.Equal("11", Text("txtActualLength"))
        SetText("txtDesiredWidth", "")
        Click("cmdSetSheetSize")
        Assert.Equal("Parameter 2 out of range", Text("txtAsciiStatus"))
        Assert.Equal("8", Text("txtActualWidth"))

        Dim pdf As Tuple(Of String, Integer) = Printed(Sub() Click("cmdSetFormSizePrint"))
        Assert.Contains("Test Set Form Size", pdf.Item1)
        Assert.Equal(1, pdf.Item2)
    End Sub

    <Fact>
    Public Sub OrientationIsSetAndPrinted()
        Check("bOrientPortrait")
        Click("cmdSetOrientMode")
        Assert.Equal("Set Orientation Passed", Text("txtAsciiStatus"))
        Check("bOrientLandscape")
        Click("cmdSetOrientMode")
        Assert.Equal("Set Orientation Passed", Text("txtAsciiStatus"))
        Assert.Contains("Landscape Mode", Printed(Sub() Click("cmdOrientPrint")).Item1)
    End Sub

    <Fact>
    Public Sub CutPacketingSetsTheBinAndPrintsThreePages()
        ' The cut-packeting click sets the bin and prints in one step, so its status text is read
        ' only after Printed has waited for the three-page PDF.
        Check("bEvery2nd")
        Dim pdf As Tuple(Of String, Integer) = Printed(Sub() Click("cmdCutPacketTest"))
        Assert.Equal("Set bin by name passed", Text("txtAsciiStatus"))
        Assert.Contains("Cut Packeting Test", pdf.Item1)
        Assert.Equal(3, pdf.Item2)
    End Sub

    <Fact>
    Public Sub RFIDStockReadWriteStatusAndCustomRequests()
        ' The order matters: tag status reads as no status until a tag has been read, and a read
        ' after a write returns the data just written.
        Click("cmdReadRFIDStock")
        Assert.Equal("1B  52  46  73  30  30  31  2C  35", Text("txtRawStatus"))
        Assert.Equal("RFID STOCK LOADED", Text("txtReady"))
        Click("cmdRFIDReadTagStatus")
        Assert.Equal("RFID NO STATUS", Text("txtReady"))
        Click("cmdRFIDReadTag")
        Assert.Equal(ChrW(27) & "RFr011,TICKET-0001", Text("txtAsciiStatus"))
        Click("cmdRFIDReadTagStatus")
        Assert.Equal("RFID SUCCESS", Text("txtReady"))
        Click("cmdRFIDWriteTag")
        Assert.Equal("RFID SUCCESS", Text("txtReady"))
        Click("cmdRFIDWriteTagStatus")
        Assert.Equal("RFID SUCCESS", Text("txtReady"))
        Click("cmdRFIDReadTag")
        Assert.Equal(ChrW(27) & "RFr011,01234567891", Text("txtAsciiStatus"))
        SetText("txtRFIDCustomRequest", "RFQ000")
        Click("cmdRFIDCustomRequest")
        Assert.Equal("RFID INVALID COMMAND", Text("txtReady"))

        ' Each empty request box is caught by the form itself, which writes its message into the
        ' raw box instead of sending anything.
        SetText("txtRFIDCustomRequest", "")
        Click("cmdRFIDCustomRequest")
        Assert.Equal("No command to send", Text("txtRawStatus"))
        SetText("txtRFIDReadTag", "")
        Click("cmdRFIDReadTag")
        Assert.Equal("No read command to send", Text("txtRawStatus"))
        SetText("txtRFIDWriteTag", "")
        Click("cmdRFIDWriteTag")
        Assert.Equal("No write data to send", Text("txtRawStatus"))
    End Sub

    <Fact>
    Public Sub RFIDWriteFailsWithoutStock()
        ' KioskPrinter reports no RFID stock, so both the write and its status report failure.
        SetText("txtNewPrinter", "KioskPrinter")
        Click("cmdSetNewPrinter")
        Click("cmdReadRFIDStock")
        Assert.Equal("RFID NO STOCK", Text("txtReady"))
        Click("cmdRFIDWriteTag")
        Assert.Equal("RFID FAILURE", Text("txtReady"))
        Click("cmdRFIDWriteTagStatus")
        Assert.Equal("RFID FAILURE", Text("txtReady"))
    End Sub

    <Fact>
    Public Sub StatusWithNoStandInPrinterShowsPipeOpenFailed()
        ' Deleting the selected queue's file from this test's own copy makes opening it fail, and
        ' both status buttons then show the same message box.
        System.IO.File.Delete(Path.Combine(printers, "TicketPrinter.printer"))
        Assert.Equal("Pipe Open Failed", MessageFrom("cmdGetStatus"))
        Assert.Equal("Pipe Open Failed", MessageFrom("cmsGetheadLeverStatus"))
    End Sub
End Class
