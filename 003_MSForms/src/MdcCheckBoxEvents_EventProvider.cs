/*
 * Lets managed code subscribe to events raised by a COM object through one of its connection
 * points. The constructor keeps the object as an IConnectionPointContainer. The first add_ call
 * runs Init, which finds the connection point for one event interface and creates the list of
 * sinks. Each add_ call creates its own sink helper that holds only that one handler, advises it
 * and keeps it in the list together with its cookie. Each remove_ call finds the first sink whose
 * delegate of that kind equals the handler, drops it and unadvises it. When the last sink goes,
 * the connection point and the list are reset to null, so the next add_ starts over with Init. All
 * add_ and remove_ methods lock on this instance.
 */
namespace MSForms {
    using System;
    using System.Threading;
    using Microsoft.Win32;
    using System.Runtime.InteropServices;
    using System.Collections;
    using System.Runtime.InteropServices.ComTypes;

    #pragma warning disable 1591

    [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.MSInternal", "CA902:DoNotAllowPublicTypesToDeriveFromShipped2_0")]
    internal sealed partial class MdcCheckBoxEvents_EventProvider : MdcCheckBoxEvents_Event, IDisposable {
        /// <summary>
        /// Set once by the constructor and never cleared, so Init can look up the connection point
        /// again after the last handler has been removed.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per subscribed handler, in the order they were added; it is null
        /// before the first add_ call and again after the last sink is removed.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means either not yet set up or torn down; every add_ call tests this field to
        /// decide whether Init must run.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        [ System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Usage", "CA1804:RemoveUnusedLocals", MessageId="ConnectionPoint") ]
        private void Init()  {
           IConnectionPoint tmp_ConnectionPoint = null;
           // Interface ID of the event interface whose connection point is requested, built from
           // its raw 16-byte form.
           Guid tmp_EventIid = new Guid(new Byte[] {
               66,29,210,139,66,236,206,17,158,13,0,170,0,96,2,243
           });
           // A failure reported by the container surfaces through COM interop as an exception,
           // which propagates out of the calling add_ method before either field below is
           // assigned.
           m_ConnectionPointContainer.FindConnectionPoint(ref tmp_EventIid, out tmp_ConnectionPoint);
           m_ConnectionPoint = tmp_ConnectionPoint;
           // Each run of Init starts with a new, empty list.
           m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Each call adds one sink, so adding the same handler twice advises twice and the handler
        /// runs twice per event; each copy then needs its own remove_MouseUp.
        /// </summary>
        public void add_MouseUp(MdcCheckBoxEvents_MouseUpEventHandler  handler)  {
           // Monitor on this serialises all add_ and remove_ calls on this provider, so the list,
           // the connection point and Init are never changed by two of these calls at once.
           Monitor.Enter(this);
           try {
              // The setup is lazy: the connection point is looked up on the first subscription and
              // again on the first one after a teardown.
              if (m_ConnectionPoint == null)
                 Init();
              MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = new MdcCheckBoxEvents_SinkHelper();
              int tmp_Cookie;
              // Advise hooks the new sink to the event source and returns the cookie that Unadvise
              // needs later; if it throws, the sink never enters the list.
              m_ConnectionPoint.Advise(tmp_SinkHelper, out tmp_Cookie);
              tmp_SinkHelper.m_dwCookie = tmp_Cookie;
              // The sink carries only this handler, so each subscription has its own connection
              // and its own cookie.
              tmp_SinkHelper.m_MouseUpDelegate = handler;  
              // The list entry keeps the sink and its cookie together for the matching remove_
              // call.
              m_aEventSinkHelpers.Add(tmp_SinkHelper);
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// Removes at most one subscription: the first sink, in the order added, whose MouseUp
        /// delegate equals the handler. A handler that was never added, or a null handler, leaves
        /// everything unchanged.
        /// </summary>
        public void remove_MouseUp(MdcCheckBoxEvents_MouseUpEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              // Nothing has been added since setup or since the last teardown, so there is nothing
              // to remove.
              if (m_aEventSinkHelpers == null) return;
              // count is the size before any removal. The loop exits right after the single
              // RemoveAt, so the list shrinking never moves an index the loop still uses.
              int count = m_aEventSinkHelpers.Count;
              for (int index = 0;  index < count;  index++) {
                 MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = (MdcCheckBoxEvents_SinkHelper)m_aEventSinkHelpers[index];
                 // Sinks created for other events have a null MouseUp delegate and are skipped.
                 // Equals on delegates compares target and method, so a new delegate built from
                 // the same method and object still matches.
                 if ( tmp_SinkHelper.m_MouseUpDelegate != null &&  tmp_SinkHelper.m_MouseUpDelegate.Equals(handler)) {
                    // The entry leaves the list before Unadvise, so if Unadvise throws, the sink
                    // is already gone from the list.
                    m_aEventSinkHelpers.RemoveAt(index);
                    m_ConnectionPoint.Unadvise(tmp_SinkHelper.m_dwCookie);
                    // count was taken before RemoveAt, so count <= 1 means the list is now empty.
                    // Example: with one sink, count = 1, that sink is removed and unadvised and
                    // both fields go to null; with count = 3, the other two stay advised.
                    if (count <= 1)  {
                       // Clearing the connection point makes the next add_ call run Init again,
                       // which also builds a new list.
                       m_ConnectionPoint = null;
                       m_aEventSinkHelpers = null;
                    }
                    break;
                 }
             }
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// Subscribing to two different events creates two separate sinks and two connections, one
        /// per handler, rather than one shared sink.
        /// </summary>
        public void add_MouseMove(MdcCheckBoxEvents_MouseMoveEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_ConnectionPoint == null)
                 Init();
              MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = new MdcCheckBoxEvents_SinkHelper();
              int tmp_Cookie;
              m_ConnectionPoint.Advise(tmp_SinkHelper, out tmp_Cookie);
              tmp_SinkHelper.m_dwCookie = tmp_Cookie;
              tmp_SinkHelper.m_MouseMoveDelegate = handler;  
              m_aEventSinkHelpers.Add(tmp_SinkHelper);
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// Only the MouseMove slot of each sink is compared, so sinks created by the other add_
        /// methods are never touched here.
        /// </summary>
        public void remove_MouseMove(MdcCheckBoxEvents_MouseMoveEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_aEventSinkHelpers == null) return;
              int count = m_aEventSinkHelpers.Count;
              for (int index = 0;  index < count;  index++) {
                 MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = (MdcCheckBoxEvents_SinkHelper)m_aEventSinkHelpers[index];
                 if ( tmp_SinkHelper.m_MouseMoveDelegate != null &&  tmp_SinkHelper.m_MouseMoveDelegate.Equals(handler)) {
                    m_aEventSinkHelpers.RemoveAt(index);
                    m_ConnectionPoint.Unadvise(tmp_SinkHelper.m_dwCookie);
                    if (count <= 1)  {
                       m_ConnectionPoint = null;
                       m_aEventSinkHelpers = null;
                    }
                    break;
                 }
             }
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// A null handler is not rejected: a sink is still advised with a null MouseDown delegate.
        /// No remove_MouseDown call can match it later, because matching skips null delegates.
        /// </summary>
        public void add_MouseDown(MdcCheckBoxEvents_MouseDownEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_ConnectionPoint == null)
                 Init();
              MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = new MdcCheckBoxEvents_SinkHelper();
              int tmp_Cookie;
              m_ConnectionPoint.Advise(tmp_SinkHelper, out tmp_Cookie);
              tmp_SinkHelper.m_dwCookie = tmp_Cookie;
              tmp_SinkHelper.m_MouseDownDelegate = handler;  
              m_aEventSinkHelpers.Add(tmp_SinkHelper);
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// When the list holds sinks but none of them matches, the loop runs up to count and the
        /// method returns with nothing changed.
        /// </summary>
        public void remove_MouseDown(MdcCheckBoxEvents_MouseDownEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_aEventSinkHelpers == null) return;
              int count = m_aEventSinkHelpers.Count;
              for (int index = 0;  index < count;  index++) {
                 MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = (MdcCheckBoxEvents_SinkHelper)m_aEventSinkHelpers[index];
                 if ( tmp_SinkHelper.m_MouseDownDelegate != null &&  tmp_SinkHelper.m_MouseDownDelegate.Equals(handler)) {
                    m_aEventSinkHelpers.RemoveAt(index);
                    m_ConnectionPoint.Unadvise(tmp_SinkHelper.m_dwCookie);
                    if (count <= 1)  {
                       m_ConnectionPoint = null;
                       m_aEventSinkHelpers = null;
                    }
                    break;
                 }
             }
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// The lock is released in finally, so an exception from Init or Advise does not leave the
        /// provider locked.
        /// </summary>
        public void add_KeyUp(MdcCheckBoxEvents_KeyUpEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_ConnectionPoint == null)
                 Init();
              MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = new MdcCheckBoxEvents_SinkHelper();
              int tmp_Cookie;
              m_ConnectionPoint.Advise(tmp_SinkHelper, out tmp_Cookie);
              tmp_SinkHelper.m_dwCookie = tmp_Cookie;
              tmp_SinkHelper.m_KeyUpDelegate = handler;  
              m_aEventSinkHelpers.Add(tmp_SinkHelper);
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// Example: list [A with KeyUp h, B with Click g]; remove_KeyUp(h) removes A at index 0,
        /// count was 2, so the connection point stays and B becomes the only entry.
        /// </summary>
        public void remove_KeyUp(MdcCheckBoxEvents_KeyUpEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_aEventSinkHelpers == null) return;
              int count = m_aEventSinkHelpers.Count;
              for (int index = 0;  index < count;  index++) {
                 MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = (MdcCheckBoxEvents_SinkHelper)m_aEventSinkHelpers[index];
                 if ( tmp_SinkHelper.m_KeyUpDelegate != null &&  tmp_SinkHelper.m_KeyUpDelegate.Equals(handler)) {
                    m_aEventSinkHelpers.RemoveAt(index);
                    m_ConnectionPoint.Unadvise(tmp_SinkHelper.m_dwCookie);
                    if (count <= 1)  {
                       m_ConnectionPoint = null;
                       m_aEventSinkHelpers = null;
                    }
                    break;
                 }
             }
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// After a teardown, the container kept by the constructor is reused, so subscribing again
        /// looks the connection point up anew.
        /// </summary>
        public void add_KeyPress(MdcCheckBoxEvents_KeyPressEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_ConnectionPoint == null)
                 Init();
              MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = new MdcCheckBoxEvents_SinkHelper();
              int tmp_Cookie;
              m_ConnectionPoint.Advise(tmp_SinkHelper, out tmp_Cookie);
              tmp_SinkHelper.m_dwCookie = tmp_Cookie;
              tmp_SinkHelper.m_KeyPressDelegate = handler;  
              m_aEventSinkHelpers.Add(tmp_SinkHelper);
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// The connection point and the list are set together in Init and cleared together on
        /// teardown, so m_ConnectionPoint is set whenever the list is not null.
        /// </summary>
        public void remove_KeyPress(MdcCheckBoxEvents_KeyPressEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_aEventSinkHelpers == null) return;
              int count = m_aEventSinkHelpers.Count;
              for (int index = 0;  index < count;  index++) {
                 MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = (MdcCheckBoxEvents_SinkHelper)m_aEventSinkHelpers[index];
                 if ( tmp_SinkHelper.m_KeyPressDelegate != null &&  tmp_SinkHelper.m_KeyPressDelegate.Equals(handler)) {
                    m_aEventSinkHelpers.RemoveAt(index);
                    m_ConnectionPoint.Unadvise(tmp_SinkHelper.m_dwCookie);
                    if (count <= 1)  {
                       m_ConnectionPoint = null;
                       m_aEventSinkHelpers = null;
                    }
                    break;
                 }
             }
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// N handlers across any of these events mean N Advise calls, N cookies and N list entries.
        /// </summary>
        public void add_KeyDown(MdcCheckBoxEvents_KeyDownEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_ConnectionPoint == null)
                 Init();
              MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = new MdcCheckBoxEvents_SinkHelper();
              int tmp_Cookie;
              m_ConnectionPoint.Advise(tmp_SinkHelper, out tmp_Cookie);
              tmp_SinkHelper.m_dwCookie = tmp_Cookie;
              tmp_SinkHelper.m_KeyDownDelegate = handler;  
              m_aEventSinkHelpers.Add(tmp_SinkHelper);
           }  finally {
              Monitor.Exit(this);
           }
        }

        public void remove_KeyDown(MdcCheckBoxEvents_KeyDownEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_aEventSinkHelpers == null) return;
              int count = m_aEventSinkHelpers.Count;
              for (int index = 0;  index < count;  index++) {
                 MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = (MdcCheckBoxEvents_SinkHelper)m_aEventSinkHelpers[index];
                 if ( tmp_SinkHelper.m_KeyDownDelegate != null &&  tmp_SinkHelper.m_KeyDownDelegate.Equals(handler)) {
                    m_aEventSinkHelpers.RemoveAt(index);
                    m_ConnectionPoint.Unadvise(tmp_SinkHelper.m_dwCookie);
                    if (count <= 1)  {
                       m_ConnectionPoint = null;
                       m_aEventSinkHelpers = null;
                    }
                    break;
                 }
             }
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// The Error handler is stored like any other; the provider adds no special handling for
        /// error events.
        /// </summary>
        public void add_Error(MdcCheckBoxEvents_ErrorEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_ConnectionPoint == null)
                 Init();
              MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = new MdcCheckBoxEvents_SinkHelper();
              int tmp_Cookie;
              m_ConnectionPoint.Advise(tmp_SinkHelper, out tmp_Cookie);
              tmp_SinkHelper.m_dwCookie = tmp_Cookie;
              tmp_SinkHelper.m_ErrorDelegate = handler;  
              m_aEventSinkHelpers.Add(tmp_SinkHelper);
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// Teardown depends on the total number of sinks, not only Error sinks, so removing an
        /// Error handler clears the connection point only when no sink of any kind remains.
        /// </summary>
        public void remove_Error(MdcCheckBoxEvents_ErrorEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_aEventSinkHelpers == null) return;
              int count = m_aEventSinkHelpers.Count;
              for (int index = 0;  index < count;  index++) {
                 MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = (MdcCheckBoxEvents_SinkHelper)m_aEventSinkHelpers[index];
                 if ( tmp_SinkHelper.m_ErrorDelegate != null &&  tmp_SinkHelper.m_ErrorDelegate.Equals(handler)) {
                    m_aEventSinkHelpers.RemoveAt(index);
                    m_ConnectionPoint.Unadvise(tmp_SinkHelper.m_dwCookie);
                    if (count <= 1)  {
                       m_ConnectionPoint = null;
                       m_aEventSinkHelpers = null;
                    }
                    break;
                 }
             }
           }  finally {
              Monitor.Exit(this);
           }
        }

        public void add_DblClick(MdcCheckBoxEvents_DblClickEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_ConnectionPoint == null)
                 Init();
              MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = new MdcCheckBoxEvents_SinkHelper();
              int tmp_Cookie;
              m_ConnectionPoint.Advise(tmp_SinkHelper, out tmp_Cookie);
              tmp_SinkHelper.m_dwCookie = tmp_Cookie;
              tmp_SinkHelper.m_DblClickDelegate = handler;  
              m_aEventSinkHelpers.Add(tmp_SinkHelper);
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// If a handler was added twice, each call removes one copy, oldest first, because the loop
        /// stops at the first match.
        /// </summary>
        public void remove_DblClick(MdcCheckBoxEvents_DblClickEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_aEventSinkHelpers == null) return;
              int count = m_aEventSinkHelpers.Count;
              for (int index = 0;  index < count;  index++) {
                 MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = (MdcCheckBoxEvents_SinkHelper)m_aEventSinkHelpers[index];
                 if ( tmp_SinkHelper.m_DblClickDelegate != null &&  tmp_SinkHelper.m_DblClickDelegate.Equals(handler)) {
                    m_aEventSinkHelpers.RemoveAt(index);
                    m_ConnectionPoint.Unadvise(tmp_SinkHelper.m_dwCookie);
                    if (count <= 1)  {
                       m_ConnectionPoint = null;
                       m_aEventSinkHelpers = null;
                    }
                    break;
                 }
             }
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// Click subscriptions follow the same one-sink-per-handler rule as every other event here.
        /// </summary>
        public void add_Click(MdcCheckBoxEvents_ClickEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_ConnectionPoint == null)
                 Init();
              MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = new MdcCheckBoxEvents_SinkHelper();
              int tmp_Cookie;
              m_ConnectionPoint.Advise(tmp_SinkHelper, out tmp_Cookie);
              tmp_SinkHelper.m_dwCookie = tmp_Cookie;
              tmp_SinkHelper.m_ClickDelegate = handler;  
              m_aEventSinkHelpers.Add(tmp_SinkHelper);
           }  finally {
              Monitor.Exit(this);
           }
        }

