/*
 * Links event sinks to a COM object's connection point. The constructor stores the object, Init
 * looks up the point and creates the sink list, and Finalize or Dispose unadvises each sink's
 * cookie and then releases the point.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.Collections;

#pragma warning disable 1591
namespace NManagerLib 
{
	#region _INManEvents_EventProvider class
	internal sealed partial class _INManEvents_EventProvider : _INManEvents_Event, IDisposable
	{
		#region Private Members
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		private ArrayList m_aEventSinkHelpers;
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		private void Init()
		{
			// FindConnectionPoint takes the interface id of the outgoing interface, and this Guid
			// selects it.
			Guid tmpGuid = new Guid(0xAEC9E6D1, 0x7B71, 0x4C68, 0x81, 0xBC, 0x1D, 0xF1, 0x39, 0xD5, 0x87, 0x9E);
			m_ConnectionPointContainer.FindConnectionPoint(ref tmpGuid, out m_ConnectionPoint);
			m_aEventSinkHelpers = new ArrayList();
		}

		#endregion

		#region ctor and finalize
		public _INManEvents_EventProvider(object obj)
		{
			// The cast throws InvalidCastException when obj is not a connection point container.
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)obj;
		}

		/// <summary>
		/// Unadvises every sink helper by its cookie and releases the connection point; nothing to
		/// do when Init never ran.
		/// </summary>
		public void Finalize()
		{
			if (m_ConnectionPoint == null)
				return;
			foreach (_INManEvents_SinkHelper helper in m_aEventSinkHelpers)
				m_ConnectionPoint.Unadvise(helper.m_dwCookie);
			m_aEventSinkHelpers.Clear();
			Marshal.ReleaseComObject(m_ConnectionPoint);
			// Nulling it makes a second Finalize or Dispose return early.
			m_ConnectionPoint = null;
		}
		#endregion

		#region IDisposable implementation
		public void Dispose()
		{
			Finalize();
			GC.SuppressFinalize(this);
		}
		#endregion
	}
	#endregion
}
#pragma warning restore 1591
