/*
 * Runs CSGetStatusOnlyForm as a live window under xUnit and checks its boxes after button clicks.
 * The constructor copies the printers folder beside the test assembly into a fresh temporary
 * folder, points PADLL_PRINTER_DIR at it and selects TicketPrinter before building the form;
 * Dispose deletes the copy. Helpers find controls by name, bring their tab page forward and pump
 * the message loop, so a click's handler has run before a box is read. Print tests wait for
 * cups-pdf output and read it with lpstat, pdfinfo and pdftotext. Tests run one at a time because
 * the environment variable and ~/PDF are shared.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using CSGetStatusOnlyLM;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace CSGetStatusOnlyLM.Tests
{
    /// <summary>
    /// Drives the real window: each test gets fresh copies of the stand-in printer files, shows the
    /// form, clicks its buttons by name and reads its boxes.
    /// </summary>
    public class FormTests : IDisposable
    {
        /// <summary>
        /// A random name under the temp folder; xUnit builds a new instance of the class for each
        /// test, so each test gets its own copy.
        /// </summary>
        readonly string printers = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        readonly CSGetStatusOnlyForm form;

        public FormTests()
        {
            Directory.CreateDirectory(printers);
            // Each test works on copies, so a change such as the form length of 11 set in
            // FormSizeIsSetOrClampedAndPrinted cannot reach
            // GetStatusShowsRawAsciiParsedFieldsAndReadyLine, which expects 8.
            foreach (string file in Directory.GetFiles(Path.Combine(Path.GetDirectoryName(typeof(FormTests).Assembly.Location), "printers")))
                File.Copy(file, Path.Combine(printers, Path.GetFileName(file)));
            // Set before the printer is selected and the form built, so every call from here on
            // uses this test's copy.
            Environment.SetEnvironmentVariable("PADLL_PRINTER_DIR", printers);
            // Its result is not checked, so if selecting TicketPrinter fails, the test fails later
            // at its assertions rather than here.
            namespace_PADLL_DOT_NET.paUtils.paSetNewPrinter("TicketPrinter");
            form = new CSGetStatusOnlyForm();
            // Show raises Load, and DoEvents then drains the queued messages so any start-up work
            // is done before a box is read.
            form.Show();
            Application.DoEvents();
        }

        public void Dispose()
        {
            // Closed first, before its folder goes; Delete with true also removes the copied files
            // inside.
            form.Close();
            form.Dispose();
            Directory.Delete(printers, true);
        }

        /// <summary>
        /// Searches nested containers such as tab pages too; Single throws when no control or more
        /// than one has the name, so a renamed control fails the test at once.
        /// </summary>
        Control Find(string name)
        {
            return form.Controls.Find(name, true).Single();
        }

        string Text(string name)
        {
            return Find(name).Text;
        }

        void Set(string name, string text)
        {
            Find(name).Text = text;
        }

        void Check(string name)
        {
            Control radio = Find(name);
            // A radio button on another tab page is brought forward first, as Click does for
            // buttons.
            ShowTab(radio);
            ((RadioButton)radio).Checked = true;
        }

        /// <summary>
        /// Walks up the parents to the enclosing TabPage and selects it in its TabControl. A
        /// control outside every tab page reaches a null parent and throws NullReferenceException.
        /// </summary>
        static void ShowTab(Control control)
        {
            Control page = control;
            while (!(page is TabPage))
                page = page.Parent;
            ((TabControl)page.Parent).SelectedTab = (TabPage)page;
            // Lets the tab switch be processed before the control is used.
            Application.DoEvents();
        }

        void Click(string name)
        {
            Control button = Find(name);
            ShowTab(button);
            ((Button)button).PerformClick();
            // Drains what the click handler queued, such as repaints, before the caller reads a
            // box.
            Application.DoEvents();
        }

        /// <summary>Clicks a button and closes the message box it shows; returns the box's text, or null.</summary>
        string MessageFrom(string button)
        {
            string message = null;
            // A WinForms timer ticks on this UI thread even while MessageBox.Show runs its modal
            // loop inside the click handler, so a tick can find and close the box and let Click
            // return; ticks that find no box do nothing.
            var timer = new System.Windows.Forms.Timer { Interval = 200 };
            timer.Tick += (sender, e) =>
            {
                Form box = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.GetType().Name == "MessageBoxForm");
                if (box == null)
                    return;
                // The text comes from a private field named msgbox_text; if the box's type has no
                // such field, GetField gives null and the tick throws.
                message = (string)box.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(box);
                timer.Stop();
                box.Close();
            };
            timer.Start();
            Click(button);
            // Stopped here too for the case where no box appeared, in which message is still null.
            timer.Stop();
            return message;
        }

        /// <summary>
        /// Keeps the message loop running for about the given time so the form's timers can tick,
        /// sleeping 20 ms each pass to avoid spinning.
        /// </summary>
        static void Pump(int milliseconds)
        {
            var clock = Stopwatch.StartNew();
            while (clock.ElapsedMilliseconds < milliseconds)
            {
                Application.DoEvents();
                Thread.Sleep(20);
            }
        }

        /// <summary>
        /// Returns a tool's standard output, or null when it exits with a nonzero code. The output
        /// is read to the end before WaitForExit, since waiting first could block once the tool
        /// fills the redirected pipe.
        /// </summary>
        static string Run(string program, string arguments)
        {
            var info = new ProcessStartInfo(program, arguments) { UseShellExecute = false, RedirectStandardOutput = true };
            using (Process process = Process.Start(info))
            {
                string output = process.StandardOutput.ReadToEnd();
                process.WaitForExit();
                return process.ExitCode == 0 ? output : null;
            }
        }

        /// <summary>Clicks a print button and waits for the PDF that cups-pdf leaves in ~/PDF: its text and page count.</summary>
        static Tuple<string, int> Printed(Action click)
        {
            string folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF");
            Directory.CreateDirectory(folder);
            // PDFs already present from earlier tests or runs are remembered so that only one
            // appearing after the click counts.
            string[] before = Directory.GetFiles(folder);
            click();
            var clock = Stopwatch.StartNew();
            // Polls every half second for up to 90 seconds, then throws TimeoutException.
            while (clock.Elapsed.TotalSeconds < 90)
            {
                string pdf = Directory.GetFiles(folder, "*.pdf").Except(before).FirstOrDefault();
                // The job is done, and the file whole, once CUPS holds no job.
                string info = pdf == null || Run("lpstat", "-o") != "" ? null : Run("pdfinfo", "\"" + pdf + "\"");
                // info stays null while no new PDF exists, while lpstat -o lists a job or fails,
                // or while pdfinfo cannot read the file; each of these means another round.
                if (info != null)
                {
                    // Takes the single line starting with Pages: and skips those 6 characters;
                    // Pages:           3 gives 3. Single throws if pdfinfo prints no such line.
                    int pages = int.Parse(info.Split('\n').Single(l => l.StartsWith("Pages:")).Substring(6).Trim());
                    // With - as its output file pdftotext writes the text to standard output; if
                    // it fails, Item1 is null.
                    return Tuple.Create(Run("pdftotext", "\"" + pdf + "\" -"), pages);
                }
                Thread.Sleep(500);
            }
            throw new TimeoutException("no PDF in " + folder);
        }

        [Fact]
        public void StartShowsDefaultPrinterPortDriverKeyListsAndTimeout()
        {
            Assert.Equal("TicketPrinter", Text("txtPrinterName"));
            Assert.Equal("TicketPrinter", form.SelectedPrinter);
            // At start the raw and ASCII boxes hold the queue's port URI and driver name rather
            // than a status reply.
            Assert.Equal("cups-pdf:/", Text("txtRawStatus"));
            Assert.Equal("Generic CUPS-PDF Printer (w/ options)", Text("txtAsciiStatus"));
            Assert.Equal("20000", Text("txtTimeOut"));
            // These counts pin the lengths of the two key lists; adding or removing a key means
            // changing them.
            Assert.Equal(34, ((ComboBox)Find("cmbKeyList")).Items.Count);
            Assert.Equal(19, ((ComboBox)Find("cmbPrinterKeyList")).Items.Count);
        }

        [Fact]
        public void GetStatusShowsRawAsciiParsedFieldsAndReadyLine()
        {
            Check("bShort");
            Click("cmdGetStatus");
            // The raw box shows the reply as space-separated hex bytes, the ASCII box as text.
            Assert.StartsWith("41 2c 54 4b 54 2d", Text("txtRawStatus"));
            Assert.Equal("A,TKT-4.20,8000,,,,", Text("txtAsciiStatus"));
            Assert.Equal("TKT-4.20", Text("txtVersion"));
            Assert.Equal("A", Text("txtCode"));
            Assert.Equal("8000", Text("txtBits"));
            Assert.Equal("Printer Ready", Text("txtReady"));

            Check("bComplete");
            Click("cmdGetStatus");
            Assert.Equal("G,TKT-4.20,0000,038,001532,00,8", Text("txtAsciiStatus"));
            Assert.Equal("G", Text("txtCode"));
            Assert.Equal("038", Text("txtTemp"));
            Assert.Equal("001532", Text("txtCount"));
            Assert.Equal("00", Text("txtErrorCode"));
            Assert.Equal("8", Text("txtLength"));
            // The C# form reads the ready bit from A replies only.
            Assert.Equal("", Text("txtReady"));
        }

        [Fact]
        public void AddressedStatusShowsTheFirmwareVersion()
        {
            Click("cmdGetAddressedStatus");
            Assert.Equal("V,TKT-4.20,,,,,", Text("txtAsciiStatus"));
            Assert.Equal("V", Text("txtCode"));
            Assert.Equal("TKT-4.20", Text("txtVersion"));
        }

        [Fact]
        public void YesNoChecksTellEachPrintersState()
        {
            string[] buttons = { "cmdGetHeadLeverStatus", "cmdGetOutOfPaperStatus", "cmdGetLowPaperStatus", "cmdGetManDeselectStatus",
                "cmdGetJamStatus", "cmdGetTNTStatus", "cmdPrinterOK", "cmdGetPrintInPrc" };
            string[] ticket = { "Print head lever is down", "Print has paper (tickets)", "Paper supply is not low", "Printer is Selected",
                "Printer is NOT jammed", "No document in transporter", "Printer is ready to print", "Printing is not in progress" };
            string[] kiosk = { "Print head lever is up", "Printer is out of paper (tickets)", "Paper supply is not low", "Printer is Selected",
                "Printer is NOT jammed", "No document in transporter", "Printer has problem, cannot print", "Printing is not in progress" };
            for (int i = 0; i < buttons.Length; i++)
            {
                Click(buttons[i]);
                Assert.Equal(ticket[i], Text("txtAsciiStatus"));
            }
            // The printer is switched through the form itself, by typing the name and clicking
            // cmsSetNewPrinter.
            Set("txtNewPrinter", "KioskPrinter");
            Click("cmsSetNewPrinter");
            for (int i = 0; i < buttons.Length; i++)
            {
                Click(buttons[i]);
                Assert.Equal(kiosk[i], Text("txtAsciiStatus"));
            }
            Check("bShort");
            Click("cmdGetStatus");
            Assert.Equal("0003", Text("txtBits"));
            Assert.Equal("Printer Not Ready", Text("txtReady"));
        }

        [Fact]
        public void MiscTabShowsNamesVersionsAndProgress()
        {
            Click("cmdGetPrinterName");
            Assert.Equal("TicketPrinter", Text("txtAsciiStatus"));
            Click("cmdGetPortName");
            Assert.Equal("cups-pdf:/", Text("txtAsciiStatus"));
            Click("cmdGetDriverVersion");
            Assert.Equal("2.0.0.9", Text("txtAsciiStatus"));
            Click("cmdGetDLLVersion");
            Assert.Equal("1.0.0.0", Text("txtAsciiStatus"));
            Click("cmdGetLMVersion");
            Assert.Equal("LM 2.0.0.9", Text("txtAsciiStatus"));
            Assert.Equal("3,1a,1a,PASS,Flash update complete ", MessageFrom("cmdGetProgress"));
        }

        [Fact]
        public void TimedStatusCountsEverySecondUntilStopped()
        {
            Click("cmdStartTimer");
            Assert.Equal("1", Text("txtTimedCount"));
            Assert.Equal("A", Text("txtCode"));
            Pump(2600);
            Click("cmdStopTimer");
            int count = int.Parse(Text("txtTimedCount"));
            // After 2.6 seconds a one-second timer should have raised the first count of 1 to
            // about 3; the range 2 to 4 allows for early or late ticks.
            Assert.InRange(count, 2, 4);
            Pump(1500);
            Assert.Equal(count.ToString(), Text("txtTimedCount"));
        }

        [Fact]
        public void SetNewPrinterTakesAQueueAndRefusesAnUnknownName()
        {
            Set("txtNewPrinter", "KioskPrinter");
            Click("cmsSetNewPrinter");
            Assert.Equal("Set printer name passed", Text("txtAsciiStatus"));
            Assert.Equal("KioskPrinter", Text("txtPrinterName"));
            Assert.Equal("KioskPrinter", form.SelectedPrinter);

            Set("txtNewPrinter", "NoSuchPrinter");
            Click("cmsSetNewPrinter");
            Assert.Equal("Set printer name FAILED", Text("txtAsciiStatus"));
            Assert.Equal("KioskPrinter", Text("txtPrinterName"));
        }

        [Fact]
        public void PipeCheckAndCompleteStatusByPrinterName()
        {
            Set("txtNewPrinter", "KioskPrinter");
            // These calls take the name from txtNewPrinter without clicking cmsSetNewPrinter, yet
            // answer for KioskPrinter.
            Click("btnIsPtrPipe");
            Assert.Equal("Printer has a valid pipe", Text("txtAsciiStatus"));
            Click("btnGetPrinterCompleteStatus");
            // Bits 8003 here against 0003 in KioskPrinter's A reply, and 0000 against 8000 for
            // TicketPrinter, show the 8000 bit set the other way round in a G record.
            Assert.Equal("G,TKT-4.20,8003,031,000087,00,8", Text("txtAsciiStatus"));
            Assert.Equal("000087", Text("txtCount"));

            Set("txtNewPrinter", "NoSuchPrinter");
            Click("btnIsPtrPipe");
            Assert.Equal("Printer does NOT have a valid pipe", Text("txtAsciiStatus"));
            Assert.Equal("Pipe Open Failed", MessageFrom("btnGetPrinterCompleteStatus"));
        }

        [Fact]
        public void RegistryKeysAreSetAndUnknownKeysRefused()
        {
            Set("cmbKeyList", "EOJTimeout");
            Set("txtKeyValue", "30");
            Click("cmdSetRegistryKey");
            Assert.Equal("EOJTimeout = 30", Text("txtAsciiStatus"));
            Set("cmbKeyList", "BadValue");
            Click("cmdSetRegistryKey");
            Assert.Equal("BadValue is not a known key", Text("txtAsciiStatus"));

            Set("cmbPrinterKeyList", "AUTOSIZE");
            Click("cmdSetPrtRegistryKey");
            Assert.Equal("Set Printer registry key success", Text("txtAsciiStatus"));
            Set("cmbPrinterKeyList", "BadValue");
            Click("cmdSetPrtRegistryKey");
            Assert.Equal("Unknown key", Text("txtAsciiStatus"));
        }

        [Fact]
        public void FormSizeIsSetOrClampedAndPrinted()
        {
            Set("txtDesiredWidth", "8.5");
            Set("txtDesiredLength", "11");
            Click("cmdSetFormSize");
            Assert.Equal("Exact form size set", Text("txtAsciiStatus"));
            Assert.Equal("8.5", Text("txtActualWidth"));
            Assert.Equal("11", Text("txtActualLength"));
            Check("bComplete");
            Click("cmdGetStatus");
            // The G record's last field follows the length just set: 11 instead of 8.
            Assert.Equal("11", Text("txtLength"));

            Set("txtDesiredWidth", "9");
            Set("txtDesiredLength", "30");
            Click("cmdSetFormSize");
            Assert.Equal("Parameter 1 out of range", Text("txtAsciiStatus"));
            Assert.Equal("8.5", Text("txtActualWidth"));
            Assert.Equal("11", Text("txtActualLength"));
            Set("txtDesiredWidth", "");
            Click("cmdSetFormSize");
            Assert.Equal("Parameter 2 out of range", Text("txtAsciiStatus"));
            Assert.Equal("8", Text("txtActualWidth"));

            Tuple<string, int> pdf = Printed(() => Click("cmdSetFormSizePrint"));
            Assert.Contains("Test Set Form Size", pdf.Item1);
            Assert.Equal(1, pdf.Item2);
        }

        [Fact]
        public void OrientationIsSetAndPrinted()
        {
            Check("bOrientPortrait");
            Click("cmdSetOrientMode");
            Assert.Equal("Set Orientation Passed", Text("txtAsciiStatus"));
            Check("bOrientLandscape");
            Click("cmdSetOrientMode");
            Assert.Equal("Set Orientation Passed", Text("txtAsciiStatus"));
            Assert.Contains("Landscape Mode", Printed(() => Click("cmdOrientPrint")).Item1);
        }

        [Fact]
        public void CutPacketingSetsTheBinAndPrintsThreePages()
        {
            Check("bEvery2nd");
            Tuple<string, int> pdf = Printed(() => Click("cmdCutPacketTest"));
            Assert.Equal("Set bin by name passed", Text("txtAsciiStatus"));
            Assert.Contains("Cut Packeting Test", pdf.Item1);
            Assert.Equal(3, pdf.Item2);
        }

        [Fact]
        public void RFIDStockReadWriteAndCustomRequests()
        {
            Click("cmdReadRFIDStock");
            Assert.Equal("1b 52 46 73 30 30 31 2c 35 ", Text("txtRawStatus"));
            Assert.Equal("RFID STOCK LOADED", Text("txtReady"));
            Click("cmdRFIDReadTag");
            // The digits 011 give the payload length: TICKET-0001 has 11 characters.
            Assert.Equal("\x1bRFr011,TICKET-0001", Text("txtAsciiStatus"));
            Click("cmdRFIDWriteTag");
            Assert.Equal("RFID SUCCESS", Text("txtReady"));
            Click("cmdRFIDReadTag");
            Assert.Equal("\x1bRFr011,01234567891", Text("txtAsciiStatus"));
            Set("txtRFIDCustomRequest", "RFQ000");
            Click("cmdRFIDCustomRequest");
            Assert.Equal("RFID INVALID COMMAND", Text("txtReady"));
            // A reply too short to hold a length and a comma is left undecoded.
            typeof(CSGetStatusOnlyForm).GetMethod("DisplayRFIDStatus", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(form, new object[] { new byte[1024], 0 });
            Assert.Equal("", Text("txtReady"));

            Set("txtRFIDCustomRequest", "");
            Click("cmdRFIDCustomRequest");
            Assert.Equal("No command to send", Text("txtRawStatus"));
            Set("txtRFIDReadTag", "");
            Click("cmdRFIDReadTag");
            Assert.Equal("No read command to send", Text("txtRawStatus"));
            Set("txtRFIDWriteTag", "");
            Click("cmdRFIDWriteTag");
            Assert.Equal("No write data to send", Text("txtRawStatus"));
        }

        [Fact]
        public void RFIDWriteFailsWithoutStock()
        {
            Set("txtNewPrinter", "KioskPrinter");
            Click("cmsSetNewPrinter");
            Click("cmdReadRFIDStock");
            Assert.Equal("RFID NO STOCK", Text("txtReady"));
            Click("cmdRFIDWriteTag");
            Assert.Equal("RFID FAILURE", Text("txtReady"));
        }

        [Fact]
        public void StatusWithNoStandInPrinterShowsPipeOpenFailed()
        {
            // Removing the selected printer's file from this test's copy makes both full status
            // and yes/no checks fail.
            File.Delete(Path.Combine(printers, "TicketPrinter.printer"));
            Assert.Equal("Pipe Open Failed", MessageFrom("cmdGetStatus"));
            Assert.Equal("Pipe Open Failed", MessageFrom("cmdGetHeadLeverStatus"));
        }
    }
}
