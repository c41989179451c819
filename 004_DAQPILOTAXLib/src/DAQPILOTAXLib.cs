/*
 * Exposes a COM data-acquisition engine to .NET: a COM class whose extern methods call the engine
 * by DispId, and the engine's outgoing event interface surfaced as ordinary .NET events. Adding a
 * handler to any of the five events makes the event provider find the engine's connection point on
 * first use, build a new sink helper that holds just that delegate, advise it, and store it with
 * its cookie. The engine then calls the sink's methods, which forward to the delegate that sink
 * holds. Removing a handler unadvises its sink, and removing the last one releases the connection
 * point; Dispose or the finalizer unadvises any sinks still listed.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace DAQPILOTAXLib
{
	//
	// Delegate declarations for the sink interface methods. 
	//
	
	[ComVisible(false)]
	public delegate void _IDAQPilotEngineEvents_DAQPilotErrorEventHandler([In] int ErrorCode, [In, MarshalAs(UnmanagedType.BStr)] string ErrorString);
	/// <summary>
	/// ChNumList and Data arrive as VARIANTs passed by reference, so anything a handler assigns to
	/// them is written back through the sink's own ref parameters.
	/// </summary>
	[ComVisible(false)]
	public delegate void _IDAQPilotEngineEvents_DataArrivalEventHandler([In] int NumberOfChannel, [In, MarshalAs(UnmanagedType.Struct)] ref object ChNumList, [In, MarshalAs(UnmanagedType.Struct)] ref object Data);
	[ComVisible(false)]
	public delegate void _IDAQPilotEngineEvents_UpdateDataEventHandler([In] int NumberOfChannel, [In, MarshalAs(UnmanagedType.Struct)] ref object ChNumList, [In, MarshalAs(UnmanagedType.Struct)] ref object Data);
	[ComVisible(false)]
	public delegate void _IDAQPilotEngineEvents_SendCompleteEventHandler();
	[ComVisible(false)]
	public delegate void _IDAQPilotEngineEvents_TimerInterruptEventHandler();
	
	//
	// _IDAQPilotEngineEvents_SinkHelper implementation. 
	//
	
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class _IDAQPilotEngineEvents_SinkHelper : _IDAQPilotEngineEvents
	{
		/// <summary>
		/// The provider creates one sink per added handler and sets only one of these five delegate
		/// fields on it, so the other four stay null and their callbacks do nothing on that sink.
		/// </summary>
		public _IDAQPilotEngineEvents_DAQPilotErrorEventHandler m_DAQPilotErrorDelegate;
		public _IDAQPilotEngineEvents_DataArrivalEventHandler m_DataArrivalDelegate;
		public _IDAQPilotEngineEvents_UpdateDataEventHandler m_UpdateDataDelegate;
		public _IDAQPilotEngineEvents_SendCompleteEventHandler m_SendCompleteDelegate;
		public _IDAQPilotEngineEvents_TimerInterruptEventHandler m_TimerInterruptDelegate;
		/// <summary>
		/// Cookie that IConnectionPoint.Advise hands back; the provider passes it to Unadvise to
		/// detach exactly this sink.
		/// </summary>
		public int m_dwCookie;
		
		/// <summary>
		/// Called by the engine through the connection point; if this sink was created for a
		/// different event, the delegate is null and the call is dropped.
		/// </summary>
		public void DAQPilotError(int ErrorCode, string ErrorString)
		{
			if (m_DAQPilotErrorDelegate != null)
			{
				m_DAQPilotErrorDelegate(ErrorCode, ErrorString);
			}
		}

		/// <summary>
		/// Forwards both ref arguments unchanged, so a handler's reassignment reaches the engine's
		/// caller.
		/// </summary>
		public void DataArrival(int NumberOfChannel, ref object ChNumList, ref object Data)
		{
			if (m_DataArrivalDelegate != null)
			{
				m_DataArrivalDelegate(NumberOfChannel, ref ChNumList, ref Data);
			}
		}

		public void UpdateData(int NumberOfChannel, ref object ChNumList, ref object Data)
		{
			if (m_UpdateDataDelegate != null)
			{
				m_UpdateDataDelegate(NumberOfChannel, ref ChNumList, ref Data);
			}
		}

		/// <summary>
		/// Like TimerInterrupt below, this callback carries no arguments and only signals that the
		/// event happened.
		/// </summary>
		public void SendComplete()
		{
			if (m_SendCompleteDelegate != null)
			{
				m_SendCompleteDelegate();
			}
		}

		public void TimerInterrupt()
		{
			if (m_TimerInterruptDelegate != null)
			{
				m_TimerInterruptDelegate();
			}
		}
	
		/// <summary>
		/// Only code in this assembly can create a sink; each starts with no cookie and no delegate
		/// until the provider advises it and fills in one field.
		/// </summary>
		internal _IDAQPilotEngineEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_DAQPilotErrorDelegate = null;
			m_DataArrivalDelegate = null;
			m_UpdateDataDelegate = null;
			m_SendCompleteDelegate = null;
			m_TimerInterruptDelegate = null;
		}
	}
	
	//
	// _IDAQPilotEngineEvents_EventProvider implementation. 
	//
	
	internal sealed partial class _IDAQPilotEngineEvents_EventProvider : _IDAQPilotEngineEvents_Event, IDisposable
	{	
		/// <summary>
		/// The engine object cast in the constructor; kept so Init can look up the connection point
		/// again after the last handler was removed and it was released.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// One sink per added handler, in the order added; null before the first add and set back
		/// to null when the last one is removed.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// Null means either never initialized or released after the last remove; each add_ method
		/// checks it to decide whether to call Init.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
		
		private void Init()
		{
			// FindConnectionPoint looks up the engine's connection point for the source interface
			// by the Guid attribute on _IDAQPilotEngineEvents.
			Guid g = typeof(_IDAQPilotEngineEvents).GUID;
			m_ConnectionPointContainer.FindConnectionPoint(ref g, out m_ConnectionPoint);
			// The list is created together with the connection point, and the remove_ methods null
			// both together, so a non-null connection point comes with a list.
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		//
		// Delegate add/remove methods for each sink interface method. 
		//
		
		public void add_DAQPilotError(_IDAQPilotEngineEvents_DAQPilotErrorEventHandler pDelegate)
		{
			// All five add_ and remove_ methods share this single lock, so the connection point,
			// the list and its count change consistently across threads.
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				_IDAQPilotEngineEvents_SinkHelper pSink = new _IDAQPilotEngineEvents_SinkHelper();
				// Advise runs before the delegate is set and before the sink is listed; if Advise
				// throws, nothing is stored, and a callback arriving before the delegate is set
				// finds it null and is ignored.
				m_ConnectionPoint.Advise(pSink, out pSink.m_dwCookie);
				pSink.m_DAQPilotErrorDelegate = pDelegate;
				m_aEventSinkHelpers.Add(pSink);
			}
		}
		
		/// <summary>
		/// Finds the first sink whose delegate equals the given one; delegate equality compares
		/// target and method, so a handler added twice needs two removes. A handler never added, or
		/// a remove before any add, changes nothing.
		/// </summary>
		public void remove_DAQPilotError(_IDAQPilotEngineEvents_DAQPilotErrorEventHandler pDelegate)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						_IDAQPilotEngineEvents_SinkHelper pSink = (_IDAQPilotEngineEvents_SinkHelper)m_aEventSinkHelpers[i];
						// The null check skips sinks made for other events, since each sink holds
						// only one delegate.
						if (pSink.m_DAQPilotErrorDelegate != null && pSink.m_DAQPilotErrorDelegate.Equals(pDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							// count was read before RemoveAt, so 1 means the list has just become
							// empty. For example, with two handlers listed, removing one sees
							// count 2 and the connection point stays open.
							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							// Stops after the first match; count still holds the size from before
							// RemoveAt, so the loop must not go on indexing the shortened list.
							break;
						}
					}
				}
			}
		}
		
		/// <summary>
		/// Same steps as add_DAQPilotError, but the new sink's DataArrival delegate is the one set.
		/// </summary>
		public void add_DataArrival(_IDAQPilotEngineEvents_DataArrivalEventHandler pDelegate)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				_IDAQPilotEngineEvents_SinkHelper pSink = new _IDAQPilotEngineEvents_SinkHelper();
				m_ConnectionPoint.Advise(pSink, out pSink.m_dwCookie);
				pSink.m_DataArrivalDelegate = pDelegate;
				m_aEventSinkHelpers.Add(pSink);
			}
		}
		
		/// <summary>
		/// Same matching as remove_DAQPilotError, comparing only each sink's DataArrival delegate.
		/// </summary>
		public void remove_DataArrival(_IDAQPilotEngineEvents_DataArrivalEventHandler pDelegate)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						_IDAQPilotEngineEvents_SinkHelper pSink = (_IDAQPilotEngineEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (pSink.m_DataArrivalDelegate != null && pSink.m_DataArrivalDelegate.Equals(pDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		
		/// <summary>
		/// Same steps as add_DAQPilotError, setting the sink's UpdateData delegate.
		/// </summary>
		public void add_UpdateData(_IDAQPilotEngineEvents_UpdateDataEventHandler pDelegate)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				_IDAQPilotEngineEvents_SinkHelper pSink = new _IDAQPilotEngineEvents_SinkHelper();
				m_ConnectionPoint.Advise(pSink, out pSink.m_dwCookie);
				pSink.m_UpdateDataDelegate = pDelegate;
				m_aEventSinkHelpers.Add(pSink);
			}
		}
		
		/// <summary>
		/// Matches only on the UpdateData delegate; the connection point is released when this
		/// removal empties the shared list, whichever events the earlier sinks served.
		/// </summary>
		public void remove_UpdateData(_IDAQPilotEngineEvents_UpdateDataEventHandler pDelegate)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						_IDAQPilotEngineEvents_SinkHelper pSink = (_IDAQPilotEngineEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (pSink.m_UpdateDataDelegate != null && pSink.m_UpdateDataDelegate.Equals(pDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		
		/// <summary>
		/// Same steps as add_DAQPilotError, setting the sink's SendComplete delegate.
		/// </summary>
		public void add_SendComplete(_IDAQPilotEngineEvents_SendCompleteEventHandler pDelegate)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				_IDAQPilotEngineEvents_SinkHelper pSink = new _IDAQPilotEngineEvents_SinkHelper();
				m_ConnectionPoint.Advise(pSink, out pSink.m_dwCookie);
				pSink.m_SendCompleteDelegate = pDelegate;
				m_aEventSinkHelpers.Add(pSink);
			}
		}
		
		/// <summary>
		/// Matches only on the SendComplete delegate, with the same last-sink release as the other
		/// remove_ methods.
		/// </summary>
		public void remove_SendComplete(_IDAQPilotEngineEvents_SendCompleteEventHandler pDelegate)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						_IDAQPilotEngineEvents_SinkHelper pSink = (_IDAQPilotEngineEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (pSink.m_SendCompleteDelegate != null && pSink.m_SendCompleteDelegate.Equals(pDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		
		/// <summary>
		/// Same steps as add_DAQPilotError, setting the sink's TimerInterrupt delegate.
		/// </summary>
		public void add_TimerInterrupt(_IDAQPilotEngineEvents_TimerInterruptEventHandler pDelegate)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				_IDAQPilotEngineEvents_SinkHelper pSink = new _IDAQPilotEngineEvents_SinkHelper();
				m_ConnectionPoint.Advise(pSink, out pSink.m_dwCookie);
				pSink.m_TimerInterruptDelegate = pDelegate;
				m_aEventSinkHelpers.Add(pSink);
			}
		}
		
		/// <summary>
		/// Matches only on the TimerInterrupt delegate, with the same last-sink release as the
		/// other remove_ methods.
		/// </summary>
		public void remove_TimerInterrupt(_IDAQPilotEngineEvents_TimerInterruptEventHandler pDelegate)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						_IDAQPilotEngineEvents_SinkHelper pSink = (_IDAQPilotEngineEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (pSink.m_TimerInterruptDelegate != null && pSink.m_TimerInterruptDelegate.Equals(pDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		
		/// <summary>
		/// pcpc must implement IConnectionPointContainer, or the cast throws InvalidCastException;
		/// no connection point is looked up until the first handler is added.
		/// </summary>
		public _IDAQPilotEngineEvents_EventProvider(Object pcpc) 
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)pcpc;
		}
		
		/// <summary>
		/// Suppressing finalization after Cleanup keeps the finalizer from unadvising and releasing
		/// the same connection point a second time.
		/// </summary>
		public void Dispose()
		{
			this.Cleanup();
			GC.SuppressFinalize(this);
		}

		/// <summary>
		/// Runs only when Dispose was not called.
		/// </summary>
		~_IDAQPilotEngineEvents_EventProvider()
		{
			Cleanup();
		}

		/// <summary>
		/// The finalizer's cleanup: unadvises every sink that is left and releases the connection
		/// point. It never throws.
		/// </summary>
		void Cleanup()
		{
			try
			{
				// A null connection point means nothing is advised, either never or because the
				// last remove already released it, so there is nothing to undo.
				if (m_ConnectionPoint != null)
				{
					// Unadvises every remaining sink by its cookie before the connection point
					// itself is released.
					foreach (_IDAQPilotEngineEvents_SinkHelper pSink in m_aEventSinkHelpers)
					{
						m_ConnectionPoint.Unadvise(pSink.m_dwCookie);
					}
					Marshal.ReleaseComObject(m_ConnectionPoint);
				}
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// Explicit implementations route the interface's += and -= to the add_ and remove_ methods
		/// above.
		/// </summary>
		event _IDAQPilotEngineEvents_DAQPilotErrorEventHandler _IDAQPilotEngineEvents_Event.DAQPilotError
		{
			add { add_DAQPilotError(value); }
			remove { remove_DAQPilotError(value); }
		}

		/// <summary>
		/// Each += here becomes one advised sink, so adding N handlers means N separate connections
		/// to the engine.
		/// </summary>
		event _IDAQPilotEngineEvents_DataArrivalEventHandler _IDAQPilotEngineEvents_Event.DataArrival
		{
			add { add_DataArrival(value); }
			remove { remove_DataArrival(value); }
		}

		event _IDAQPilotEngineEvents_UpdateDataEventHandler _IDAQPilotEngineEvents_Event.UpdateData
		{
			add { add_UpdateData(value); }
			remove { remove_UpdateData(value); }
		}

		event _IDAQPilotEngineEvents_SendCompleteEventHandler _IDAQPilotEngineEvents_Event.SendComplete
		{
			add { add_SendComplete(value); }
			remove { remove_SendComplete(value); }
		}

		/// <summary>
		/// Same routing as the four events above, for the timer event.
		/// </summary>
		event _IDAQPilotEngineEvents_TimerInterruptEventHandler _IDAQPilotEngineEvents_Event.TimerInterrupt
		{
			add { add_TimerInterrupt(value); }
			remove { remove_TimerInterrupt(value); }
		}
	}
	
	//
	// DAQPilotClass.  
	//
	
	[ComSourceInterfaces("DAQPILOTAXLib._IDAQPilotEngineEvents\0\0")]
	[Guid("BFBC4C89-FDFD-46A4-8675-0DF0C13B3037")]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ComImport()]
	public class DAQPilotClass : IDAQPilotEngine, DAQPilot, _IDAQPilotEngineEvents_Event
	{
		/// <summary>
		/// Every member of this class is extern: the runtime supplies each body as a call to the
		/// engine object, using the same DispIds that IDAQPilotEngine declares.
		/// </summary>
		[DispId(6)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool CreateTask(int nSubTaskID, int eDeviceID, int nDaskIndex);

		[DispId(7)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool LoadTask([In, MarshalAs(UnmanagedType.BStr)] string lpszTaskName);

		[DispId(8)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void EndTask();

		[DispId(9)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern int EnableSingleChannel(int nChannelNum);

		[DispId(10)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern int Config();

		[DispId(11)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern int Start();

		[DispId(12)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern int Stop();

		[DispId(13)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern int SetDProperty([In, MarshalAs(UnmanagedType.BStr)] string PropertyName, [In, MarshalAs(UnmanagedType.Struct)] object vValue);

		/// <summary>
		/// The result comes back as a VARIANT and is handed over as an object, so callers must cast
		/// it to the type they expect.
		/// </summary>
		[DispId(14)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetDProperty([In, MarshalAs(UnmanagedType.BStr)] string PropertyName);

		[DispId(15)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern int SetChannelProperty([In] int ChannelNum, [In, MarshalAs(UnmanagedType.BStr)] string ChannelProperty, [MarshalAs(UnmanagedType.Struct)] object Value);

		[DispId(16)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetChannelProperty([In] int ChannelNum, [In, MarshalAs(UnmanagedType.BStr)] string ChannelProperty);

		
		/// <summary>
		/// The data comes back as one VARIANT-marshalled object; the type of its contents is
		/// decided by the engine, not by this declaration.
		/// </summary>
		[DispId(17)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object Read();

		[DispId(18)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern int Write([In, MarshalAs(UnmanagedType.Struct)] object vData);

		[DispId(19)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool ShowInstantTestPanel([In] bool IsModalDialog, [In, MarshalAs(UnmanagedType.BStr)] string Caption);

		[DispId(20)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void ShowPropertyPage();

		/// <summary>
		/// The runtime backs these events with the provider named on _IDAQPilotEngineEvents_Event,
		/// so each handler added here becomes its own advised sink.
		/// </summary>
		public virtual extern event _IDAQPilotEngineEvents_DAQPilotErrorEventHandler DAQPilotError;

		public virtual extern event _IDAQPilotEngineEvents_DataArrivalEventHandler DataArrival;

		public virtual extern event _IDAQPilotEngineEvents_UpdateDataEventHandler UpdateData;

		public virtual extern event _IDAQPilotEngineEvents_SendCompleteEventHandler SendComplete;

		public virtual extern event _IDAQPilotEngineEvents_TimerInterruptEventHandler TimerInterrupt;
}

/// <summary>
/// The engine's object as the program uses it: its methods and its events.
/// </summary>
[Guid("76A90292-45F2-47C5-8685-36841550290E")]
[CoClass(typeof(DAQPilotClass))]
[ComImport()]
public interface DAQPilot : IDAQPilotEngine, _IDAQPilotEngineEvents_Event
{
}

/// <summary>
/// The engine's events as .NET events; each one is added and removed through the provider.
/// </summary>
[ComEventInterface(typeof(_IDAQPilotEngineEvents), typeof(_IDAQPilotEngineEvents_EventProvider))]
[TypeLibType(TypeLibTypeFlags.FHidden)]
[ComVisible(false)]
public interface _IDAQPilotEngineEvents_Event
{
	/// <summary>
	/// Each event uses the delegate type that matches the dispatch method with the same name in
	/// _IDAQPilotEngineEvents.
	/// </summary>
	event _IDAQPilotEngineEvents_DAQPilotErrorEventHandler DAQPilotError;

	event _IDAQPilotEngineEvents_DataArrivalEventHandler DataArrival;

	event _IDAQPilotEngineEvents_UpdateDataEventHandler UpdateData;

	event _IDAQPilotEngineEvents_SendCompleteEventHandler SendComplete;

	event _IDAQPilotEngineEvents_TimerInterruptEventHandler TimerInterrupt;
}

/// <summary>
/// Dual interface: FDual with FDispatchable lets callers bind either by vtable or by the DispIds
/// below, and DAQPilot carries this same Guid.
/// </summary>
[Guid("76A90292-45F2-47C5-8685-36841550290E")]
[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
[ComImport()]
public interface IDAQPilotEngine
{
	/// <summary>
	/// DispIds here start at 6 and match those on DAQPilotClass; a call dispatched by ID depends on
	/// these numbers agreeing with the engine.
	/// </summary>
	[DispId(6)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	bool CreateTask(int nSubTaskID, int eDeviceID, int nDaskIndex);

	[DispId(7)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	bool LoadTask([In, MarshalAs(UnmanagedType.BStr)] string lpszTaskName);

	[DispId(8)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	void EndTask();

	[DispId(9)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	int EnableSingleChannel(int nChannelNum);

	[DispId(10)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	int Config();

	[DispId(11)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	int Start();

	[DispId(12)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	int Stop();

	[DispId(13)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	int SetDProperty([In, MarshalAs(UnmanagedType.BStr)] string PropertyName, [In, MarshalAs(UnmanagedType.Struct)] object vValue);

	[DispId(14)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	[return: MarshalAs(UnmanagedType.Struct)]
	object GetDProperty([In, MarshalAs(UnmanagedType.BStr)] string PropertyName);

	[DispId(15)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	int SetChannelProperty([In] int ChannelNum, [In, MarshalAs(UnmanagedType.BStr)] string ChannelProperty, [MarshalAs(UnmanagedType.Struct)] object Value);

	[DispId(16)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	[return: MarshalAs(UnmanagedType.Struct)]
	object GetChannelProperty([In] int ChannelNum, [In, MarshalAs(UnmanagedType.BStr)] string ChannelProperty);

	[DispId(17)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	[return: MarshalAs(UnmanagedType.Struct)]
	object Read();

	[DispId(18)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	int Write([In, MarshalAs(UnmanagedType.Struct)] object vData);

	[DispId(19)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	bool ShowInstantTestPanel([In] bool IsModalDialog, [In, MarshalAs(UnmanagedType.BStr)] string Caption);

	[DispId(20)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	void ShowPropertyPage();
}

/// <summary>
/// Outgoing dispatch interface the engine calls on each advised sink; the sink helper implements
/// it, and the DispIds 1 to 5 are how the engine picks the method.
/// </summary>
[TypeLibType(TypeLibTypeFlags.FDispatchable)]
[Guid("E1EE88C8-4BFD-4D56-BE5C-7085F7EE8BB2")]
[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
[ComImport()]
public interface _IDAQPilotEngineEvents
{
	[DispId(1)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	void DAQPilotError([In] int ErrorCode, [In, MarshalAs(UnmanagedType.BStr)] string ErrorString);

	/// <summary>
	/// Both ref parameters are VARIANTs, which is why the sink helper and the delegates take them
	/// as ref object.
	/// </summary>
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	[DispId(2)]
	void DataArrival([In] int NumberOfChannel, [In, MarshalAs(UnmanagedType.Struct)] ref object ChNumList, [In, MarshalAs(UnmanagedType.Struct)] ref object Data);

	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	[DispId(3)]
	void UpdateData([In] int NumberOfChannel, [In, MarshalAs(UnmanagedType.Struct)] ref object ChNumList, [In, MarshalAs(UnmanagedType.Struct)] ref object Data);

	[DispId(4)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	void SendComplete();

	[DispId(5)]
	[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
	void TimerInterrupt();
}
}
