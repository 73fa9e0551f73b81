/*
 * Declares the imported COM dual interface through which managed code calls a native
 * network-adapter manager, covering adapters, addresses, DNS, MAC values, ping, firewall and
 * logging. Adapters are picked by an integer index, and every member returns an int. Because the
 * interface is imported, declaration order fixes the vtable slots and each DispId fixes late-bound
 * calls, so members must not be reordered or renumbered. Text comes back through ref BSTR
 * parameters paired with a MaxCount int.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

#pragma warning disable 1591
namespace NManagerLib 
{
	#region INMan interface
	[ComImport, Guid("D4EF689B-9AB0-40A7-B0FB-9502BC2EBA33"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)]
	public interface INMan
	{
		[DispId(1)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int EnumerateAdapters();
		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetAdapterName([In] int AdapterInd, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String AdapterName, [In] int MaxCount);
		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetAdapterGUID([In] int AdapterInd, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String AdapterGuid, [In] int MaxCount);
		[DispId(4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int IsAdapterEnabled([In] int AdapterInd);
		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int EnableAdapter([In] int AdapterInd);
		[DispId(6)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int DisableAdapter([In] int AdapterInd);
		[DispId(7)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int RestartAdapter([In] int AdapterInd);
		[DispId(8)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int RepairAdapter([In] int AdapterInd);
		[DispId(9)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int OpenAdapterProperties([In] int AdapterInd);
		[DispId(10)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetAdapterCurrentIPInfo([In] int AdapterInd, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String IP, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String Mask, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String Gateway, [In] int MaxCount);
		[DispId(11)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetAdapterIPInfo([In] int AdapterInd, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String IP, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String Mask, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String Gateway, out int DHCPEnabled, [In] int MaxCount);
		[DispId(12)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int SetAdapterIPInfo([In] int AdapterInd, [In, MarshalAs(UnmanagedType.BStr)] string IP, [In, MarshalAs(UnmanagedType.BStr)] string Mask, [In, MarshalAs(UnmanagedType.BStr)] string Gateway, [In] int DHCPEnabled);
		[DispId(13)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetAdapterDNS([In] int AdapterInd, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String DNS, [In] int MaxCount);
		[DispId(14)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int SetAdapterDNS([In] int AdapterInd, [In, MarshalAs(UnmanagedType.BStr)] string DNS);
		[DispId(15)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetAdapterMac([In] int AdapterInd, out int d1, out int d2, out int d3, out int d4, out int d5, out int d6);
		[DispId(16)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetAdapterDefaultMac([In] int AdapterInd, out int d1, out int d2, out int d3, out int d4, out int d5, out int d6);
		[DispId(17)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int SetAdapterMac([In] int AdapterInd, [In] int d1, [In] int d2, [In] int d3, [In] int d4, [In] int d5, [In] int d6);
		[DispId(18)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int SetAdapterDefaultMac([In] int AdapterInd);
		[DispId(19)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int Ping([In, MarshalAs(UnmanagedType.BStr)] string Host, [In] int PingTimeout);
		[DispId(20)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetAdapterFirewallState([In] int AdapterInd);
		[DispId(21)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int EnableAdapterFirewall([In] int AdapterInd);
		[DispId(22)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int DisableAdapterFirewall([In] int AdapterInd);
		[DispId(23)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetWindowsFirewallStatus(out int ExceptionsNotAllowed, out int NotificationsDisabled);
		[DispId(24)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int EnableWindowsFirewall([In] int ExceptionsNotAllowed, [In] int NotificationsDisabled);
		[DispId(25)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int DisableWindowsFirewall();
		[DispId(26)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int EnableLog([In, MarshalAs(UnmanagedType.BStr)] string Path, [In] int RemoveOld);
		[DispId(27)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int DisableLog();
		[DispId(28)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int WriteLog([In, MarshalAs(UnmanagedType.BStr)] string Str);
		[DispId(29)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetNManagerVersion();
	}
	#endregion
}
#pragma warning restore 1591
