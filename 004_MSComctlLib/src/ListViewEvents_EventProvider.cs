/*
 * Bridges COM connection-point events of a list view to .NET delegates. The constructor stores a
 * connection-point container. The first handler added for any event calls Init, which looks up one
 * connection point by a fixed interface GUID and creates the list of sink helpers. Every add_
 * method creates a fresh ListViewEvents_SinkHelper, advises it on that connection point, stores
 * the returned cookie and the handler in the sink, and appends the sink to the list. Every remove_
 * method finds the first sink holding an equal handler of the same kind, drops it and unadvises
 * its cookie; when the last sink goes, the connection point and the list are set back to null so a
 * later add runs Init again. All add and remove calls lock on the instance, so the list and
 * connection point change under one lock.
 */
using System;
namespace MSComctlLib
{
	//
	// ListViewEvents_EventProvider
	//
	internal sealed partial class ListViewEvents_EventProvider : ListViewEvents_Event, IDisposable
	{
		/// <summary>
		/// Set by the constructor; only Init reads it, to find the connection point.
		/// </summary>
		private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Holds one ListViewEvents_SinkHelper per added handler, in the order they were added. It
		/// is null before the first add and again after the last removal, which is why every
		/// remove_ method checks it first.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// The single connection point that all sinks are advised on; null doubles as the "not set
		/// up" flag that the add_ methods test before calling Init.
		/// </summary>
		private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;

