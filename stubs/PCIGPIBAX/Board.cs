// STAND-IN: not the PCI-GPIB board's ActiveX control. A plain replacement that lets the programs
// run where the board, its ActiveX and the instruments can't be had. It carries the control's
// CLSID, so AxPCIGPIBAX creates it where COM is missing. The instruments answer from the bus file
// named by GPIB_BUS (lines "address<TAB>command<TAB>reply"); every call that reaches the bus is
// appended to the file named by GPIB_LOG.
// Its own error codes: NoListener (no instrument at the address) and TimeOut (nothing to read,
// no service request); 0 is success, and a binary read ending on the reply's last byte gives Eoi.
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;
using System.Text;
using System.Threading;

namespace PCIGPIBAX
{
    [Guid("0D609E86-4C65-4EC6-9DF1-335683F4531D")]
    [ClassInterface(ClassInterfaceType.None)]
    public class Board : PCIGPIBAXLib.PCIGPIBAX
    {
        public const int NoListener = 2;
        public const int TimeOut = 3;
        public const int Eoi = 24;

        // Replies by address, then by command ("*" for a read after no listed command, SPOLL).
        private readonly Dictionary<int, Dictionary<string, List<string>>> bus = new Dictionary<int, Dictionary<string, List<string>>>();
        private readonly Dictionary<string, int> turns = new Dictionary<string, int>();
        private readonly Dictionary<int, string> lastCommand = new Dictionary<int, string>();
        private short myAddress;
        private int count;
        private int talker = -1;
        private bool srqEnabled;
        private bool srqPosted;
        private string transfer;
        private int transferAt;

        public event PCIGPIBAXLib._DPCIGPIBAXEvents_OnEventMsgEventHandler OnEventMsg;

        public Board()
        {
            string path = Environment.GetEnvironmentVariable("GPIB_BUS");
            if (string.IsNullOrEmpty(path)) return;
            foreach (string line in File.ReadAllLines(path))
            {
                if (line.Trim().Length == 0 || line.StartsWith("#")) continue;
                string[] field = line.Split(new[] { '\t' }, 3);
                int adrs = int.Parse(field[0].Trim());
                if (!bus.ContainsKey(adrs)) bus[adrs] = new Dictionary<string, List<string>>();
                if (field.Length < 2) continue;
                string command = field[1].Trim();
                if (!bus[adrs].ContainsKey(command)) bus[adrs][command] = new List<string>();
                bus[adrs][command].Add(Unescape(field.Length > 2 ? field[2] : ""));
            }
        }

        private static string Unescape(string text)
        {
            StringBuilder s = new StringBuilder();
            for (int i = 0; i < text.Length; i++)
            {
                if (text[i] == '\\' && i + 1 < text.Length && text[i + 1] == '\\') { s.Append('\\'); i++; }
                else if (text[i] == '\\' && i + 3 < text.Length && text[i + 1] == 'x')
                {
                    s.Append((char)Convert.ToByte(text.Substring(i + 2, 2), 16)); i += 3;
                }
                else s.Append(text[i]);
            }
            return s.ToString();
        }

        private static void Log(string call, params string[] args)
        {
            string path = Environment.GetEnvironmentVariable("GPIB_LOG");
            if (string.IsNullOrEmpty(path)) return;
            File.AppendAllText(path, call + (args.Length > 0 ? " " + string.Join(" ", args) : "") + Environment.NewLine);
        }

        // -1 for the whole bus, the address where an instrument answers, else null.
        private int? Find(string adrs)
        {
            if (string.IsNullOrWhiteSpace(adrs)) return -1;
            int n;
            if (int.TryParse(adrs.Trim(), out n) && bus.ContainsKey(n)) return n;
            return null;
        }

        private static string Text(string adrs)
        {
            return adrs == null ? "" : adrs.Trim();
        }

        // The next of the lines for this command, in turn.
        private string Next(int adrs, string command)
        {
            List<string> lines = bus[adrs][command];
            string key = adrs + "\t" + command;
            int turn;
            turns.TryGetValue(key, out turn);
            turns[key] = (turn + 1) % lines.Count;
            return lines[turn];
        }

