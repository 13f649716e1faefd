// Stand-in for the printer maker's library (namespace_PADLL_DOT_NET): the calls the two forms
// make. Printers and their ports and drivers come from CUPS; what a printer reports and keeps
// comes from its stand-in file (StandIn.cs).
using System;
using System.Diagnostics;
using System.Drawing.Printing;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using static namespace_PADLL_DOT_NET.paFunctions;

namespace namespace_PADLL_DOT_NET
{
    public static class paUtils
    {
        // Status bits: head lever open, out of paper, low paper, manually deselected, jammed,
        // ticket not taken, printing. Bit 0x8000 is "ready" in an A record, "not ready" in others.
        const int LeverOpen = 0x0001, OutOfPaper = 0x0002, LowPaper = 0x0004, Deselected = 0x0008,
            Jammed = 0x0010, TicketNotTaken = 0x0020, Printing = 0x0040, ReadyBit = 0x8000;
        const int NotReady = LeverOpen | OutOfPaper | Deselected | Jammed;

        static string currentPrinter;

        static string CurrentPrinter
        {
            get { return currentPrinter ?? new PrinterSettings().PrinterName; }
        }

        static int Put(string text, byte[] buffer, int size, int[] count)
        {
            byte[] bytes = Encoding.ASCII.GetBytes(text);
            if (bytes.Length > Math.Min(size, buffer.Length))
                return PA_ERR_BUFFER_TOO_SMALL;
            bytes.CopyTo(buffer, 0);
            count[0] = bytes.Length;
            return 0;
        }

        static int Put(string text, StringBuilder buffer, int size, int[] count)
        {
            if (text.Length >= size)
                return PA_ERR_BUFFER_TOO_SMALL;
            buffer.Clear().Append(text);
            count[0] = text.Length;
            return 0;
        }

        static string UpToNul(string text)
        {
            int nul = text.IndexOf('\0');
            return nul < 0 ? text : text.Substring(0, nul);
        }

        // ---- Spooler (CUPS) ----

        public static int paNewGetDefaultPrinter(StringBuilder name, int[] count)
        {
            string printer = new PrinterSettings().PrinterName;
            if (string.IsNullOrEmpty(printer))
                return PA_ERR_NO_PRINTERS;
            return Put(printer, name, count[0], count);
        }

        /// <summary>One option of a CUPS queue as `lpoptions -p NAME` prints it, or null.</summary>
        static string QueueOption(string printer, string option)
        {
            var info = new ProcessStartInfo("lpoptions", "-p \"" + printer + "\"")
            {
                UseShellExecute = false,
                RedirectStandardOutput = true,
                RedirectStandardError = true
            };
            string output;
            using (Process lpoptions = Process.Start(info))
            {
                output = lpoptions.StandardOutput.ReadToEnd();
                lpoptions.WaitForExit();
            }
            Match m = Regex.Match(output, "(?:^|\\s)" + option + "=(?:'([^']*)'|(\\S*))");
            return m.Success ? m.Groups[1].Value + m.Groups[2].Value : null;
        }

        static int PutOption(string printer, string option, StringBuilder buffer)
        {
            string value = QueueOption(printer, option);
            if (value == null)
                return PA_ERR_BAD_PRINTER_NAME;
            buffer.Clear().Append(value);
            return 0;
        }

        public static int paNewGetPrinterPort(string printer, StringBuilder port)
        {
            return PutOption(printer, "device-uri", port);
        }

        public static int paNewGetPrinterDriver(string printer, StringBuilder driver)
        {
            return PutOption(printer, "printer-make-and-model", driver);
        }

        public static bool paSetNewPrinter(string printer)
        {
            if (!PrinterSettings.InstalledPrinters.Cast<string>().Contains(printer))
                return false;
            currentPrinter = printer;
            return true;
        }

        public static bool paLMPtrIsPipe(string printer)
        {
            return StandIn.Printer(printer) != null;
        }

