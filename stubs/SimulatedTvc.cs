// Stand-in for the oscilloscope and its VISA control (TekVISA's Tvc ActiveX): a simulated
// instrument that answers the commands the program sends, from its own state. Tvc's CoClass
// names this class, so `New Tvc` creates it. It is compiled into TVCLib.
namespace TVCLib
{
    using System;
    using System.Collections.Generic;
    using System.Globalization;
    using System.Linq;
    using System.Runtime.InteropServices;
    using System.Text;

    public class SimulatedTvc : Tvc
    {
        const int RecordLength = 2500;
        const int TriggerPoint = 1250;
        const double TimePerDiv = 1e-3;
        const int LevelsPerDiv = 25;
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        // Replies carry the instrument's bytes as text through the ANSI code page, as the VISA
        // control gives them.
        static readonly Encoding Ansi = Encoding.GetEncoding(1252);

        readonly Dictionary<string, double> scale = new Dictionary<string, double> { { "ch1", 0.5 }, { "ch2", 0.2 }, { "ch3", 0.5 }, { "ch4", 0.1 } };
        readonly Dictionary<string, double> position = new Dictionary<string, double>();
        readonly Dictionary<string, bool> selected = new Dictionary<string, bool> { { "ch1", true }, { "ch2", true } };
        readonly Random noise = new Random();
        readonly Dictionary<string, double[]> acquired = new Dictionary<string, double[]>();
        string pending = "";
        string source = "ch1", measureSource = "ch1", measureType = "FREQ", encoding = "ASC";
        int start = 1, stop = RecordLength, acquisition;
        bool running = true;

        public SimulatedTvc()
        {
            Descriptor = "GPIB0::1::INSTR";
        }

        public event _DTvcEvents_ServiceRequestEventHandler ServiceRequest;

        // Plain stored properties of the control.
        public object FindList { get; set; }
        public int SearchCriterion { get; set; }
        public string Descriptor { get; set; }
        public int ComponentVersion { get; set; }
        public int SpecVersion { get; set; }
        public int LockState { get; set; }
        public short SoftwareManufacturerID { get; set; }
        public int Timeout { get; set; }
        public short HardwareInterfaceNumber { get; set; }
        public string HardwareInterfaceName { get; set; }
        public short HardwareInterfaceType { get; set; }
        public string ResourceName { get; set; }
        public string SessionType { get; set; }
        public int MaximumQueueLength { get; set; }
        public int BytesAvailable { get; set; }
        public int BaudRate { get; set; }
        public short DataBits { get; set; }
        public VI_STATE ClearToSendState { get; set; }
        public VI_STATE DataCarrierDetectState { get; set; }
        public VI_STATE DataSetReadyState { get; set; }
        public VI_STATE DataTerminalReadyState { get; set; }
        public ASRL_END EndIn { get; set; }
        public ASRL_END EndOut { get; set; }
        public ASRL_FLOW FlowControl { get; set; }
        public ASRL_PARITY Parity { get; set; }
        public VI_STATE RingIndicatorState { get; set; }
        public VI_STATE RequestToSendState { get; set; }
        public ASRL_STOP_BIT StopBits { get; set; }
        public short PrimaryAddress { get; set; }
        public VI_STATE RENState { get; set; }
        public bool RepeatedAddressingEnabled { get; set; }
        public short SecondaryAddress { get; set; }
        public bool UnaddressingEnabled { get; set; }
        public string Address { get; set; }
        public string Hostname { get; set; }
        public string DeviceName { get; set; }
        public string ReplacementCharacter { get; set; }
        public string XONCharacter { get; set; }
        public string XOFFCharacter { get; set; }
        public bool SendEndEnabled { get; set; }
        public string TerminationCharacter { get; set; }
        public bool TerminationCharacterEnabled { get; set; }
        public string InstrumentManufacturer { get; set; }
        public string InstrumentModel { get; set; }
        public int Status { get; set; }
        public bool YModelEnabled { get; set; }
        public double YOffset { get; set; }
        public double YMult { get; set; }
        public double YZero { get; set; }
        public bool EnableExceptions { get; set; }
        public bool FileAppendEnabled { get; set; }
        public string InstrumentSettings { get; set; }

        readonly Dictionary<ATTRIBUTE_TYPE, object> attributes = new Dictionary<ATTRIBUTE_TYPE, object>();
        public object get_Attribute(ATTRIBUTE_TYPE type) { object v; return attributes.TryGetValue(type, out v) ? v : null; }
        public void set_Attribute(ATTRIBUTE_TYPE type, object param0) { attributes[type] = param0; }

