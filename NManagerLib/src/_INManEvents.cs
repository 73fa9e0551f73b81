using System.Runtime.InteropServices;

namespace NManagerLib
{
	/// <summary>
	/// Event dispinterface of NManClass; it declares no events.
	/// </summary>
	[ComImport, Guid("AEC9E6D1-7B71-4C68-81BC-1DF139D5879E"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
	public interface _INManEvents
	{
	}
}