		/// <summary>
		/// Runs only when m_ConnectionPoint is null and the instance lock is held, as the add_
		/// methods ensure. It replaces the sink list, so running it while sinks were registered
		/// would lose their cookies.
		/// </summary>
		private void Init()
		{
			System.Runtime.InteropServices.UCOMIConnectionPoint tempCP=null;
			// Interface GUID of the event source whose connection point is requested; it is a
			// local because FindConnectionPoint takes it by ref.
			System.Guid tempGuid = new System.Guid(new byte[]{74,240,209,189,139,133,209,17,177,106,0,192,240,40,54,40});
			// Asks the container for the connection point of that interface; the result arrives
			// through the out parameter and is copied to the field only after the call returns.
			m_ConnectionPointContainer.FindConnectionPoint(
				ref tempGuid,
				out tempCP);
			m_ConnectionPoint = tempCP;
			// A fresh, empty list; no sinks are discarded here because Init only runs when no
			// connection exists.
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		//
		// ListViewEvents_Event Members
		//
		#region ListViewEvents_Event implementation
		public void add_ItemCheck(ListViewEvents_ItemCheckEventHandler value)
		{
			// Each handler gets its own sink and its own Advise, so adding two handlers makes two
			// registrations with two cookies. The lock keeps Init, Advise and the list append from
			// interleaving with other add_ or remove_ calls.
			lock (this)
			{
				// True on the very first add and again after the last handler was removed.
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				// Advise registers the sink with the COM source and returns a cookie that
				// identifies this one registration, so the matching remove_ call can unadvise
				// exactly this sink.
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				// Only this delegate field of the sink is set, so the sink carries the ItemCheck
				// handler alone and only remove_ItemCheck can find it.
				aSink.m_ItemCheckDelegate = value;
				// Appended after Advise returned; if Advise throws, the list is left unchanged.
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// Undoes one add_ItemCheck. A handler added twice sits in two sinks and one call removes
		/// only the first, so it must be removed twice.
		/// </summary>
		public void remove_ItemCheck(ListViewEvents_ItemCheckEventHandler value)
		{
			lock (this)
			{
				// A null list means no handler of any kind is registered, so there is nothing to
				// unadvise.
				if (m_aEventSinkHelpers == null) return;
				// Count before removal; the loop breaks right after the one removal, so iterating
				// to this fixed bound never reads past the shortened list.
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					// Sinks holding other events have null here and are skipped. Delegate ==
					// compares target and method, so a new delegate built from the same method and
					// object still matches; a null value never matches because of the first test.
					if (((aSink.m_ItemCheckDelegate!=null)&&(aSink.m_ItemCheckDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						// Unadvise with the cookie saved at add time ends that COM registration,
						// so the source stops calling this sink.
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						// aUBnd is the count before RemoveAt, so 1 means the list is now empty.
						// Example: with two handlers Count is 2 and the first removal keeps the
						// connection; the second removal sees aUBnd 1 and resets both fields.
						if (aUBnd==1)
						{
							// With the connection point null, the next add_ call runs Init again
							// and gets a new list.
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Same registration path as add_ItemCheck, but the handler goes into
		/// m_OLEDragDropDelegate; sinks for every event share the one connection point from Init.
		/// </summary>
		public void add_OLEDragDrop(ListViewEvents_OLEDragDropEventHandler value)
		{
			lock (this)
			{
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				aSink.m_OLEDragDropDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// Compares only m_OLEDragDropDelegate, so a handler added through another add_ method is
		/// not found here and the call changes nothing.
		/// </summary>
		public void remove_OLEDragDrop(ListViewEvents_OLEDragDropEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_OLEDragDropDelegate!=null)&&(aSink.m_OLEDragDropDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_OLEDragOver(ListViewEvents_OLEDragOverEventHandler value)
		{
			lock (this)
			{
				// Tests the connection point rather than the list; both are set in Init and
				// cleared together, so either tells whether setup is needed.
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				aSink.m_OLEDragOverDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// A handler that was never added runs the loop to its end without a match, leaving the
		/// list and the connection untouched.
		/// </summary>
		public void remove_OLEDragOver(ListViewEvents_OLEDragOverEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_OLEDragOverDelegate!=null)&&(aSink.m_OLEDragOverDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_OLECompleteDrag(ListViewEvents_OLECompleteDragEventHandler value)
		{
			lock (this)
			{
				if (m_ConnectionPoint==null)
					Init();

				// A new sink is made on every call even when others exist, so the number of COM
				// registrations equals the number of added handlers.
				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				aSink.m_OLECompleteDragDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		public void remove_OLECompleteDrag(ListViewEvents_OLECompleteDragEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_OLECompleteDragDelegate!=null)&&(aSink.m_OLECompleteDragDelegate==value)))
					{
						// The sink leaves the list before Unadvise is called with its cookie.
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_OLESetData(ListViewEvents_OLESetDataEventHandler value)
		{
			lock (this)
			{
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				// Example: adding a Click and then an OLESetData handler gives two sinks, each
				// with one delegate set and its own cookie.
				aSink.m_OLESetDataDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// In that example removing the OLESetData handler sees aUBnd 2, so the Click sink keeps
		/// the connection alive.
		/// </summary>
		public void remove_OLESetData(ListViewEvents_OLESetDataEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_OLESetDataDelegate!=null)&&(aSink.m_OLESetDataDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_OLEGiveFeedback(ListViewEvents_OLEGiveFeedbackEventHandler value)
		{
			lock (this)
			{
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				// The cookie is stored on the sink before the sink is listed, so every listed sink
				// already has the cookie its removal needs.
				aSink.m_OLEGiveFeedbackDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// Only the first equal OLEGiveFeedback delegate is removed; break ends the search even if
		/// later sinks hold the same handler.
		/// </summary>
		public void remove_OLEGiveFeedback(ListViewEvents_OLEGiveFeedbackEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_OLEGiveFeedbackDelegate!=null)&&(aSink.m_OLEGiveFeedbackDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_OLEStartDrag(ListViewEvents_OLEStartDragEventHandler value)
		{
			lock (this)
			{
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				// Sets m_OLEStartDragDelegate; the other delegate fields of this sink stay null.
				aSink.m_OLEStartDragDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// The cast back from the untyped ArrayList is safe only because every add_ method stores
		/// ListViewEvents_SinkHelper objects.
		/// </summary>
		public void remove_OLEStartDrag(ListViewEvents_OLEStartDragEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_OLEStartDragDelegate!=null)&&(aSink.m_OLEStartDragDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_DblClick(ListViewEvents_DblClickEventHandler value)
		{
			lock (this)
			{
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				// Adding the same DblClick handler twice advises two sinks, so the handler is
				// reached through two registrations.
				aSink.m_DblClickDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// After the last sink of any kind is removed here, a later add for any event runs Init
		/// again.
		/// </summary>
		public void remove_DblClick(ListViewEvents_DblClickEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_DblClickDelegate!=null)&&(aSink.m_DblClickDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_Click(ListViewEvents_ClickEventHandler value)
		{
			lock (this)
			{
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				// Sinks for Click are appended after any sinks already listed, so removal scans
				// them in order of adding.
				aSink.m_ClickDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// Removal walks from index 0, so of two equal Click handlers the one added first goes
		/// first.
		/// </summary>
		public void remove_Click(ListViewEvents_ClickEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_ClickDelegate!=null)&&(aSink.m_ClickDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_MouseUp(ListViewEvents_MouseUpEventHandler value)
		{
			lock (this)
			{
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				// Stores the MouseUp handler; the sink for it is separate from any MouseDown or
				// MouseMove sink.
				aSink.m_MouseUpDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// A MouseUp handler cannot be removed through remove_MouseDown, because each remove_
		/// method compares its own delegate field.
		/// </summary>
		public void remove_MouseUp(ListViewEvents_MouseUpEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_MouseUpDelegate!=null)&&(aSink.m_MouseUpDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_MouseMove(ListViewEvents_MouseMoveEventHandler value)
		{
			lock (this)
			{
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				// Like the other add_ methods, this holds the instance lock across the Advise call
				// into the COM source.
				aSink.m_MouseMoveDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// Holds the instance lock across Unadvise as well, so add_ and remove_ calls never
		/// overlap.
		/// </summary>
		public void remove_MouseMove(ListViewEvents_MouseMoveEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_MouseMoveDelegate!=null)&&(aSink.m_MouseMoveDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_MouseDown(ListViewEvents_MouseDownEventHandler value)
		{
			lock (this)
			{
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				// Stores the MouseDown handler and makes one more registration on the shared
				// connection point.
				aSink.m_MouseDownDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// The early return on a null list also covers a remove_MouseDown call made before any add.
		/// </summary>
		public void remove_MouseDown(ListViewEvents_MouseDownEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_MouseDownDelegate!=null)&&(aSink.m_MouseDownDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_KeyPress(ListViewEvents_KeyPressEventHandler value)
		{
			lock (this)
			{
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				// The KeyPress handler is kept in the sink alone; dispatch to it belongs to the
				// sink helper.
				aSink.m_KeyPressDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// Example: with KeyPress, KeyUp and KeyDown handlers listed, removing the KeyPress one
		/// sees aUBnd 3 and leaves the connection in place.
		/// </summary>
		public void remove_KeyPress(ListViewEvents_KeyPressEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_KeyPressDelegate!=null)&&(aSink.m_KeyPressDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_KeyUp(ListViewEvents_KeyUpEventHandler value)
		{
			lock (this)
			{
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				// Stores the KeyUp handler with a fresh cookie from Advise.
				aSink.m_KeyUpDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// Only the matched sink is unadvised; the other sinks on the connection point keep their
		/// registrations.
		/// </summary>
		public void remove_KeyUp(ListViewEvents_KeyUpEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_KeyUpDelegate!=null)&&(aSink.m_KeyUpDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_KeyDown(ListViewEvents_KeyDownEventHandler value)
		{
			lock (this)
			{
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				// Stores the KeyDown handler; after a full reset, this call runs Init first and
				// then advises on the new connection point.
				aSink.m_KeyDownDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// If this removes the last listed sink, the connection point reference is dropped and the
		/// list becomes null.
		/// </summary>
		public void remove_KeyDown(ListViewEvents_KeyDownEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_KeyDownDelegate!=null)&&(aSink.m_KeyDownDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_ItemClick(ListViewEvents_ItemClickEventHandler value)
		{
			lock (this)
			{
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				// Stores the ItemClick handler; it is separate from any Click handler sink.
				aSink.m_ItemClickDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// Removing an ItemClick handler leaves Click handlers untouched, since they live in
		/// another delegate field.
		/// </summary>
		public void remove_ItemClick(ListViewEvents_ItemClickEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_ItemClickDelegate!=null)&&(aSink.m_ItemClickDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_ColumnClick(ListViewEvents_ColumnClickEventHandler value)
		{
			lock (this)
			{
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				// Stores the ColumnClick handler in its own sink.
				aSink.m_ColumnClickDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// Matches with delegate equality, so removing with the same method on a different target
		/// object does not match.
		/// </summary>
		public void remove_ColumnClick(ListViewEvents_ColumnClickEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_ColumnClickDelegate!=null)&&(aSink.m_ColumnClickDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_AfterLabelEdit(ListViewEvents_AfterLabelEditEventHandler value)
		{
			lock (this)
			{
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				// Stores the AfterLabelEdit handler in its own sink, advised like the others.
				aSink.m_AfterLabelEditDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// Removal of the AfterLabelEdit handler follows the same first-match, unadvise,
		/// reset-on-last order.
		/// </summary>
		public void remove_AfterLabelEdit(ListViewEvents_AfterLabelEditEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_AfterLabelEditDelegate!=null)&&(aSink.m_AfterLabelEditDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_BeforeLabelEdit(ListViewEvents_BeforeLabelEditEventHandler value)
		{
			lock (this)
			{
				if (m_ConnectionPoint==null)
					Init();

				ListViewEvents_SinkHelper aSink = new ListViewEvents_SinkHelper();
				int aCookie = 0;
				m_ConnectionPoint.Advise(aSink, out aCookie);
				aSink.m_dwCookie = aCookie;
				// Stores the BeforeLabelEdit handler in its own sink.
				aSink.m_BeforeLabelEditDelegate = value;
				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// Stops after the first matching BeforeLabelEdit sink; the count-before-removal check
		/// decides whether the connection is reset.
		/// </summary>
		public void remove_BeforeLabelEdit(ListViewEvents_BeforeLabelEditEventHandler value)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers == null) return;
				int aUBnd = m_aEventSinkHelpers.Count;
				int aIndex;
				for(aIndex=0;aIndex<aUBnd;aIndex=aIndex+1)
				{
					ListViewEvents_SinkHelper aSink = (ListViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];
					if (((aSink.m_BeforeLabelEditDelegate!=null)&&(aSink.m_BeforeLabelEditDelegate==value)))
					{
						m_aEventSinkHelpers.RemoveAt(aIndex);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aUBnd==1)
						{
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		#endregion

		/// <summary>
		/// No connection is made here; the first add_ call does that through Init.
		/// </summary>
		public ListViewEvents_EventProvider(object pUnkCP)
		{
			// The cast needs an object that implements the container interface and throws
			// InvalidCastException otherwise; a null argument stays null until Init uses it.
			m_ConnectionPointContainer = (System.Runtime.InteropServices.UCOMIConnectionPointContainer)pUnkCP;
		}

		#region IDisposable Members

		public void Dispose()
		{
			// Finalize is looked up on object and invoked on this instance; invoking a virtual
			// method by reflection dispatches to the most derived override, so any finalizer this
			// instance has runs now. Dispose itself does not touch the sink list or the connection
			// point.
			typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
			// Keeps the garbage collector from running the finalizer a second time.
			GC.SuppressFinalize(this);
		}

		#endregion
	}

} // end of root namespace
