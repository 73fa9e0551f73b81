// Stand-in for the N-Manager COM server, a native Windows component that can't be had here.
// libole32.so (ole32.c, beside this file) creates it through Factory when the program does
// `new NManagerLib.NManClass()`. The adapters are this machine's network interfaces, read once
// when the server is created; every setter changes that state in memory only, never the machine.
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.NetworkInformation;
using System.Net.Sockets;
using System.Runtime.InteropServices;
using NManagerLib;

namespace NManServer
{
    /// <summary>
    /// Makes the class of this assembly whose Guid is the CLSID that CoCreateInstance was given.
    /// </summary>
    public static class Factory
    {
        /// <summary>
        /// clsid points to the CLSID; the result is the new object's IUnknown, or zero where no
        /// class fits.
        /// </summary>
        public static IntPtr Create(IntPtr clsid)
        {
            Guid id = (Guid)Marshal.PtrToStructure(clsid, typeof(Guid));
            Type type = typeof(Factory).Assembly.GetTypes().FirstOrDefault(t => t.IsDefined(typeof(GuidAttribute), false) && t.GUID == id);
            return type == null ? IntPtr.Zero : Marshal.GetIUnknownForObject(Activator.CreateInstance(type));
        }
    }

    [ComVisible(true), ClassInterface(ClassInterfaceType.None), Guid("4132B6D8-8F18-4C1C-8004-5A26BA286D3C")]
    public class Server : INMan
    {
        public const int ERROR_OFFSET = 0x70000000;
        public const int ERROR_BADINDEX = ERROR_OFFSET + 0x1;
        public const int ERROR_BADPARAM = ERROR_OFFSET + 0x2;
        public const int ERROR_PINGTIMEOUT = ERROR_OFFSET + 0x6;
        public const int ERROR_PINGFAIL = ERROR_OFFSET + 0x7;
        public const int ERROR_HOSTRESOLVE = ERROR_OFFSET + 0x8;

        class Adapter
        {
            public string Name, Guid, IP, Mask, Gateway, DNS;
            public bool Enabled, Firewall;
            public int DHCP;
            public int[] Mac, DefaultMac;
        }

        readonly Adapter[] adapters;
        bool windowsFirewall;
        int exceptionsNotAllowed, notificationsDisabled;
        string logPath;

        public Server()
        {
            adapters = NetworkInterface.GetAllNetworkInterfaces().Select(Read).ToArray();
        }

        static Adapter Read(NetworkInterface ni)
        {
            IPInterfaceProperties p = ni.GetIPProperties();
            UnicastIPAddressInformation ip = p.UnicastAddresses.FirstOrDefault(u => IsIPv4(u.Address));
            GatewayIPAddressInformation gateway = p.GatewayAddresses.FirstOrDefault(g => IsIPv4(g.Address));
            byte[] mac = ni.GetPhysicalAddress().GetAddressBytes();
            Adapter a = new Adapter();

            a.Name = ni.Name;
            a.Guid = ni.Id;
            a.Enabled = ni.OperationalStatus != OperationalStatus.Down;
            a.IP = ip == null ? "" : ip.Address.ToString();
            a.Mask = ip == null ? "" : ip.IPv4Mask.ToString();
            a.Gateway = gateway == null ? "" : gateway.Address.ToString();
            a.DHCP = p.GetIPv4Properties().IsDhcpEnabled ? 1 : 0;
            a.DNS = string.Join(",", p.DnsAddresses.Where(IsIPv4));
            a.DefaultMac = Enumerable.Range(0, 6).Select(i => i < mac.Length ? (int)mac[i] : 0).ToArray();
            a.Mac = (int[])a.DefaultMac.Clone();
            return a;
        }

        static bool IsIPv4(IPAddress address)
        {
            return address.AddressFamily == AddressFamily.InterNetwork;
        }

        /* an empty string is no address */
        static bool IsAddress(string s)
        {
            IPAddress address;
            return s == "" || (IPAddress.TryParse(s, out address) && IsIPv4(address));
        }

        static string Cut(string s, int MaxCount)
        {
            return s.Length > MaxCount ? s.Substring(0, MaxCount) : s;
        }

        void Log(string line)
        {
            if (logPath != null)
                File.AppendAllText(logPath, line + Environment.NewLine);
        }

        /* logs the call; null for an index out of range */
        Adapter Get(string call, int AdapterInd)
        {
            Log(call + "(" + AdapterInd + ")");
            return AdapterInd >= 0 && AdapterInd < adapters.Length ? adapters[AdapterInd] : null;
        }

        int SetEnabled(string call, int AdapterInd, bool enabled)
        {
            Adapter a = Get(call, AdapterInd);
            if (a == null) return ERROR_BADINDEX;
            a.Enabled = enabled;
            return 0;
        }

