// Stand-in for the printer and its language monitor behind the maker's library: one key=value
// file per printer (NAME.printer) and one for the monitor (LanguageMonitor.monitor), in the folder
// that PADLL_PRINTER_DIR names, else the printers folder beside this library.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace namespace_PADLL_DOT_NET
{
    internal class StandIn
    {
        readonly string path;
        readonly List<string> lines;

        StandIn(string path)
        {
            this.path = path;
            lines = File.ReadAllLines(path).ToList();
        }

        static string Folder
        {
            get
            {
                return Environment.GetEnvironmentVariable("PADLL_PRINTER_DIR")
                    ?? Path.Combine(Path.GetDirectoryName(typeof(StandIn).Assembly.Location), "printers");
            }
        }

        static StandIn Open(string fileName)
        {
            string file = Path.Combine(Folder, fileName);
            return File.Exists(file) ? new StandIn(file) : null;
        }

        /// <summary>The printer's file, or null when no stand-in serves that printer.</summary>
        public static StandIn Printer(string name)
        {
            return string.IsNullOrEmpty(name) ? null : Open(name + ".printer");
        }

        public static StandIn Monitor()
        {
            return Open("LanguageMonitor.monitor");
        }

        int Find(string key)
        {
            return lines.FindIndex(l => l.StartsWith(key + "=", StringComparison.Ordinal));
        }

        public bool Has(string key)
        {
            return Find(key) >= 0;
        }

        /// <summary>A value, "" when unset; setting one writes the file back.</summary>
        public string this[string key]
        {
            get
            {
                int i = Find(key);
                return i < 0 ? "" : lines[i].Substring(key.Length + 1);
            }
            set
            {
                int i = Find(key);
                if (i < 0)
                    lines.Add(key + "=" + value);
                else
                    lines[i] = key + "=" + value;
                File.WriteAllLines(path, lines);
            }
        }
    }
}
