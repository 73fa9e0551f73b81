/*
 * Declares the managed face of a native COM coclass that works on network adapters, logging and
 * firewall settings: creating an NManClass instance creates the native object through the CLSID in
 * its Guid attribute, and every method here is an extern call with no managed body. Each method is
 * dispatched by its DispId, so the numbers and signatures mirror INMan one for one. Most calls
 * name an adapter by an integer index, and results come back as an int return value plus ref BSTR
 * or out int parameters. The class also lists _INManEvents_Event among its interfaces, so it
 * exposes the events of the interface named in ComSourceInterfaces.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

#pragma warning disable 1591
namespace NManagerLib 
{
	#region NManClass class
	/// <summary>
	/// Runtime-callable wrapper for the coclass; the CLSID in Guid is what creates the native
	/// object, and ComSourceInterfaces names _INManEvents as its event interface.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("NManagerLib._INManEvents\0\0"), Guid("4132B6D8-8F18-4C1C-8004-5A26BA286D3C"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ComImport]
	public class NManClass : INMan, NMan, _INManEvents_Event
	{
		/// <summary>
		/// Each extern method is bound to the native component by its DispId, which must match the
		/// same method in INMan.
		/// </summary>
		[DispId(1)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int EnumerateAdapters();
		/// <summary>
		/// The name comes back through the ref string, which is marshaled as a BSTR in both
		/// directions, so whatever the caller passes in also reaches the native side.
		/// </summary>
		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int GetAdapterName([In] int AdapterInd, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String AdapterName, [In] int MaxCount);
		/// <summary>
		/// Uses the same ref BSTR and MaxCount pattern as GetAdapterName, but fills in the
		/// adapter's GUID text.
		/// </summary>
		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int GetAdapterGUID([In] int AdapterInd, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String AdapterGuid, [In] int MaxCount);
		/// <summary>
		/// The state comes back as a plain int with no bool marshaling, so the caller has to
		/// interpret the value.
		/// </summary>
		[DispId(4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int IsAdapterEnabled([In] int AdapterInd);
		/// <summary>
		/// Enable, disable, restart and repair each take only the adapter index and report through
		/// the int return.
		/// </summary>
		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int EnableAdapter([In] int AdapterInd);
		[DispId(6)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int DisableAdapter([In] int AdapterInd);
		[DispId(7)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int RestartAdapter([In] int AdapterInd);
		[DispId(8)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int RepairAdapter([In] int AdapterInd);
		[DispId(9)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int OpenAdapterProperties([In] int AdapterInd);
		/// <summary>
		/// Fills three strings in one call, and each of them is an in/out BSTR.
		/// </summary>
		[DispId(10)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int GetAdapterCurrentIPInfo([In] int AdapterInd, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String IP, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String Mask, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String Gateway, [In] int MaxCount);
		/// <summary>
		/// Parameter order and marshaling must match INMan exactly; a mismatch corrupts the
		/// arguments across the call.
		/// </summary>
		[DispId(11)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int GetAdapterIPInfo([In] int AdapterInd, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String IP, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String Mask, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String Gateway, out int DHCPEnabled, [In] int MaxCount);
		[DispId(12)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int SetAdapterIPInfo([In] int AdapterInd, [In, MarshalAs(UnmanagedType.BStr)] string IP, [In, MarshalAs(UnmanagedType.BStr)] string Mask, [In, MarshalAs(UnmanagedType.BStr)] string Gateway, [In] int DHCPEnabled);
		/// <summary>
		/// The DNS setting comes back as a single string rather than as a list.
		/// </summary>
		[DispId(13)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int GetAdapterDNS([In] int AdapterInd, [In, Out, MarshalAs(UnmanagedType.BStr)] ref String DNS, [In] int MaxCount);
		/// <summary>
		/// Takes the DNS text as one in-only BSTR, the counterpart of GetAdapterDNS.
		/// </summary>
		[DispId(14)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int SetAdapterDNS([In] int AdapterInd, [In, MarshalAs(UnmanagedType.BStr)] string DNS);
		/// <summary>
		/// Returns six out ints, one for each part of the address.
		/// </summary>
		[DispId(15)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int GetAdapterMac([In] int AdapterInd, out int d1, out int d2, out int d3, out int d4, out int d5, out int d6);
		/// <summary>
		/// Uses the same layout as GetAdapterMac, but for the adapter's default address.
		/// </summary>
		[DispId(16)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int GetAdapterDefaultMac([In] int AdapterInd, out int d1, out int d2, out int d3, out int d4, out int d5, out int d6);
		/// <summary>
		/// Each of d1 to d6 is sent as its own int.
		/// </summary>
		[DispId(17)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int SetAdapterMac([In] int AdapterInd, [In] int d1, [In] int d2, [In] int d3, [In] int d4, [In] int d5, [In] int d6);
		/// <summary>
		/// Takes only the index and no address parts.
		/// </summary>
		[DispId(18)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int SetAdapterDefaultMac([In] int AdapterInd);
		/// <summary>
		/// Host goes in as an in-only BSTR, and PingTimeout is passed through as an int.
		/// </summary>
		[DispId(19)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int Ping([In, MarshalAs(UnmanagedType.BStr)] string Host, [In] int PingTimeout);
		/// <summary>
		/// The firewall calls for a single adapter take only its index.
		/// </summary>
		[DispId(20)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int GetAdapterFirewallState([In] int AdapterInd);
		[DispId(21)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int EnableAdapterFirewall([In] int AdapterInd);
		[DispId(22)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int DisableAdapterFirewall([In] int AdapterInd);
		/// <summary>
		/// Returns the two firewall flags as out ints, and EnableWindowsFirewall takes the same
		/// pair as inputs.
		/// </summary>
		[DispId(23)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int GetWindowsFirewallStatus(out int ExceptionsNotAllowed, out int NotificationsDisabled);
		[DispId(24)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int EnableWindowsFirewall([In] int ExceptionsNotAllowed, [In] int NotificationsDisabled);
		[DispId(25)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int DisableWindowsFirewall();
		/// <summary>
		/// RemoveOld is an int flag that is passed along with the log path.
		/// </summary>
		[DispId(26)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int EnableLog([In, MarshalAs(UnmanagedType.BStr)] string Path, [In] int RemoveOld);
		[DispId(27)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int DisableLog();
		/// <summary>
		/// Str goes in as a single BSTR.
		/// </summary>
		[DispId(28)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int WriteLog([In, MarshalAs(UnmanagedType.BStr)] string Str);
		/// <summary>
		/// Takes no arguments, and the version comes back as the int return.
		/// </summary>
		[DispId(29)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int GetNManagerVersion();
	}
	#endregion
}
#pragma warning restore 1591