        /// <summary>
        /// Every I/O call goes through here: a descriptor that names no instrument resource leaves
        /// the session unopened, as VISA does.
        /// </summary>
        void Session()
        {
            if (Descriptor == null || !Descriptor.EndsWith("::INSTR", StringComparison.OrdinalIgnoreCase))
                throw new COMException("VISA: resource '" + Descriptor + "' not found; the session is not open.", unchecked((int)0xBFFF0011));
        }

        public void Lock() { Session(); LockState = 1; }
        public void Unlock() { Session(); LockState = 0; }
        public void DeviceClear() { Session(); pending = ""; }
        public string ReadString() { Session(); string r = pending; pending = ""; return r; }
        public string Query(string cmd) { WriteString(cmd); return ReadString(); }
        public string ReadPartialString(int length) { Session(); string r = pending.Substring(0, Math.Min(length, pending.Length)); pending = pending.Substring(r.Length); return r; }
        public object ReadByteArray(int maxElements) { return Ansi.GetBytes(ReadPartialString(maxElements)); }
        public void WriteByteArray(object Buffer) { WriteString(Ansi.GetString((byte[])Buffer)); }
        public string StatusDescriptor(int Status) { return Status == 0 ? "VI_SUCCESS" : "VISA error " + Status.ToString("X8"); }
        public void AboutBox() { }

        // The control's waveform, block, list and file transfers are not simulated: the program
        // reads the scope through WriteString and ReadString alone.
        public void GetWaveform(CHANNEL chan, ref object wfm, ref double xincr, ref int trigPos, ref string vUnits, ref string hUnits) { throw new NotSupportedException("GetWaveform is not simulated."); }
        public object ReadIEEEBlock(IEEEBinaryType DataType, ByteOrderingType ByteOrder, int maxElements) { throw new NotSupportedException("ReadIEEEBlock is not simulated."); }
        public object ReadList(IEEEASCIIType DataType, string ListSeperator) { throw new NotSupportedException("ReadList is not simulated."); }
        public void GetWaveform8K(CHANNEL_8K chan, TIMEBASE_8K timebase, ref object wfm, ref double xincr, ref double xoffset, ref string vUnits, ref string hUnits) { throw new NotSupportedException("GetWaveform8K is not simulated."); }
        public void ReadToFile(string filename, int count, ref int retCnt) { throw new NotSupportedException("ReadToFile is not simulated."); }
        public void WriteFromFile(string filename, int count, ref int retCnt) { throw new NotSupportedException("WriteFromFile is not simulated."); }
        public void HardcopyToClipboard() { throw new NotSupportedException("HardcopyToClipboard is not simulated."); }

        static readonly string[][] Keywords =
        {
            new[] { "dat", "data" }, new[] { "sou", "source" }, new[] { "star", "start" }, new[] { "sto", "stop" },
            new[] { "wfmp", "wfmpre" }, new[] { "enc", "encdg" }, new[] { "cur", "curve" }, new[] { "sel", "select" },
            new[] { "sca", "scale" }, new[] { "pos", "position" }, new[] { "acq", "acquire" }, new[] { "stat", "state" },
            new[] { "trig", "trigger" }, new[] { "measu", "measurement" }, new[] { "imm", "immed" }, new[] { "typ", "type" },
            new[] { "val", "value" },
        };

        /// <summary>
        /// Header words may be given short or long, in any case ("DAT", "DATa", "data").
        /// </summary>
        static string Canonical(string word)
        {
            foreach (string[] k in Keywords)
                if (word.Length >= k[0].Length && k[1].StartsWith(word)) return k[1];
            return word;
        }

