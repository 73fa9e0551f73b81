/*
 * Holds one sink's connection cookie, which the event provider passes to Unadvise during teardown.
 */
namespace NManagerLib
{
	using System.Runtime.InteropServices;
	using System.Runtime.CompilerServices;


	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class _INManEvents_SinkHelper : _INManEvents
	{
		#region Constructor

		internal _INManEvents_SinkHelper()
		  : base()
		{
			m_dwCookie = 0;
		}

		#endregion


		#region Public Fields

		public int m_dwCookie;

		#endregion
	}
}