        public void remove_Click(MdcCheckBoxEvents_ClickEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_aEventSinkHelpers == null) return;
              int count = m_aEventSinkHelpers.Count;
              for (int index = 0;  index < count;  index++) {
                 MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = (MdcCheckBoxEvents_SinkHelper)m_aEventSinkHelpers[index];
                 if ( tmp_SinkHelper.m_ClickDelegate != null &&  tmp_SinkHelper.m_ClickDelegate.Equals(handler)) {
                    m_aEventSinkHelpers.RemoveAt(index);
                    m_ConnectionPoint.Unadvise(tmp_SinkHelper.m_dwCookie);
                    if (count <= 1)  {
                       m_ConnectionPoint = null;
                       m_aEventSinkHelpers = null;
                    }
                    break;
                 }
             }
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// The handler goes into the sink's m_ChangeDelegate slot, the only place remove_Change
        /// looks for it.
        /// </summary>
        public void add_Change(MdcCheckBoxEvents_ChangeEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_ConnectionPoint == null)
                 Init();
              MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = new MdcCheckBoxEvents_SinkHelper();
              int tmp_Cookie;
              m_ConnectionPoint.Advise(tmp_SinkHelper, out tmp_Cookie);
              tmp_SinkHelper.m_dwCookie = tmp_Cookie;
              tmp_SinkHelper.m_ChangeDelegate = handler;  
              m_aEventSinkHelpers.Add(tmp_SinkHelper);
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// As in every remove_ method, the sink's cookie is the only link used to unhook it from
        /// the event source.
        /// </summary>
        public void remove_Change(MdcCheckBoxEvents_ChangeEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_aEventSinkHelpers == null) return;
              int count = m_aEventSinkHelpers.Count;
              for (int index = 0;  index < count;  index++) {
                 MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = (MdcCheckBoxEvents_SinkHelper)m_aEventSinkHelpers[index];
                 if ( tmp_SinkHelper.m_ChangeDelegate != null &&  tmp_SinkHelper.m_ChangeDelegate.Equals(handler)) {
                    m_aEventSinkHelpers.RemoveAt(index);
                    m_ConnectionPoint.Unadvise(tmp_SinkHelper.m_dwCookie);
                    if (count <= 1)  {
                       m_ConnectionPoint = null;
                       m_aEventSinkHelpers = null;
                    }
                    break;
                 }
             }
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// The sink is advised before it receives its handler; the assignment still happens under
        /// the same lock.
        /// </summary>
        public void add_BeforeDropOrPaste(MdcCheckBoxEvents_BeforeDropOrPasteEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_ConnectionPoint == null)
                 Init();
              MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = new MdcCheckBoxEvents_SinkHelper();
              int tmp_Cookie;
              m_ConnectionPoint.Advise(tmp_SinkHelper, out tmp_Cookie);
              tmp_SinkHelper.m_dwCookie = tmp_Cookie;
              tmp_SinkHelper.m_BeforeDropOrPasteDelegate = handler;  
              m_aEventSinkHelpers.Add(tmp_SinkHelper);
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// Matching compares only the BeforeDropOrPaste slot, so a delegate of another kind with
        /// the same target never matches here.
        /// </summary>
        public void remove_BeforeDropOrPaste(MdcCheckBoxEvents_BeforeDropOrPasteEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_aEventSinkHelpers == null) return;
              int count = m_aEventSinkHelpers.Count;
              for (int index = 0;  index < count;  index++) {
                 MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = (MdcCheckBoxEvents_SinkHelper)m_aEventSinkHelpers[index];
                 if ( tmp_SinkHelper.m_BeforeDropOrPasteDelegate != null &&  tmp_SinkHelper.m_BeforeDropOrPasteDelegate.Equals(handler)) {
                    m_aEventSinkHelpers.RemoveAt(index);
                    m_ConnectionPoint.Unadvise(tmp_SinkHelper.m_dwCookie);
                    if (count <= 1)  {
                       m_ConnectionPoint = null;
                       m_aEventSinkHelpers = null;
                    }
                    break;
                 }
             }
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// This is the last add_ method; like the others, it leaves any earlier sinks in place and
        /// appends a new one.
        /// </summary>
        public void add_BeforeDragOver(MdcCheckBoxEvents_BeforeDragOverEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_ConnectionPoint == null)
                 Init();
              MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = new MdcCheckBoxEvents_SinkHelper();
              int tmp_Cookie;
              m_ConnectionPoint.Advise(tmp_SinkHelper, out tmp_Cookie);
              tmp_SinkHelper.m_dwCookie = tmp_Cookie;
              tmp_SinkHelper.m_BeforeDragOverDelegate = handler;  
              m_aEventSinkHelpers.Add(tmp_SinkHelper);
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// Reaching an empty list here tears down the connection point exactly as every other
        /// remove_ method does.
        /// </summary>
        public void remove_BeforeDragOver(MdcCheckBoxEvents_BeforeDragOverEventHandler  handler)  {
           Monitor.Enter(this);
           try {
              if (m_aEventSinkHelpers == null) return;
              int count = m_aEventSinkHelpers.Count;
              for (int index = 0;  index < count;  index++) {
                 MdcCheckBoxEvents_SinkHelper tmp_SinkHelper = (MdcCheckBoxEvents_SinkHelper)m_aEventSinkHelpers[index];
                 if ( tmp_SinkHelper.m_BeforeDragOverDelegate != null &&  tmp_SinkHelper.m_BeforeDragOverDelegate.Equals(handler)) {
                    m_aEventSinkHelpers.RemoveAt(index);
                    m_ConnectionPoint.Unadvise(tmp_SinkHelper.m_dwCookie);
                    if (count <= 1)  {
                       m_ConnectionPoint = null;
                       m_aEventSinkHelpers = null;
                    }
                    break;
                 }
             }
           }  finally {
              Monitor.Exit(this);
           }
        }

        /// <summary>
        /// The cast throws InvalidCastException if container does not implement
        /// IConnectionPointContainer; no connection is made until the first add_ call.
        /// </summary>
        public MdcCheckBoxEvents_EventProvider(Object container) {
           m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }

        /// <summary>
        /// Calls Finalize directly, then suppresses finalization so the garbage collector does not
        /// run it a second time for this object.
        /// </summary>
        public void Dispose() {
           Finalize();
           System.GC.SuppressFinalize(this);
        }

    }

    #pragma warning restore 1591
}