        public void WriteString(string cmd)
        {
            Session();
            string text = cmd.Trim();
            int space = text.IndexOf(' ');
            string arg = space < 0 ? "" : text.Substring(space + 1).Trim();
            string head = (space < 0 ? text : text.Substring(0, space)).ToLowerInvariant();
            bool query = head.EndsWith("?");
            string[] parts = head.TrimEnd('?').Split(':').Select(Canonical).ToArray();
            string path = string.Join(":", parts);
            string reply = null;

            if (path == "*idn") reply = "SIMULATED,SIM-SCOPE 4CH,SN0001,CF:91.1CT FV:v1.0";
            else if (path == "data:source") { if (query) reply = source.ToUpperInvariant(); else source = arg.ToLowerInvariant(); }
            else if (path == "data:start" && !query) { start = Clip(ParseInt(arg), 1, RecordLength); }
            else if (path == "data:stop" && !query) { stop = Clip(ParseInt(arg), 1, RecordLength); }
            else if (path == "wfmpre:encdg") { if (query) reply = encoding; else encoding = arg.ToUpperInvariant().StartsWith("BIN") ? "BIN" : "ASC"; }
            else if (path == "wfmpre" && query) reply = Preamble(source);
            else if (parts[0] == "wfmpre" && parts.Length == 2 && query) reply = Field(source, parts[1]);
            else if (parts[0] == "wfmpre" && parts.Length == 3 && query) reply = Field(parts[1], parts[2]);
            else if (path == "curve" && query) reply = Curve(source);
            else if (parts[0] == "select" && parts.Length == 2) { if (query) reply = Selected(parts[1]) ? "1" : "0"; else selected[parts[1]] = arg.ToUpperInvariant() == "ON" || arg == "1"; }
            else if (parts.Length == 2 && parts[1] == "scale") { if (query) reply = Num(Scale(parts[0])); else scale[parts[0]] = ParseDouble(arg); }
            else if (parts.Length == 2 && parts[1] == "position") { if (query) reply = Num(Position(parts[0])); else position[parts[0]] = ParseDouble(arg); }
            else if (path == "acquire:state" && !query) { running = arg.ToUpperInvariant() == "RUN" || arg == "1"; }
            else if (path == "trigger" && !query) NewAcquisition();
            else if (path == "measurement:immed:source") { if (query) reply = measureSource.ToUpperInvariant(); else measureSource = arg.ToLowerInvariant(); }
            else if (path == "measurement:immed:type" && !query) measureType = arg.ToUpperInvariant();
            else if (path == "measurement:immed:value" && query) reply = Num(Measure(Samples(measureSource), measureType));
            // A command the simulated scope does not know is ignored, and a query of one gets no
            // reply, as a real instrument leaves it unanswered.
            pending = reply ?? "";
        }

        static int Clip(int v, int lo, int hi) { return Math.Max(lo, Math.Min(hi, v)); }
        static int ParseInt(string s) { return (int)Math.Round(ParseDouble(s)); }
        static double ParseDouble(string s) { return double.Parse(s, NumberStyles.Float, Inv); }
        static string Num(double v) { return v.ToString("0.0###E+0", Inv); }

        bool Selected(string ch) { bool on; return selected.TryGetValue(ch, out on) && on; }
        double Scale(string ch) { double v; return scale.TryGetValue(ch, out v) ? v : 0.5; }
        double Position(string ch) { double v; return position.TryGetValue(ch, out v) ? v : 0; }
        int Points { get { return Math.Max(1, stop - start + 1); } }
        double XIncr { get { return 10 * TimePerDiv / RecordLength; } }
        double YMultOf(string ch) { return Scale(ch) / LevelsPerDiv; }
        double YOffOf(string ch) { return 128 + LevelsPerDiv * Position(ch); }

        /// <summary>
        /// Waveform preamble fields; ymult and yoff follow the channel's scale and position, and
        /// the x values put the trigger at the record's middle (pt_off points, xzero seconds).
        /// </summary>
        string Field(string ch, string name)
        {
            switch (name)
            {
                case "byt_nr": return "1";
                case "bit_nr": return "8";
                case "encdg": return encoding;
                case "bn_fmt": return "RP";
                case "byt_or": return "MSB";
                case "nr_pt": return Points.ToString(Inv);
                case "wfid": return "\"" + ch.ToUpperInvariant() + ", DC coupling, " + Num(Scale(ch)) + " V/div, " + Num(TimePerDiv) + " s/div, " + Points + " points, Sample mode\"";
                case "pt_fmt": return "Y";
                case "xincr": return Num(XIncr);
                case "pt_off": return (TriggerPoint - (start - 1)).ToString(Inv);
                case "xzero": return Num((start - 1 - TriggerPoint) * XIncr);
                case "xunit": return "\"s\"";
                case "ymult": return Num(YMultOf(ch));
                case "yzero": return Num(0);
                case "yoff": return Num(YOffOf(ch));
                case "yunit": return "\"Volts\"";
            }
            return "";
        }

        string Preamble(string ch)
        {
            string[] names = { "byt_nr", "bit_nr", "encdg", "bn_fmt", "byt_or", "nr_pt", "wfid", "pt_fmt", "xincr", "pt_off", "xzero", "xunit", "ymult", "yzero", "yoff", "yunit" };
            return string.Join(";", names.Select(n => Field(ch, n)));
        }

        /// <summary>
        /// "#4", the four-digit byte count, then one character per 8-bit sample of the transfer
        /// range: raw = volts / ymult + yoff, clipped to 0..255. The block is binary whatever
        /// encoding was set; the program sets binary when it initializes the scope.
        /// </summary>
        string Curve(string ch)
        {
            double[] v = Samples(ch);
            var raw = new byte[Math.Max(0, stop - start + 1)];
            for (int i = 0; i < raw.Length; i++)
                raw[i] = (byte)Clip((int)Math.Round(v[start - 1 + i] / YMultOf(ch) + YOffOf(ch)), 0, 255);
            return "#4" + Points.ToString("0000", Inv) + Ansi.GetString(raw);
        }

        void NewAcquisition()
        {
            acquisition++;
            acquired.Clear();
        }

