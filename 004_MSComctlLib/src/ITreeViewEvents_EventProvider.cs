namespace MSComctlLib {
using System;
using System.Threading;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Collections;

/// <summary>
/// ITreeViewEvents_EventProvider connects ITreeViewEvents events through IConnectionPoint 
/// </summary>
internal sealed partial class ITreeViewEvents_EventProvider : ITreeViewEvents_Event, IDisposable
{

    /// <summary>
    /// maintain a local copy of the connection point container 
    /// the events come from.
    /// </summary>
	private UCOMIConnectionPointContainer m_ConnectionPointContainer = null;

    /// <summary>
    /// maintain a list of the event sink helpers to implement our multi-cast behavior
    /// </summary>
	private ArrayList m_aEventSinkHelpers = null;

    /// <summary> 
    /// our IConnectionPoint object
    /// </summary>
	private UCOMIConnectionPoint m_ConnectionPoint = null;

    /// <summary>
    /// Initialize the connection to IConnectionPoint 
    /// </summary>
	private void Init()
	{
		// Find the connection point for
		// our events
		UCOMIConnectionPoint pICP = null;
		// This is the interface id of the outgoing event interface; FindConnectionPoint matches on
		// it.
		Guid Riid = new Guid(0xC74190B5, 0x8589, 0x11D1, 0xB1, 0x6A, 0x00, 0xC0, 0xF0, 0x28, 0x36, 0x28);
		// This call throws when the container has no connection point for this id.
		// m_ConnectionPoint then stays null, so the next add tries again.
		m_ConnectionPointContainer.FindConnectionPoint(ref Riid, out pICP);
		m_ConnectionPoint = pICP;

        // create an array to maintain our sink list
		m_aEventSinkHelpers = new ArrayList();
	}

    /// <summary>
    /// Connect OLEDragDrop to the provider
    /// </summary>
	public void add_OLEDragDrop(ITreeViewEvents_OLEDragDropEventHandler aDelegate)
	{
		// Locks on the provider instance, so every add and remove is serialized with the others
		// and with any other code that locks the same object.
		Monitor.Enter(this);
		try 
		{
			// Connecting is lazy: the constructor does no lookup, and this runs again after the
			// last remove.
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// Each handler gets its own sink and its own Advise, so n handlers make n connections.
			// The cookie is the only handle Unadvise accepts. If Advise throws, nothing has been
			// added to the list yet.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			// Only this event's field is set, which is what lets remove_OLEDragDrop find this
			// helper by its delegate.
			aEventSinkHelper.m_OLEDragDropDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			// Releasing the lock in finally frees it even when Init or Advise throws.
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove OLEDragDrop from the provider's list
    /// </summary>
	public void remove_OLEDragDrop(ITreeViewEvents_OLEDragDropEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				// Delegate Equals compares target and method, so a separately built but equal
				// delegate also matches. Helpers registered for other events hold null here and
				// are skipped. A helper added with a null delegate is therefore never matched.
				if (aEventSinkHelper.m_OLEDragDropDelegate != null 
                    && aEventSinkHelper.m_OLEDragDropDelegate.Equals(aDelegate))
				{
					// The helper leaves the list before Unadvise runs, so if Unadvise throws, the
					// list no longer holds it.
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// aCount is the size before RemoveAt, so 1 means the list is now empty. With
					// two helpers aCount is 2 and both fields stay set.
					if (aCount == 1)
					{
						// With the connection point dropped, the next add calls Init again. Init
						// looks the point up afresh from m_ConnectionPointContainer, which is
						// never cleared, and starts a new list.
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					// The break is required because RemoveAt shrinks the list while aCount keeps
					// the old size, so going on would read past the end. It also means only the
					// first equal handler is removed, so a delegate added twice needs two removes.
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect OLEDragOver to the provider
    /// </summary>
	public void add_OLEDragOver(ITreeViewEvents_OLEDragOverEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler, as in add_OLEDragDrop; the cookie is kept for
			// remove_OLEDragOver.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_OLEDragOverDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove OLEDragOver from the provider's list
    /// </summary>
	public void remove_OLEDragOver(ITreeViewEvents_OLEDragOverEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_OLEDragOverDelegate != null 
                    && aEventSinkHelper.m_OLEDragOverDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// Last handler gone, so the connection point and list are dropped and the next
					// add reconnects.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect OLECompleteDrag to the provider
    /// </summary>
	public void add_OLECompleteDrag(ITreeViewEvents_OLECompleteDragEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_OLECompleteDrag.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_OLECompleteDragDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove OLECompleteDrag from the provider's list
    /// </summary>
	public void remove_OLECompleteDrag(ITreeViewEvents_OLECompleteDragEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_OLECompleteDragDelegate != null 
                    && aEventSinkHelper.m_OLECompleteDragDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect OLESetData to the provider
    /// </summary>
	public void add_OLESetData(ITreeViewEvents_OLESetDataEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_OLESetData.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_OLESetDataDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove OLESetData from the provider's list
    /// </summary>
	public void remove_OLESetData(ITreeViewEvents_OLESetDataEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_OLESetDataDelegate != null 
                    && aEventSinkHelper.m_OLESetDataDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect OLEGiveFeedback to the provider
    /// </summary>
	public void add_OLEGiveFeedback(ITreeViewEvents_OLEGiveFeedbackEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_OLEGiveFeedback.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_OLEGiveFeedbackDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove OLEGiveFeedback from the provider's list
    /// </summary>
	public void remove_OLEGiveFeedback(ITreeViewEvents_OLEGiveFeedbackEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_OLEGiveFeedbackDelegate != null 
                    && aEventSinkHelper.m_OLEGiveFeedbackDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect OLEStartDrag to the provider
    /// </summary>
	public void add_OLEStartDrag(ITreeViewEvents_OLEStartDragEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_OLEStartDrag.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_OLEStartDragDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove OLEStartDrag from the provider's list
    /// </summary>
	public void remove_OLEStartDrag(ITreeViewEvents_OLEStartDragEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_OLEStartDragDelegate != null 
                    && aEventSinkHelper.m_OLEStartDragDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect NodeCheck to the provider
    /// </summary>
	public void add_NodeCheck(ITreeViewEvents_NodeCheckEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_NodeCheck.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_NodeCheckDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove NodeCheck from the provider's list
    /// </summary>
	public void remove_NodeCheck(ITreeViewEvents_NodeCheckEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_NodeCheckDelegate != null 
                    && aEventSinkHelper.m_NodeCheckDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect DblClick to the provider
    /// </summary>
	public void add_DblClick(ITreeViewEvents_DblClickEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_DblClick.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_DblClickDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove DblClick from the provider's list
    /// </summary>
	public void remove_DblClick(ITreeViewEvents_DblClickEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_DblClickDelegate != null 
                    && aEventSinkHelper.m_DblClickDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect Click to the provider
    /// </summary>
	public void add_Click(ITreeViewEvents_ClickEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_Click.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_ClickDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove Click from the provider's list
    /// </summary>
	public void remove_Click(ITreeViewEvents_ClickEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_ClickDelegate != null 
                    && aEventSinkHelper.m_ClickDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect MouseUp to the provider
    /// </summary>
	public void add_MouseUp(ITreeViewEvents_MouseUpEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_MouseUp.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_MouseUpDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove MouseUp from the provider's list
    /// </summary>
	public void remove_MouseUp(ITreeViewEvents_MouseUpEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_MouseUpDelegate != null 
                    && aEventSinkHelper.m_MouseUpDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect MouseMove to the provider
    /// </summary>
	public void add_MouseMove(ITreeViewEvents_MouseMoveEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_MouseMove.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_MouseMoveDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove MouseMove from the provider's list
    /// </summary>
	public void remove_MouseMove(ITreeViewEvents_MouseMoveEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_MouseMoveDelegate != null 
                    && aEventSinkHelper.m_MouseMoveDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect MouseDown to the provider
    /// </summary>
	public void add_MouseDown(ITreeViewEvents_MouseDownEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_MouseDown.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_MouseDownDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove MouseDown from the provider's list
    /// </summary>
	public void remove_MouseDown(ITreeViewEvents_MouseDownEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_MouseDownDelegate != null 
                    && aEventSinkHelper.m_MouseDownDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect KeyPress to the provider
    /// </summary>
	public void add_KeyPress(ITreeViewEvents_KeyPressEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_KeyPress.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_KeyPressDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove KeyPress from the provider's list
    /// </summary>
	public void remove_KeyPress(ITreeViewEvents_KeyPressEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_KeyPressDelegate != null 
                    && aEventSinkHelper.m_KeyPressDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect KeyUp to the provider
    /// </summary>
	public void add_KeyUp(ITreeViewEvents_KeyUpEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_KeyUp.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_KeyUpDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove KeyUp from the provider's list
    /// </summary>
	public void remove_KeyUp(ITreeViewEvents_KeyUpEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_KeyUpDelegate != null 
                    && aEventSinkHelper.m_KeyUpDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect KeyDown to the provider
    /// </summary>
	public void add_KeyDown(ITreeViewEvents_KeyDownEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_KeyDown.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_KeyDownDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove KeyDown from the provider's list
    /// </summary>
	public void remove_KeyDown(ITreeViewEvents_KeyDownEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_KeyDownDelegate != null 
                    && aEventSinkHelper.m_KeyDownDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect NodeClick to the provider
    /// </summary>
	public void add_NodeClick(ITreeViewEvents_NodeClickEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_NodeClick.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_NodeClickDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove NodeClick from the provider's list
    /// </summary>
	public void remove_NodeClick(ITreeViewEvents_NodeClickEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_NodeClickDelegate != null 
                    && aEventSinkHelper.m_NodeClickDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect Expand to the provider
    /// </summary>
	public void add_Expand(ITreeViewEvents_ExpandEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_Expand.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_ExpandDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove Expand from the provider's list
    /// </summary>
	public void remove_Expand(ITreeViewEvents_ExpandEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_ExpandDelegate != null 
                    && aEventSinkHelper.m_ExpandDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect Collapse to the provider
    /// </summary>
	public void add_Collapse(ITreeViewEvents_CollapseEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_Collapse.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_CollapseDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove Collapse from the provider's list
    /// </summary>
	public void remove_Collapse(ITreeViewEvents_CollapseEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_CollapseDelegate != null 
                    && aEventSinkHelper.m_CollapseDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect AfterLabelEdit to the provider
    /// </summary>
	public void add_AfterLabelEdit(ITreeViewEvents_AfterLabelEditEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_AfterLabelEdit.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_AfterLabelEditDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove AfterLabelEdit from the provider's list
    /// </summary>
	public void remove_AfterLabelEdit(ITreeViewEvents_AfterLabelEditEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_AfterLabelEditDelegate != null 
                    && aEventSinkHelper.m_AfterLabelEditDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Connect BeforeLabelEdit to the provider
    /// </summary>
	public void add_BeforeLabelEdit(ITreeViewEvents_BeforeLabelEditEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_ConnectionPoint == null)
			{
				Init();
			}

			// let's create an event sink helper
			ITreeViewEvents_SinkHelper aEventSinkHelper= new ITreeViewEvents_SinkHelper();

			// Have our connection point Advise our aEventSinkHelper
			int aCookie = 0;
			// One Advise per handler; the cookie is kept for remove_BeforeLabelEdit.
			m_ConnectionPoint.Advise(aEventSinkHelper, out aCookie);

			// let's fillin the event sink helpers fields
			aEventSinkHelper.m_dwCookie = aCookie;
			aEventSinkHelper.m_BeforeLabelEditDelegate = aDelegate;

			// add the helper to our list
			m_aEventSinkHelpers.Add(aEventSinkHelper);
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Remove BeforeLabelEdit from the provider's list
    /// </summary>
	public void remove_BeforeLabelEdit(ITreeViewEvents_BeforeLabelEditEventHandler aDelegate)
	{
		Monitor.Enter(this);
		try 
		{
			if (m_aEventSinkHelpers == null) return;
			int aCount = m_aEventSinkHelpers.Count;
			for (int aIndex = 0; aIndex<aCount; aIndex++)
			{
				ITreeViewEvents_SinkHelper aEventSinkHelper = 
					(ITreeViewEvents_SinkHelper)m_aEventSinkHelpers[aIndex];

				if (aEventSinkHelper.m_BeforeLabelEditDelegate != null 
                    && aEventSinkHelper.m_BeforeLabelEditDelegate.Equals(aDelegate))
				{
					m_aEventSinkHelpers.RemoveAt(aIndex);
					m_ConnectionPoint.Unadvise(aEventSinkHelper.m_dwCookie);
					// The list is empty now, so both fields go null and the next add calls Init.
					if (aCount == 1)
					{
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
					}
					break;
				}
			}
		}
		finally 
		{
			Monitor.Exit(this);
		}
	}

    /// <summary>
    /// Constructor for the ITreeViewEvents_EventProvider object.
    /// </summary>
    /// <param name="aContainer"> container of the connection point object</param>
	public ITreeViewEvents_EventProvider(object aContainer)
	{
        // The cast throws InvalidCastException when aContainer does not implement the container
        // interface. No connection is made until the first add.
        m_ConnectionPointContainer = (UCOMIConnectionPointContainer)aContainer;
	}

    /// <summary>
    /// Dispose method
    /// </summary>
    public void Dispose()
	{
		// Runs the type's Finalize method now, on the calling thread, through reflection. An
		// exception raised inside it reaches the caller wrapped in TargetInvocationException.
		GetType().GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
		// This comes after the call so the collector does not run Finalize a second time. If the
		// call above throws, this line is skipped and Finalize stays registered.
		GC.SuppressFinalize(this);
	}
}
}
