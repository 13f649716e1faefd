// Stand-in for the printer maker's library (namespace_PADLL_DOT_NET): the return codes this
// stand-in gives, as PA_ERR_* in VBMisc.vb, and their text.
namespace namespace_PADLL_DOT_NET
{
    public static class paFunctions
    {
        internal const int PA_ERR = 0xC000;
        internal const int PA_ERR_BAD_PRINTER_NAME = PA_ERR + 1;
        internal const int PA_ERR_PARAM1 = PA_ERR + 6;
        internal const int PA_ERR_PARAM2 = PA_ERR + 7;
        internal const int PA_ERR_NO_PRINTERS = PA_ERR + 12;
        internal const int PA_ERR_BUFFER_TOO_SMALL = PA_ERR + 19;
        internal const int PA_ERR_UNKNOWN_PRINTER = PA_ERR + 21;
        internal const int PA_ERR_BIN_NOT_FOUND = PA_ERR + 24;
        internal const int PA_ERR_PIPE_OPEN_FAILED = PA_ERR + 26;
        internal const int PA_ERR_UNKNOWN_KEY = PA_ERR + 41;

        public static string FormatReturnCode(int code)
        {
            switch (code)
            {
                case 0:
                    return "Success";
                case PA_ERR_BAD_PRINTER_NAME:
                    return "Bad printer name";
                case PA_ERR_PARAM1:
                    return "Parameter 1 out of range";
                case PA_ERR_PARAM2:
                    return "Parameter 2 out of range";
                case PA_ERR_NO_PRINTERS:
                    return "No printers";
                case PA_ERR_BUFFER_TOO_SMALL:
                    return "Buffer too small";
                case PA_ERR_UNKNOWN_PRINTER:
                    return "Unknown printer";
                case PA_ERR_BIN_NOT_FOUND:
                    return "Bin not found";
                case PA_ERR_PIPE_OPEN_FAILED:
                    return "Pipe open failed";
                case PA_ERR_UNKNOWN_KEY:
                    return "Unknown key";
                default:
                    return string.Format("Unknown return code 0x{0:X}", code);
            }
        }
    }
}
