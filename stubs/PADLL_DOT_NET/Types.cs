// Stand-in for the structures of the printer maker's .NET library (namespace_PADLL_DOT_NET) that
// the two forms fill and read: only the fields they use.
namespace namespace_PADLL_DOT_NET
{
    /// <summary>A yes/no answer from the language monitor.</summary>
    public class SimpleStatusBool
    {
        public bool MarshalledSimpleStatus;
    }

    /// <summary>A status record split into its fields.</summary>
    public class ParseStatus
    {
        public string ver;
        public string type;
        public string chStatBits;
        public string chTemperature;
        public string chDocCount;
        public string chError;
        public string chFormLength;
        public long lStatBits;
    }

    /// <summary>The progress of a flash update.</summary>
    public class flashProgress
    {
        public int state;
        public int max;
        public int current;
        public string PassFail;
        public string note;
    }
}