        int GetMac(string call, int AdapterInd, bool byDefault, out int d1, out int d2, out int d3, out int d4, out int d5, out int d6)
        {
            Adapter a = Get(call, AdapterInd);
            d1 = d2 = d3 = d4 = d5 = d6 = 0;
            if (a == null) return ERROR_BADINDEX;
            int[] m = byDefault ? a.DefaultMac : a.Mac;
            d1 = m[0]; d2 = m[1]; d3 = m[2]; d4 = m[3]; d5 = m[4]; d6 = m[5];
            return 0;
        }

        int SetFirewall(string call, int AdapterInd, bool on)
        {
            Adapter a = Get(call, AdapterInd);
            if (a == null) return ERROR_BADINDEX;
            a.Firewall = on;
            return 0;
        }

        public int EnumerateAdapters()
        {
            Log("EnumerateAdapters");
            return adapters.Length;
        }

        public int GetAdapterName(int AdapterInd, ref string AdapterName, int MaxCount)
        {
            Adapter a = Get("GetAdapterName", AdapterInd);
            if (a == null) return ERROR_BADINDEX;
            AdapterName = Cut(a.Name, MaxCount);
            return 0;
        }

        public int GetAdapterGUID(int AdapterInd, ref string AdapterGuid, int MaxCount)
        {
            Adapter a = Get("GetAdapterGUID", AdapterInd);
            if (a == null) return ERROR_BADINDEX;
            AdapterGuid = Cut(a.Guid, MaxCount);
            return 0;
        }

        public int IsAdapterEnabled(int AdapterInd)
        {
            Adapter a = Get("IsAdapterEnabled", AdapterInd);
            if (a == null) return ERROR_BADINDEX;
            return a.Enabled ? 1 : 0;
        }

        public int EnableAdapter(int AdapterInd)
        {
            return SetEnabled("EnableAdapter", AdapterInd, true);
        }

        public int DisableAdapter(int AdapterInd)
        {
            return SetEnabled("DisableAdapter", AdapterInd, false);
        }

        /* a restarted or repaired adapter ends up enabled */
        public int RestartAdapter(int AdapterInd)
        {
            return SetEnabled("RestartAdapter", AdapterInd, true);
        }

        public int RepairAdapter(int AdapterInd)
        {
            return SetEnabled("RepairAdapter", AdapterInd, true);
        }

        /* the properties dialog is a Windows screen: none opens here */
        public int OpenAdapterProperties(int AdapterInd)
        {
            return Get("OpenAdapterProperties", AdapterInd) == null ? ERROR_BADINDEX : 0;
        }

        int GetIPInfo(string call, int AdapterInd, ref string IP, ref string Mask, ref string Gateway, out int DHCPEnabled, int MaxCount)
        {
            Adapter a = Get(call, AdapterInd);
            DHCPEnabled = 0;
            if (a == null) return ERROR_BADINDEX;
            IP = Cut(a.IP, MaxCount);
            Mask = Cut(a.Mask, MaxCount);
            Gateway = Cut(a.Gateway, MaxCount);
            DHCPEnabled = a.DHCP;
            return 0;
        }

        public int GetAdapterCurrentIPInfo(int AdapterInd, ref string IP, ref string Mask, ref string Gateway, int MaxCount)
        {
            int dhcp;
            return GetIPInfo("GetAdapterCurrentIPInfo", AdapterInd, ref IP, ref Mask, ref Gateway, out dhcp, MaxCount);
        }

        public int GetAdapterIPInfo(int AdapterInd, ref string IP, ref string Mask, ref string Gateway, out int DHCPEnabled, int MaxCount)
        {
            return GetIPInfo("GetAdapterIPInfo", AdapterInd, ref IP, ref Mask, ref Gateway, out DHCPEnabled, MaxCount);
        }

        public int SetAdapterIPInfo(int AdapterInd, string IP, string Mask, string Gateway, int DHCPEnabled)
        {
            Adapter a = Get("SetAdapterIPInfo", AdapterInd);
            if (a == null) return ERROR_BADINDEX;
            if (!IsAddress(IP) || !IsAddress(Mask) || !IsAddress(Gateway)) return ERROR_BADPARAM;
            a.IP = IP;
            a.Mask = Mask;
            a.Gateway = Gateway;
            a.DHCP = DHCPEnabled;
            return 0;
        }

        public int GetAdapterDNS(int AdapterInd, ref string DNS, int MaxCount)
        {
            Adapter a = Get("GetAdapterDNS", AdapterInd);
            if (a == null) return ERROR_BADINDEX;
            DNS = Cut(a.DNS, MaxCount);
            return 0;
        }