        private string Reply(int adrs)
        {
            string command;
            if (lastCommand.TryGetValue(adrs, out command) && bus[adrs].ContainsKey(command)) return Next(adrs, command);
            return bus[adrs].ContainsKey("*") ? Next(adrs, "*") : null;
        }

        private short CurrentSpoll(int adrs)
        {
            List<string> lines;
            if (!bus[adrs].TryGetValue("SPOLL", out lines)) return 0;
            int turn;
            turns.TryGetValue(adrs + "\tSPOLL", out turn);
            return short.Parse(lines[turn].Trim());
        }

        private bool ServiceRequested()
        {
            foreach (int adrs in bus.Keys)
            {
                if ((CurrentSpoll(adrs) & 64) != 0) return true;
            }
            return false;
        }

        // Raises OnEventMsg(1, 0) once, on the caller's thread after the call returns.
        private void PostSrq()
        {
            if (!srqEnabled || srqPosted || !ServiceRequested()) return;
            srqPosted = true;
            SynchronizationContext context = SynchronizationContext.Current ?? new SynchronizationContext();
            context.Post(delegate
            {
                srqPosted = false;
                PCIGPIBAXLib._DPCIGPIBAXEvents_OnEventMsgEventHandler handler = OnEventMsg;
                if (srqEnabled && handler != null) handler(1, 0);
            }, null);
        }

        private int Addressed(string call, string adrs)
        {
            Log(call, Text(adrs));
            return Find(adrs) == null ? NoListener : 0;
        }

        private int Read(int? adrs, ref string buf, int bufLen)
        {
            if (adrs == null || adrs < 0) return NoListener;
            talker = adrs.Value;
            string reply = Reply(talker);
            if (reply == null) return TimeOut;
            buf = reply.Length > bufLen ? reply.Substring(0, bufLen) : reply;
            count = buf.Length;
            return 0;
        }

        public int gpinit(short GpAdrs, short IOBase, short IrqNo)
        {
            Log("gpinit", GpAdrs.ToString(), IOBase.ToString(), IrqNo.ToString());
            myAddress = GpAdrs;
            return 0;
        }

        public int gpmyadr() { return myAddress; }

        public int gpcount() { return count; }

        public int gpcli() { Log("gpcli"); return 0; }

        public int gpren() { Log("gpren"); return 0; }

        public int gpllo() { Log("gpllo"); return 0; }

        /// <summary>
        /// The timeout is only logged. Reads here answer at once or fail with TimeOut, and never
        /// wait for an instrument the way the board does.
        /// </summary>
        public int gptmout(int SecTime) { Log("gptmout", SecTime.ToString()); return 0; }

        public int gpdelm(string mode, int dlm) { Log("gpdelm", mode, dlm.ToString()); return 0; }

        public int gpsetdelay(int DelayTime) { Log("gpsetdelay", DelayTime.ToString()); return 0; }

        /// <summary>
        /// This is only logged, and no delay is made.
        /// </summary>
        public int gpdelay(int UsecTime) { Log("gpdelay", UsecTime.ToString()); return 0; }

        /// <summary>
        /// This only logs and returns at once, without waiting WaitSecTime as the board does.
        /// </summary>
        public void gpwait(int WaitSecTime) { Log("gpwait", WaitSecTime.ToString()); }

        public int gpclr(string adrs) { return Addressed("gpclr", adrs); }

        public int gplcl(string adrs) { return Addressed("gplcl", adrs); }

        public int gptrg(string adrs)
        {
            int result = Addressed("gptrg", adrs);
            PostSrq();
            return result;
        }

        public int gpwrt(string adrs, string buf)
        {
            Log("gpwrt", Text(adrs), buf);
            int? n = Find(adrs);
            if (n == null) return NoListener;
            if (n >= 0)
            {
                talker = n.Value;
                lastCommand[talker] = (buf ?? "").Trim();
                count = (buf ?? "").Length;
            }
            PostSrq();
            return 0;
        }

        public int gpred(string adrs, ref string buf, int bufLen)
        {
            Log("gpred", Text(adrs));
            return Read(Find(adrs), ref buf, bufLen);
        }