        /// <summary>
        /// The record of a source, in volts, for the current acquisition. A running scope starts a
        /// new acquisition for every read; a stopped one gives the same record back.
        /// </summary>
        double[] Samples(string ch)
        {
            if (running) NewAcquisition();
            double[] v;
            if (acquired.TryGetValue(ch, out v)) return v;
            v = new double[RecordLength];
            for (int i = 0; i < RecordLength; i++)
                v[i] = Signal(ch, (i - TriggerPoint) * XIncr) + (ch.StartsWith("ref") ? 0 : 0.01 * (noise.NextDouble() - 0.5));
            acquired[ch] = v;
            return v;
        }

        /// <summary>
        /// Each channel's own signal: ch1 a 1 kHz sine of 1 V, ch2 a 500 Hz square wave of 0.5 V
        /// with 50 us edges, ch3 a 2 kHz triangle around 0.2 V, ch4 a 250 Hz sine of 0.3 V; the
        /// references hold ch1's trace and math is ch1 + ch2.
        /// </summary>
        static double Signal(string ch, double t)
        {
            switch (ch)
            {
                case "ch1": return Math.Sin(2 * Math.PI * 1000 * t);
                case "ch2":
                    double p = ((t * 500) % 1 + 1) % 1, edge = 50e-6 * 500;
                    if (p < edge) return -0.5 + p / edge;
                    if (p < 0.5) return 0.5;
                    if (p < 0.5 + edge) return 0.5 - (p - 0.5) / edge;
                    return -0.5;
                case "ch3":
                    double q = ((t * 2000) % 1 + 1) % 1;
                    return 0.2 + 0.8 * (q < 0.5 ? 4 * q - 1 : 3 - 4 * q);
                case "ch4": return 0.3 * Math.Sin(2 * Math.PI * 250 * t);
            }
            if (ch.StartsWith("math")) return Signal("ch1", t) + Signal("ch2", t);
            return Signal("ch1", t);
        }

        /// <summary>
        /// An immediate measurement of a record, computed from its samples: crossings of the mid
        /// level (with hysteresis against the noise) give the cycles, and the 10% and 90% levels
        /// the edges.
        /// </summary>
        double Measure(double[] v, string type)
        {
            double max = v.Max(), min = v.Min(), mid = (max + min) / 2, band = 0.1 * (max - min), dt = XIncr;
            var rising = new List<double>();
            var falling = new List<double>();
            bool high = v[0] > mid;
            for (int i = 1; i < v.Length; i++)
            {
                if (!high && v[i] > mid + band) { high = true; rising.Add(Cross(v, i, mid, -1) * dt); }
                else if (high && v[i] < mid - band) { high = false; falling.Add(Cross(v, i, mid, 1) * dt); }
            }
            double period = rising.Count > 1 ? (rising.Last() - rising.First()) / (rising.Count - 1) : 0;
            switch (type)
            {
                case "FREQ": return period > 0 ? 1 / period : 0;
                case "PERI": return period;
                case "PK2": return max - min;
                case "MEAN": return v.Average();
                case "CRMS":
                    if (rising.Count < 2) return Math.Sqrt(v.Average(x => x * x));
                    int a = (int)(rising.First() / dt), b = (int)(rising.Last() / dt);
                    return Math.Sqrt(v.Skip(a).Take(b - a).Average(x => x * x));
                case "PWI": return Width(rising, falling);
                case "NWI": return Width(falling, rising);
                case "RIS": return Edge(v, min + 0.1 * (max - min), min + 0.9 * (max - min)) * dt;
                case "FALL": return Edge(v, max - 0.1 * (max - min), max - 0.9 * (max - min)) * dt;
            }
            return 0;
        }

        /// <summary>
        /// The fractional index where the record crosses level, searching back from i.
        /// </summary>
        static double Cross(double[] v, int i, double level, int sign)
        {
            while (i > 1 && sign * (v[i - 1] - level) < 0) i--;
            return i - 1 + (level - v[i - 1]) / (v[i] - v[i - 1]);
        }

        static double Width(List<double> from, List<double> to)
        {
            foreach (double t in from)
            {
                double next = to.FirstOrDefault(u => u > t);
                if (next > t) return next - t;
            }
            return 0;
        }

        /// <summary>
        /// Samples from the first pass of level a to the following pass of level b.
        /// </summary>
        static double Edge(double[] v, double a, double b)
        {
            int dir = b > a ? 1 : -1;
            for (int i = 1; i < v.Length; i++)
            {
                if (dir * (v[i - 1] - a) < 0 && dir * (v[i] - a) >= 0)
                {
                    int j = i;
                    while (j < v.Length && dir * (v[j] - b) < 0) j++;
                    if (j < v.Length) return j - i;
                }
            }
            return 0;
        }
    }
}
