using System.Runtime.InteropServices;

namespace NManagerLib
{
	/// <summary>
	/// Coclass interface: INMan's IID, created as NManClass.
	/// </summary>
	[ComImport, Guid("D4EF689B-9AB0-40A7-B0FB-9502BC2EBA33"), CoClass(typeof(NManClass))]
	public interface NMan : INMan, _INManEvents_Event
	{
	}
}