        public int gpred2(string adrs, ref string buf, int bufLen)
        {
            Log("gpred2", Text(adrs));
            return Read(Find(adrs), ref buf, bufLen);
        }

        public int gpred1(ref string buf, int bufLen)
        {
            Log("gpred1");
            return Read(talker, ref buf, bufLen);
        }

        public int gpredd(ref string buf, int bufLen)
        {
            Log("gpredd");
            return Read(talker, ref buf, bufLen);
        }

        public int gprds(string adrs, ref short status_byte)
        {
            Log("gprds", Text(adrs));
            int? n = Find(adrs);
            if (n == null || n < 0) return NoListener;
            status_byte = CurrentSpoll(n.Value);
            if (bus[n.Value].ContainsKey("SPOLL")) Next(n.Value, "SPOLL");
            return 0;
        }

        public int gprds1(string adrs, ref short status_byte) { return gprds(adrs, ref status_byte); }

        /// <summary>
        /// WaitTime is only logged. The answer comes at once from the current SPOLL lines, and
        /// TimeOut means that no address's status byte has bit 64 set, where the board would wait
        /// up to that time for a service request.
        /// </summary>
        public int gpwsrq(int WaitTime)
        {
            Log("gpwsrq", WaitTime.ToString());
            return ServiceRequested() ? 0 : TimeOut;
        }

        public int gpwsrqb(int WaitTime)
        {
            Log("gpwsrqb", WaitTime.ToString());
            return ServiceRequested() ? 0 : TimeOut;
        }

        public int gpsrq(int hWnd, int SrqMode)
        {
            Log("gpsrq", hWnd.ToString(), SrqMode.ToString());
            srqEnabled = SrqMode != 0;
            PostSrq();
            return 0;
        }

        public int gptfrinit(string adrs)
        {
            Log("gptfrinit", Text(adrs));
            transfer = null;
            int? n = Find(adrs);
            if (n == null || n < 0) return NoListener;
            talker = n.Value;
            transfer = Reply(talker);
            transferAt = 0;
            // Nothing to read shows only on the read, as with gpred.
            return 0;
        }

        // Moves the next bytes of the reply into the caller's array, starting at buf.
        public unsafe int gptfrins(int bufLen, ref short buf)
        {
            Log("gptfrins", bufLen.ToString());
            count = 0;
            if (transfer == null || transferAt >= transfer.Length) return TimeOut;
            fixed (short* p = &buf)
            {
                while (count < bufLen && transferAt < transfer.Length)
                {
                    p[count++] = (short)(transfer[transferAt++] & 0xFF);
                }
            }
            return transferAt >= transfer.Length ? Eoi : 0;
        }

        public void gptfrend()
        {
            Log("gptfrend");
            transfer = null;
        }

        public int gptfrin(string adrs, int bufLen, ref short buf)
        {
            int result = gptfrinit(adrs);
            if (result == 0) result = gptfrins(bufLen, ref buf);
            gptfrend();
            return result;
        }

        // Members no program calls.
        public int gpcardinfo(ref short pSlotNo, ref short pIOBase, ref short pIrqNo) { return 0; }
        public int gpredrst() { return 0; }
        public void gpstrtodbl(ref short bPoint, ref double val) { }
        public double gpstrtoflt(ref short bPoint, ref float val) { return 0; }
        public int gptfrout(string adrs, int bufLen, ref short buf) { return 0; }
        public int gptfroutunt(string adrs, int bufLen, ref short buf) { return 0; }
        public int gpwtb(string buf) { return 0; }
        public int gpsrqcheck() { return 0; }
        public int gpwrtd(string buf, int bufLen) { return 0; }
        public int gptfroutd(int bufLen, ref short buf) { return 0; }
        public int gpredah(string adrs, ref string buf, int bufLen) { return 0; }
        public int gpfindlstn(ref string adrs, int adrsLen) { return 0; }
        /// <summary>
        /// This does nothing here, where the ActiveX control shows its About dialog.
        /// </summary>
        public void AboutBox() { }
    }
}