        // ---- Status ----

        static int Bits(StandIn printer)
        {
            return int.Parse(printer["bits"], NumberStyles.HexNumber);
        }

        /// <summary>The printer's reply to a status request: type,version,bits,temperature,count,error,formlength.</summary>
        static string StatusRecord(StandIn printer, int type)
        {
            int bits = Bits(printer);
            bool ready = (bits & NotReady) == 0;
            if ((type == 0) == ready)
                bits |= ReadyBit;
            bool all = type == 6;
            return string.Join(",",
                "ABCDEFG"[type].ToString(),
                printer["firmware"],
                type <= 2 || all ? bits.ToString("X4") : "",
                type == 2 || type == 4 || all ? printer["temperature"] : "",
                type == 2 || type == 3 || all ? printer["count"] : "",
                type == 1 || type == 2 || all ? printer["error"] : "",
                type == 5 || all ? printer["length"] : "");
        }

        public static int paLMGetStatus(int type, byte[] buffer, int size, int[] count)
        {
            return paLMPtrGetStatus(CurrentPrinter, type, buffer, size, count);
        }

        public static int paLMPtrGetStatus(string name, int type, byte[] buffer, int size, int[] count)
        {
            StandIn printer = StandIn.Printer(name);
            if (printer == null)
                return PA_ERR_PIPE_OPEN_FAILED;
            if (type < 0 || type > 6)
                return PA_ERR_PARAM1;
            return Put(StatusRecord(printer, type), buffer, size, count);
        }

        public static int paParseStatus(byte[] data, int length, ref ParseStatus status)
        {
            string[] fields = UpToNul(Encoding.ASCII.GetString(data, 0, Math.Min(length, data.Length))).Split(',');
            long bits = 0;
            if (fields.Length != 7 || fields[2] != ""
                && !long.TryParse(fields[2], NumberStyles.HexNumber, CultureInfo.InvariantCulture, out bits))
                return PA_ERR_PARAM1;
            status.type = fields[0];
            status.ver = fields[1];
            status.chStatBits = fields[2];
            status.chTemperature = fields[3];
            status.chDocCount = fields[4];
            status.chError = fields[5];
            status.chFormLength = fields[6];
            status.lStatBits = bits;
            return 0;
        }

        static int Flag(SimpleStatusBool status, Func<int, bool> test)
        {
            StandIn printer = StandIn.Printer(CurrentPrinter);
            if (printer == null)
                return PA_ERR_PIPE_OPEN_FAILED;
            status.MarshalledSimpleStatus = test(Bits(printer));
            return 0;
        }

        public static int paLMGetHeadLeverOpenStatus(SimpleStatusBool status)
        {
            return Flag(status, bits => (bits & LeverOpen) != 0);
        }

        public static int paLMGetOutOfPaperStatus(SimpleStatusBool status)
        {
            return Flag(status, bits => (bits & OutOfPaper) != 0);
        }

        public static int paLMGetLowPaperStatus(SimpleStatusBool status)
        {
            return Flag(status, bits => (bits & LowPaper) != 0);
        }

        public static int paLMGetManDeselectStatus(SimpleStatusBool status)
        {
            return Flag(status, bits => (bits & Deselected) != 0);
        }

        public static int paLMGetJamStatus(SimpleStatusBool status)
        {
            return Flag(status, bits => (bits & Jammed) != 0);
        }

        public static int paLMGetTicketNotTakenStatus(SimpleStatusBool status)
        {
            return Flag(status, bits => (bits & TicketNotTaken) != 0);
        }

        public static int paLMGetPrinterOKStatus(SimpleStatusBool status)
        {
            return Flag(status, bits => (bits & NotReady) == 0);
        }

        public static int paLMGetPrintInProgress(SimpleStatusBool status)
        {
            return Flag(status, bits => (bits & Printing) != 0);
        }