        /* DNS servers are joined with commas */
        public int SetAdapterDNS(int AdapterInd, string DNS)
        {
            Adapter a = Get("SetAdapterDNS", AdapterInd);
            if (a == null) return ERROR_BADINDEX;
            string[] servers = DNS.Split(',').Select(s => s.Trim()).ToArray();
            if (!servers.All(IsAddress)) return ERROR_BADPARAM;
            a.DNS = string.Join(",", servers);
            return 0;
        }

        public int GetAdapterMac(int AdapterInd, out int d1, out int d2, out int d3, out int d4, out int d5, out int d6)
        {
            return GetMac("GetAdapterMac", AdapterInd, false, out d1, out d2, out d3, out d4, out d5, out d6);
        }

        public int GetAdapterDefaultMac(int AdapterInd, out int d1, out int d2, out int d3, out int d4, out int d5, out int d6)
        {
            return GetMac("GetAdapterDefaultMac", AdapterInd, true, out d1, out d2, out d3, out d4, out d5, out d6);
        }

        public int SetAdapterMac(int AdapterInd, int d1, int d2, int d3, int d4, int d5, int d6)
        {
            Adapter a = Get("SetAdapterMac", AdapterInd);
            int[] m = { d1, d2, d3, d4, d5, d6 };
            if (a == null) return ERROR_BADINDEX;
            if (m.Any(d => d < 0 || d > 255)) return ERROR_BADPARAM;
            a.Mac = m;
            return 0;
        }

        public int SetAdapterDefaultMac(int AdapterInd)
        {
            Adapter a = Get("SetAdapterDefaultMac", AdapterInd);
            if (a == null) return ERROR_BADINDEX;
            a.Mac = (int[])a.DefaultMac.Clone();
            return 0;
        }

        /* the reply time in ms, or an error code */
        public int Ping(string Host, int PingTimeout)
        {
            IPAddress address;

            Log("Ping(" + Host + ")");
            try
            {
                address = Dns.GetHostAddresses(Host).FirstOrDefault(IsIPv4);
            }
            catch (SocketException)
            {
                address = null;
            }
            if (address == null) return ERROR_HOSTRESOLVE;
            try
            {
                PingReply reply = new System.Net.NetworkInformation.Ping().Send(address, PingTimeout);
                if (reply.Status == IPStatus.Success) return (int)reply.RoundtripTime;
                return reply.Status == IPStatus.TimedOut ? ERROR_PINGTIMEOUT : ERROR_PINGFAIL;
            }
            catch (PingException)
            {
                return ERROR_PINGFAIL;
            }
        }

        public int GetAdapterFirewallState(int AdapterInd)
        {
            Adapter a = Get("GetAdapterFirewallState", AdapterInd);
            if (a == null) return ERROR_BADINDEX;
            return a.Firewall ? 1 : 0;
        }

        public int EnableAdapterFirewall(int AdapterInd)
        {
            return SetFirewall("EnableAdapterFirewall", AdapterInd, true);
        }

        public int DisableAdapterFirewall(int AdapterInd)
        {
            return SetFirewall("DisableAdapterFirewall", AdapterInd, false);
        }

        /* 1 on or 0 off; the flags are the ones last enabled with */
        public int GetWindowsFirewallStatus(out int ExceptionsNotAllowed, out int NotificationsDisabled)
        {
            Log("GetWindowsFirewallStatus");
            ExceptionsNotAllowed = exceptionsNotAllowed;
            NotificationsDisabled = notificationsDisabled;
            return windowsFirewall ? 1 : 0;
        }

        public int EnableWindowsFirewall(int ExceptionsNotAllowed, int NotificationsDisabled)
        {
            Log("EnableWindowsFirewall");
            windowsFirewall = true;
            exceptionsNotAllowed = ExceptionsNotAllowed;
            notificationsDisabled = NotificationsDisabled;
            return 0;
        }

        public int DisableWindowsFirewall()
        {
            Log("DisableWindowsFirewall");
            windowsFirewall = false;
            return 0;
        }

        /* afresh when RemoveOld is nonzero */
        public int EnableLog(string Path, int RemoveOld)
        {
            try
            {
                if (RemoveOld != 0)
                    File.WriteAllText(Path, "");
                else
                    File.AppendAllText(Path, "");
            }
            catch (Exception e) when (e is IOException || e is UnauthorizedAccessException || e is ArgumentException)
            {
                return ERROR_BADPARAM;
            }
            logPath = Path;
            Log("EnableLog");
            return 0;
        }

        public int DisableLog()
        {
            Log("DisableLog");
            logPath = null;
            return 0;
        }

        public int WriteLog(string Str)
        {
            Log(Str);
            return 0;
        }

        /* packed as major * 100 + minor * 10 + build: 1.0.0 is 100 */
        public int GetNManagerVersion()
        {
            Version v = typeof(Server).Assembly.GetName().Version;
            Log("GetNManagerVersion");
            return v.Major * 100 + v.Minor * 10 + v.Build;
        }
    }
}
