using System.Runtime.InteropServices;

namespace NManagerLib
{
	/// <summary>
	/// .NET event interface of _INManEvents, served by _INManEvents_EventProvider; no events.
	/// </summary>
	[ComEventInterface(typeof(_INManEvents), typeof(_INManEvents_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
	public interface _INManEvents_Event
	{
	}
}