        public static int paLMGetAddStatus(string request, byte[] buffer, int size, int[] count)
        {
            StandIn printer = StandIn.Printer(CurrentPrinter);
            if (printer == null)
                return PA_ERR_PIPE_OPEN_FAILED;
            if (request != "\x1bIA\x05")
                return PA_ERR_PARAM1;
            return Put("V," + printer["firmware"] + ",,,,,", buffer, size, count);
        }

        // ---- RFID ----

        public static int paLMRFIDPrinter(byte[] command, int length, byte[] buffer, int size, int[] count, int timeout)
        {
            StandIn printer = StandIn.Printer(CurrentPrinter);
            if (printer == null)
                return PA_ERR_PIPE_OPEN_FAILED;
            string reply = RFIDReply(printer, Encoding.ASCII.GetString(command, 0, length));
            return Put(reply, buffer, size, count);
        }

        /// <summary>ESC R F, the command letter in lower case, a three-digit payload length, a comma, the payload.</summary>
        static string RFIDReply(StandIn printer, string command)
        {
            Match m = Regex.Match(command, "^\x1bRF([SRW])(\\d{3})(?:,(.*))?$", RegexOptions.Singleline);
            string op = m.Groups[1].Value;
            string payload = null;
            if (m.Success && m.Groups[2].Value == "000" && !m.Groups[3].Success)
                payload = op == "S" ? printer["rfidstock"] : printer["rfidlast" + op];
            else if (m.Success && op != "S")
                payload = TagAccess(printer, op, int.Parse(m.Groups[2].Value), m.Groups[3].Value);
            if (payload == null)
                return "\x1bRFx001,6";
            return "\x1bRF" + op.ToLowerInvariant() + payload.Length.ToString("000") + "," + payload;
        }

        /// <summary>Reads (bank,start,count) or writes (bank,start,count,data) tag data; null for a malformed request.</summary>
        static string TagAccess(StandIn printer, string op, int declared, string text)
        {
            bool write = op == "W";
            string[] args = text.Split(new[] { ',' }, write ? 4 : 3);
            int start, length;
            if (args.Length != (write ? 4 : 3) || !int.TryParse(args[1], out start) || !int.TryParse(args[2], out length)
                || start < 0 || length < 0)
                return null;
            string key = "tag." + args[0];
            string data = printer[key];
            string payload;
            if (printer["rfidstock"] != "5" || declared != text.Length || write && args[3].Length != length)
                payload = "2";
            else if (write)
            {
                data = data.PadRight(start + length);
                printer[key] = data.Substring(0, start) + args[3] + data.Substring(start + length);
                payload = "0";
            }
            else
                payload = start < data.Length ? data.Substring(start, Math.Min(length, data.Length - start)) : "";
            printer["rfidlast" + op] = payload == "2" ? "2" : "0";
            return payload;
        }

        // ---- Versions and progress ----

        public static int paGetDLLVersion(byte[] version, int size, int[] count)
        {
            return Put(typeof(paUtils).Assembly.GetName().Version.ToString(), version, size, count);
        }

        public static int paLMGetLMVersion(byte[] version, int size, int[] count)
        {
            StandIn monitor = StandIn.Monitor();
            if (monitor == null)
                return PA_ERR_PIPE_OPEN_FAILED;
            return Put(monitor["version"], version, size, count);
        }

        public static int paLMGetDriverVersion(string name, StringBuilder version, int size, int[] count)
        {
            StandIn printer = StandIn.Printer(name);
            if (printer == null)
                return PA_ERR_UNKNOWN_PRINTER;
            return Put(printer["driverversion"], version, size, count);
        }

        public static int paLMGetProgress(string request, byte[] progress, int size, int[] count)
        {
            StandIn printer = StandIn.Printer(CurrentPrinter);
            if (printer == null)
                return PA_ERR_PIPE_OPEN_FAILED;
            return Put(printer["progress"], progress, size, count);
        }

        /// <summary>Parses state,max,current,passfail,note, up to the first NUL.</summary>
        public static int paLMParseFlashProgress(string text, ref flashProgress progress)
        {
            string[] fields = UpToNul(text).Split(',');
            int state, max, current;
            if (fields.Length != 5 || !int.TryParse(fields[0], out state) || !int.TryParse(fields[1], out max)
                || !int.TryParse(fields[2], out current))
                return PA_ERR_PARAM1;
            progress.state = state;
            progress.max = max;
            progress.current = current;
            progress.PassFail = fields[3];
            progress.note = fields[4];
            return 0;
        }

        // ---- Settings ----

        static bool SetTimeout(string key, int milliseconds)
        {
            StandIn monitor = StandIn.Monitor();
            if (milliseconds <= 0 || monitor == null)
                return false;
            monitor[key] = milliseconds.ToString();
            return true;
        }

        public static bool paLMSetPipeTimeOut(int milliseconds)
        {
            return SetTimeout("pipetimeout", milliseconds);
        }

        public static bool paLMSetStatusTimeOut(int milliseconds)
        {
            return SetTimeout("statustimeout", milliseconds);
        }

        public static int paLMSetRegistryKey(string key, int value, StringBuilder message, int size, int[] count)
        {
            StandIn monitor = StandIn.Monitor();
            if (monitor == null)
                return PA_ERR_PIPE_OPEN_FAILED;
            if (!monitor.Has("key." + key))
            {
                Put(key + " is not a known key", message, size, count);
                return PA_ERR_UNKNOWN_KEY;
            }
            monitor["key." + key] = value.ToString();
            return Put(key + " = " + value, message, size, count);
        }

        public static int paSetPrinterKeyByName(string key, int value)
        {
            StandIn printer = StandIn.Printer(CurrentPrinter);
            if (printer == null)
                return PA_ERR_UNKNOWN_PRINTER;
            if (!printer.Has("key." + key))
                return PA_ERR_UNKNOWN_KEY;
            printer["key." + key] = value.ToString();
            return 0;
        }

        static float Limit(StandIn printer, string name)
        {
            return float.Parse(printer[name], CultureInfo.InvariantCulture);
        }

        /// <summary>Sets the sheet size in inches; a size outside the printer's limits is clamped and written back.</summary>
        public static int paSetSheetSize(float[] width, float[] length)
        {
            StandIn printer = StandIn.Printer(CurrentPrinter);
            if (printer == null)
                return PA_ERR_UNKNOWN_PRINTER;
            float w = Math.Max(Limit(printer, "minwidth"), Math.Min(Limit(printer, "maxwidth"), width[0]));
            float l = Math.Max(Limit(printer, "minlength"), Math.Min(Limit(printer, "maxlength"), length[0]));
            int result = w != width[0] ? PA_ERR_PARAM1 : l != length[0] ? PA_ERR_PARAM2 : 0;
            width[0] = w;
            length[0] = l;
            printer["width"] = w.ToString(CultureInfo.InvariantCulture);
            printer["length"] = l.ToString(CultureInfo.InvariantCulture);
            return result;
        }

        public static int paSetOrientation(int orientation)
        {
            StandIn printer = StandIn.Printer(CurrentPrinter);
            if (printer == null)
                return PA_ERR_UNKNOWN_PRINTER;
            if (orientation != 1 && orientation != 2)
                return PA_ERR_PARAM1;
            printer["orientation"] = orientation.ToString();
            return 0;
        }

        public static int paSetBinByBinName(string bin)
        {
            StandIn printer = StandIn.Printer(CurrentPrinter);
            if (printer == null)
                return PA_ERR_UNKNOWN_PRINTER;
            if (!printer["bins"].Split('|').Contains(bin))
                return PA_ERR_BIN_NOT_FOUND;
            printer["bin"] = bin;
            return 0;
        }
    }
}
