/*
 * Connects .NET delegates to COM connection-point events for a label control and for several HTML
 * control event interfaces. Each event provider holds a connection-point container and, on the
 * first handler added, finds one connection point and starts a list of sink helpers. Every added
 * handler gets its own sink helper, which is advised separately and keeps its cookie. When the
 * last helper is removed, the provider drops the connection point and the list, so a later add
 * starts over. Each sink helper is the object the COM source calls, and it forwards the call to
 * the delegate it holds.
 */
namespace MSForms {

    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    internal sealed partial class LabelControlEvents_EventProvider :
       MSForms.LabelControlEvents_Event, IDisposable
    {
      /// <summary>
      /// Set once by the constructor and never cleared, so Init can find the connection point again
      /// after the last handler has been removed.
      /// </summary>
      UCOMIConnectionPointContainer m_ConnectionPointContainer;
      /// <summary>
      /// Holds one sink helper per registered handler, for every event kind together. It is null
      /// before the first add and again after the last removal.
      /// </summary>
      ArrayList m_aEventSinkHelpers;
      /// <summary>
      /// Null means nothing is advised. The add methods test this field, not the list, to decide
      /// whether Init must run first.
      /// </summary>
      UCOMIConnectionPoint m_ConnectionPoint;

      /// <summary>
      /// Called only from the add methods while the lock is held. It finds the connection point for
      /// a fixed interface identifier and creates an empty list, so both fields become non-null
      /// together.
      /// </summary>
      void Init()
      {
        UCOMIConnectionPoint tmpConnectionPoint = null;
        // The identifier is kept as its 16 raw bytes. The connection point found with it is the
        // one every sink helper in this provider is advised on.
        Guid MyGUID = new Guid(new byte[] { 34, 158, 140, 151, 176, 212, 206, 17, 191, 45, 0, 170, 0, 63, 64, 208 });
        // A failed lookup comes back as an exception. In that case m_ConnectionPoint is never
        // assigned and stays null, so the next add tries Init again.
        m_ConnectionPointContainer.FindConnectionPoint(ref MyGUID, out tmpConnectionPoint);
        m_ConnectionPoint = tmpConnectionPoint;
        // Creating a new list here, rather than reusing an old one, means a provider that was
        // emptied and then re-advised starts with no stale helpers.
        m_aEventSinkHelpers = new System.Collections.ArrayList();

      }

      /// <summary>
      /// Adds the specified delegate to the invocation list.
      /// </summary>
      public void add_MouseUp(MSForms.LabelControlEvents_MouseUpEventHandler h)
      {
        // Locking on the provider itself makes every add and remove on this instance run one at a
        // time. As a result Init runs once per connect cycle, and the list is never changed by two
        // threads at once.
        System.Threading.Monitor.Enter(this);
        try
        {
          // We will advise only when first client connects
          if (m_ConnectionPoint == null)
          {
            Init();
          }
          // A fresh helper for each registration lets one connection point carry many Advise
          // calls. For example, two MouseUp handlers give two helpers with two different cookies.
          MSForms.LabelControlEvents_SinkHelper aSinkHelper = new MSForms.LabelControlEvents_SinkHelper();
          int aCookie = 0;
          // Advise runs before the helper is stored. If Advise throws, the helper never reaches
          // the list and the finally block still releases the lock.
          m_ConnectionPoint.Advise(aSinkHelper, out aCookie);
          // The cookie is what remove later passes to Unadvise, so it must be stored on the same
          // helper whose delegate is matched.
          aSinkHelper.m_dwCookie = aCookie;
          // Only the MouseUp slot is filled on this helper. Its other delegate fields stay null,
          // so the remove methods for other events pass over it.
          aSinkHelper.m_MouseUpDelegate = h;
          // One list serves all event kinds, so its Count is the total number of handlers of every
          // kind.
          this.m_aEventSinkHelpers.Add(aSinkHelper);
        }
        finally
        {
          // Runs even when Init or Advise throws, so a failed registration never leaves the
          // provider locked.
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Removes the specified delegate from the invocation list.
      /// </summary>
      public void remove_MouseUp(MSForms.LabelControlEvents_MouseUpEventHandler h)
      {
        System.Threading.Monitor.Enter(this);
        try
        {
          // Covers the case where no handler was ever added or all have been removed. Removing a
          // handler that is not registered simply does nothing.
          if (m_aEventSinkHelpers == null) return;
          // This count is taken before any removal. Later it tells whether the entry being removed
          // was the only one.
          int aCount = m_aEventSinkHelpers.Count;
          for (int i = 0; i < aCount; i++)
          {
            MSForms.LabelControlEvents_SinkHelper aSink = (MSForms.LabelControlEvents_SinkHelper)m_aEventSinkHelpers[i];
            // The null test skips helpers registered for other events. Delegate Equals compares
            // target and method, so a new delegate made from the same method on the same object
            // still matches.
            if (aSink.m_MouseUpDelegate != null && aSink.m_MouseUpDelegate.Equals(h))
            {
              // Only the first match is removed. A handler added twice needs two removes, and each
              // one unadvises one cookie.
              m_aEventSinkHelpers.RemoveAt(i);
              // The helper is taken off the list before Unadvise. If Unadvise throws, the entry is
              // already gone from the list.
              m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
              // aCount is the size before RemoveAt, so a value of 1 means the list is now empty.
              // For example, with one MouseUp and one Click handler, aCount is 2, and removing
              // MouseUp keeps the connection point and leaves the Click helper.
              if (aCount == 1)
              {
                // We will unadvise only when last client unadvised
                m_ConnectionPoint = null;
                // Clearing the list along with the connection point restores the state before any
                // add, so the next add runs Init again.
                m_aEventSinkHelpers = null;
              }
              // Stopping here is required. After RemoveAt the list is one shorter than aCount, or
              // null, so any further pass would index past its end or dereference null.
              break;
            }
          }
        }
        finally
        {
          // Releases the lock on every path, including the early return when the list is null.
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Adds the specified delegate to the invocation list.
      /// </summary>
      public void add_MouseMove(MSForms.LabelControlEvents_MouseMoveEventHandler h)
      {
        // Same sequence as add_MouseUp: lazy Init, a new helper, Advise, store the cookie, then
        // append. Only the delegate field set on the helper differs.
        System.Threading.Monitor.Enter(this);
        try
        {
          // We will advise only when first client connects
          if (m_ConnectionPoint == null)
          {
            Init();
          }
          MSForms.LabelControlEvents_SinkHelper aSinkHelper = new MSForms.LabelControlEvents_SinkHelper();
          int aCookie = 0;
          m_ConnectionPoint.Advise(aSinkHelper, out aCookie);
          aSinkHelper.m_dwCookie = aCookie;
          // Only the MouseMove slot is set, which is what lets remove_MouseMove tell its own
          // helpers apart in the shared list.
          aSinkHelper.m_MouseMoveDelegate = h;
          this.m_aEventSinkHelpers.Add(aSinkHelper);
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Removes the specified delegate from the invocation list.
      /// </summary>
      public void remove_MouseMove(MSForms.LabelControlEvents_MouseMoveEventHandler h)
      {
        System.Threading.Monitor.Enter(this);
        try
        {
          if (m_aEventSinkHelpers == null) return;
          int aCount = m_aEventSinkHelpers.Count;
          for (int i = 0; i < aCount; i++)
          {
            MSForms.LabelControlEvents_SinkHelper aSink = (MSForms.LabelControlEvents_SinkHelper)m_aEventSinkHelpers[i];
            // Matches only helpers whose MouseMove slot holds an equal delegate. Helpers for Click
            // or MouseUp have null there and are passed over.
            if (aSink.m_MouseMoveDelegate != null && aSink.m_MouseMoveDelegate.Equals(h))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
              if (aCount == 1)
              {
                // We will unadvise only when last client unadvised
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
              }
              break;
            }
          }
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Adds the specified delegate to the invocation list.
      /// </summary>
      public void add_MouseDown(MSForms.LabelControlEvents_MouseDownEventHandler h)
      {
        // Same locking and lazy Init as the other add methods. Mouse-down registrations share the
        // connection point and the list with every other event kind here.
        System.Threading.Monitor.Enter(this);
        try
        {
          // We will advise only when first client connects
          if (m_ConnectionPoint == null)
          {
            Init();
          }
          MSForms.LabelControlEvents_SinkHelper aSinkHelper = new MSForms.LabelControlEvents_SinkHelper();
          int aCookie = 0;
          m_ConnectionPoint.Advise(aSinkHelper, out aCookie);
          aSinkHelper.m_dwCookie = aCookie;
          // Setting only the MouseDown slot keeps each helper tied to exactly one handler, so
          // unadvising it affects no other registration.
          aSinkHelper.m_MouseDownDelegate = h;
          this.m_aEventSinkHelpers.Add(aSinkHelper);
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Removes the specified delegate from the invocation list.
      /// </summary>
      public void remove_MouseDown(MSForms.LabelControlEvents_MouseDownEventHandler h)
      {
        System.Threading.Monitor.Enter(this);
        try
        {
          if (m_aEventSinkHelpers == null) return;
          int aCount = m_aEventSinkHelpers.Count;
          for (int i = 0; i < aCount; i++)
          {
            MSForms.LabelControlEvents_SinkHelper aSink = (MSForms.LabelControlEvents_SinkHelper)m_aEventSinkHelpers[i];
            // A handler removed from MouseDown is matched only against MouseDown slots, even if
            // the same delegate instance was also added to another event.
            if (aSink.m_MouseDownDelegate != null && aSink.m_MouseDownDelegate.Equals(h))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
              if (aCount == 1)
              {
                // We will unadvise only when last client unadvised
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
              }
              break;
            }
          }
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Adds the specified delegate to the invocation list.
      /// </summary>
      public void add_Error(MSForms.LabelControlEvents_ErrorEventHandler h)
      {
        // Error handlers follow the same registration path. An exception from Advise propagates to
        // the caller after the lock is released.
        System.Threading.Monitor.Enter(this);
        try
        {
          // We will advise only when first client connects
          if (m_ConnectionPoint == null)
          {
            Init();
          }
          MSForms.LabelControlEvents_SinkHelper aSinkHelper = new MSForms.LabelControlEvents_SinkHelper();
          int aCookie = 0;
          m_ConnectionPoint.Advise(aSinkHelper, out aCookie);
          aSinkHelper.m_dwCookie = aCookie;
          // The helper forwards only to this delegate. A separate error handler needs its own add
          // and gets its own cookie.
          aSinkHelper.m_ErrorDelegate = h;
          this.m_aEventSinkHelpers.Add(aSinkHelper);
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Removes the specified delegate from the invocation list.
      /// </summary>
      public void remove_Error(MSForms.LabelControlEvents_ErrorEventHandler h)
      {
        System.Threading.Monitor.Enter(this);
        try
        {
          if (m_aEventSinkHelpers == null) return;
          int aCount = m_aEventSinkHelpers.Count;
          for (int i = 0; i < aCount; i++)
          {
            MSForms.LabelControlEvents_SinkHelper aSink = (MSForms.LabelControlEvents_SinkHelper)m_aEventSinkHelpers[i];
            // Uses the same first-match rule as the other remove methods: one call undoes one
            // add_Error.
            if (aSink.m_ErrorDelegate != null && aSink.m_ErrorDelegate.Equals(h))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
              if (aCount == 1)
              {
                // We will unadvise only when last client unadvised
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
              }
              break;
            }
          }
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Adds the specified delegate to the invocation list.
      /// </summary>
      public void add_DblClick(MSForms.LabelControlEvents_DblClickEventHandler h)
      {
        // Double-click registration follows the same pattern. The first add of any event kind on
        // this provider triggers Init.
        System.Threading.Monitor.Enter(this);
        try
        {
          // We will advise only when first client connects
          if (m_ConnectionPoint == null)
          {
            Init();
          }
          MSForms.LabelControlEvents_SinkHelper aSinkHelper = new MSForms.LabelControlEvents_SinkHelper();
          int aCookie = 0;
          m_ConnectionPoint.Advise(aSinkHelper, out aCookie);
          aSinkHelper.m_dwCookie = aCookie;
          // Only the DblClick slot is filled, and remove_DblClick relies on that to find this
          // helper.
          aSinkHelper.m_DblClickDelegate = h;
          this.m_aEventSinkHelpers.Add(aSinkHelper);
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Removes the specified delegate from the invocation list.
      /// </summary>
      public void remove_DblClick(MSForms.LabelControlEvents_DblClickEventHandler h)
      {
        System.Threading.Monitor.Enter(this);
        try
        {
          if (m_aEventSinkHelpers == null) return;
          int aCount = m_aEventSinkHelpers.Count;
          for (int i = 0; i < aCount; i++)
          {
            MSForms.LabelControlEvents_SinkHelper aSink = (MSForms.LabelControlEvents_SinkHelper)m_aEventSinkHelpers[i];
            // Null DblClick slots belong to other events' helpers and are passed over without
            // comparison.
            if (aSink.m_DblClickDelegate != null && aSink.m_DblClickDelegate.Equals(h))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
              if (aCount == 1)
              {
                // We will unadvise only when last client unadvised
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
              }
              break;
            }
          }
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Adds the specified delegate to the invocation list.
      /// </summary>
      public void add_Click(MSForms.LabelControlEvents_ClickEventHandler h)
      {
        // Click handlers on the label go through the same single connection point as the mouse and
        // drag events.
        System.Threading.Monitor.Enter(this);
        try
        {
          // We will advise only when first client connects
          if (m_ConnectionPoint == null)
          {
            Init();
          }
          MSForms.LabelControlEvents_SinkHelper aSinkHelper = new MSForms.LabelControlEvents_SinkHelper();
          int aCookie = 0;
          m_ConnectionPoint.Advise(aSinkHelper, out aCookie);
          aSinkHelper.m_dwCookie = aCookie;
          // Only the Click slot is set on this helper, so unadvising it disconnects only this one
          // Click handler.
          aSinkHelper.m_ClickDelegate = h;
          this.m_aEventSinkHelpers.Add(aSinkHelper);
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Removes the specified delegate from the invocation list.
      /// </summary>
      public void remove_Click(MSForms.LabelControlEvents_ClickEventHandler h)
      {
        System.Threading.Monitor.Enter(this);
        try
        {
          if (m_aEventSinkHelpers == null) return;
          int aCount = m_aEventSinkHelpers.Count;
          for (int i = 0; i < aCount; i++)
          {
            MSForms.LabelControlEvents_SinkHelper aSink = (MSForms.LabelControlEvents_SinkHelper)m_aEventSinkHelpers[i];
            // If the last remaining handler of any kind is removed here, the whole connection is
            // torn down, because aCount counts helpers of every event kind.
            if (aSink.m_ClickDelegate != null && aSink.m_ClickDelegate.Equals(h))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
              if (aCount == 1)
              {
                // We will unadvise only when last client unadvised
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
              }
              break;
            }
          }
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Adds the specified delegate to the invocation list.
      /// </summary>
      public void add_BeforeDropOrPaste(MSForms.LabelControlEvents_BeforeDropOrPasteEventHandler h)
      {
        // Registration for the drop-or-paste event is the same as for the other events. Each call
        // adds exactly one helper and one Advise.
        System.Threading.Monitor.Enter(this);
        try
        {
          // We will advise only when first client connects
          if (m_ConnectionPoint == null)
          {
            Init();
          }
          MSForms.LabelControlEvents_SinkHelper aSinkHelper = new MSForms.LabelControlEvents_SinkHelper();
          int aCookie = 0;
          m_ConnectionPoint.Advise(aSinkHelper, out aCookie);
          aSinkHelper.m_dwCookie = aCookie;
          // Only the BeforeDropOrPaste slot is filled on this helper.
          aSinkHelper.m_BeforeDropOrPasteDelegate = h;
          this.m_aEventSinkHelpers.Add(aSinkHelper);
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Removes the specified delegate from the invocation list.
      /// </summary>
      public void remove_BeforeDropOrPaste(MSForms.LabelControlEvents_BeforeDropOrPasteEventHandler h)
      {
        System.Threading.Monitor.Enter(this);
        try
        {
          if (m_aEventSinkHelpers == null) return;
          int aCount = m_aEventSinkHelpers.Count;
          for (int i = 0; i < aCount; i++)
          {
            MSForms.LabelControlEvents_SinkHelper aSink = (MSForms.LabelControlEvents_SinkHelper)m_aEventSinkHelpers[i];
            // Matches only helpers with a non-null BeforeDropOrPaste slot equal to h.
            if (aSink.m_BeforeDropOrPasteDelegate != null && aSink.m_BeforeDropOrPasteDelegate.Equals(h))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
              if (aCount == 1)
              {
                // We will unadvise only when last client unadvised
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
              }
              break;
            }
          }
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Adds the specified delegate to the invocation list.
      /// </summary>
      public void add_BeforeDragOver(MSForms.LabelControlEvents_BeforeDragOverEventHandler h)
      {
        // The last event kind of the label provider uses the same lazy-connect registration.
        System.Threading.Monitor.Enter(this);
        try
        {
          // We will advise only when first client connects
          if (m_ConnectionPoint == null)
          {
            Init();
          }
          MSForms.LabelControlEvents_SinkHelper aSinkHelper = new MSForms.LabelControlEvents_SinkHelper();
          int aCookie = 0;
          m_ConnectionPoint.Advise(aSinkHelper, out aCookie);
          aSinkHelper.m_dwCookie = aCookie;
          // Only the BeforeDragOver slot is filled, so the helper is tied to this single handler.
          aSinkHelper.m_BeforeDragOverDelegate = h;
          this.m_aEventSinkHelpers.Add(aSinkHelper);
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Removes the specified delegate from the invocation list.
      /// </summary>
      public void remove_BeforeDragOver(MSForms.LabelControlEvents_BeforeDragOverEventHandler h)
      {
        System.Threading.Monitor.Enter(this);
        try
        {
          if (m_aEventSinkHelpers == null) return;
          int aCount = m_aEventSinkHelpers.Count;
          for (int i = 0; i < aCount; i++)
          {
            MSForms.LabelControlEvents_SinkHelper aSink = (MSForms.LabelControlEvents_SinkHelper)m_aEventSinkHelpers[i];
            // After this match is removed, the loop breaks at once, for the same reason as in
            // every other remove method.
            if (aSink.m_BeforeDragOverDelegate != null && aSink.m_BeforeDragOverDelegate.Equals(h))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
              if (aCount == 1)
              {
                // We will unadvise only when last client unadvised
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
              }
              break;
            }
          }
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }

      /// <summary>
      /// Constructor
      /// </summary>
      public LabelControlEvents_EventProvider(object connectionPointContainer)
      {
        // The container is stored but not used until the first add. An object that does not
        // implement the container interface fails here with an invalid cast.
        m_ConnectionPointContainer = (UCOMIConnectionPointContainer)connectionPointContainer;
      }

      /// <summary>
      /// Runs Finalize directly, then suppresses finalization so the garbage collector does not run
      /// it a second time.
      /// </summary>
      public void Dispose()
      {
        Finalize();
        System.GC.SuppressFinalize(this);
      }
    };
    /// Support classes for the WHTMLControlEvents2 event interface
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class WHTMLControlEvents2_SinkHelper : MSForms.WHTMLControlEvents2
    {
      /// <summary>
      /// Zero until the provider stores the cookie from Advise. After that it identifies this
      /// helper to Unadvise.
      /// </summary>
      public int m_dwCookie;
      /// <summary>
      /// Null until the provider assigns it after Advise, which is why Click checks for null before
      /// invoking.
      /// </summary>
      public MSForms.WHTMLControlEvents2_ClickEventHandler m_ClickDelegate;
      /// <summary>
      /// Called by the event source through the event interface. It forwards to the stored handler
      /// and does nothing if none is set.
      /// </summary>
      public void Click()
      {
        if (m_ClickDelegate != null)
          m_ClickDelegate();
      }
      /// <summary>
      /// Starts with no cookie and no handler. The provider fills both after advising.
      /// </summary>
      internal WHTMLControlEvents2_SinkHelper()
      {
        m_dwCookie = 0;
        m_ClickDelegate = null;
      }

    };
    internal sealed partial class WHTMLControlEvents2_EventProvider :
       MSForms.WHTMLControlEvents2_Event, IDisposable
    {
      /// <summary>
      /// Kept for the provider's whole life, so Init can run again after a full disconnect.
      /// </summary>
      UCOMIConnectionPointContainer m_ConnectionPointContainer;
      /// <summary>
      /// One helper per registered Click handler. It is null whenever no handler is registered.
      /// </summary>
      ArrayList m_aEventSinkHelpers;
      /// <summary>
      /// A null value signals add_Click to call Init before advising.
      /// </summary>
      UCOMIConnectionPoint m_ConnectionPoint;

      /// <summary>
      /// Runs under the lock from add_Click. It looks up this interface's connection point and
      /// starts an empty helper list.
      /// </summary>
      void Init()
      {
        UCOMIConnectionPoint tmpConnectionPoint = null;
        // These 16 bytes identify the interface whose connection point is requested. The helpers
        // advised on it implement that same interface.
        Guid MyGUID = new Guid(new byte[] { 225, 143, 255, 71, 152, 97, 207, 17, 140, 232, 0, 170, 0, 108, 179, 137 });
        m_ConnectionPointContainer.FindConnectionPoint(ref MyGUID, out tmpConnectionPoint);
        m_ConnectionPoint = tmpConnectionPoint;
        m_aEventSinkHelpers = new System.Collections.ArrayList();

      }

      /// <summary>
      /// Adds the specified delegate to the invocation list.
      /// </summary>
      public void add_Click(MSForms.WHTMLControlEvents2_ClickEventHandler h)
      {
        // With only one event kind here, the list holds only Click helpers, but the lazy-connect
        // and cookie handling match the label provider.
        System.Threading.Monitor.Enter(this);
        try
        {
          // We will advise only when first client connects
          if (m_ConnectionPoint == null)
          {
            Init();
          }
          MSForms.WHTMLControlEvents2_SinkHelper aSinkHelper = new MSForms.WHTMLControlEvents2_SinkHelper();
          int aCookie = 0;
          // If Advise throws, the helper is dropped and the list is left as it was.
          m_ConnectionPoint.Advise(aSinkHelper, out aCookie);
          aSinkHelper.m_dwCookie = aCookie;
          aSinkHelper.m_ClickDelegate = h;
          this.m_aEventSinkHelpers.Add(aSinkHelper);
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Removes the specified delegate from the invocation list.
      /// </summary>
      public void remove_Click(MSForms.WHTMLControlEvents2_ClickEventHandler h)
      {
        System.Threading.Monitor.Enter(this);
        try
        {
          // A missing list means nothing is advised, so the method returns at once.
          if (m_aEventSinkHelpers == null) return;
          int aCount = m_aEventSinkHelpers.Count;
          for (int i = 0; i < aCount; i++)
          {
            MSForms.WHTMLControlEvents2_SinkHelper aSink = (MSForms.WHTMLControlEvents2_SinkHelper)m_aEventSinkHelpers[i];
            // Every helper here carries a Click delegate, but the null check still guards against
            // a helper whose delegate was never set.
            if (aSink.m_ClickDelegate != null && aSink.m_ClickDelegate.Equals(h))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
              // When the removed helper was the only one, both the connection point and the list
              // are dropped, and the next add reconnects.
              if (aCount == 1)
              {
                // We will unadvise only when last client unadvised
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
              }
              break;
            }
          }
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }

      /// <summary>
      /// Constructor
      /// </summary>
      public WHTMLControlEvents2_EventProvider(object connectionPointContainer)
      {
        // Stores the container only. Connecting waits until the first handler is added.
        m_ConnectionPointContainer = (UCOMIConnectionPointContainer)connectionPointContainer;
      }

      /// <summary>
      /// Runs Finalize, then suppresses it so finalization happens only once.
      /// </summary>
      public void Dispose()
      {
        Finalize();
        System.GC.SuppressFinalize(this);
      }
    };
    /// Support classes for the WHTMLControlEvents3 event interface
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class WHTMLControlEvents3_SinkHelper : MSForms.WHTMLControlEvents3
    {
      /// <summary>
      /// Receives the Advise cookie from the provider and is used to unadvise this helper.
      /// </summary>
      public int m_dwCookie;
      public MSForms.WHTMLControlEvents3_ClickEventHandler m_ClickDelegate;
      /// <summary>
      /// Invoked by the event source, and forwards to the stored handler when one is present.
      /// </summary>
      public void Click()
      {
        if (m_ClickDelegate != null)
          m_ClickDelegate();
      }
      /// <summary>
      /// Both fields start empty, and the provider sets them after advising.
      /// </summary>
      internal WHTMLControlEvents3_SinkHelper()
      {
        m_dwCookie = 0;
        m_ClickDelegate = null;
      }

    };
    internal sealed partial class WHTMLControlEvents3_EventProvider :
       MSForms.WHTMLControlEvents3_Event, IDisposable
    {
      /// <summary>
      /// Kept across disconnects so the connection point can be found again.
      /// </summary>
      UCOMIConnectionPointContainer m_ConnectionPointContainer;
      /// <summary>
      /// Holds the Click helpers currently advised. It is null when none are.
      /// </summary>
      ArrayList m_aEventSinkHelpers;
      UCOMIConnectionPoint m_ConnectionPoint;

      /// <summary>
      /// Finds the connection point for this provider's interface and resets the helper list,
      /// always under the caller's lock.
      /// </summary>
      void Init()
      {
        UCOMIConnectionPoint tmpConnectionPoint = null;
        // These raw identifier bytes select which of the container's connection points this
        // provider uses.
        Guid MyGUID = new Guid(new byte[] { 226, 143, 255, 71, 152, 97, 207, 17, 140, 232, 0, 170, 0, 108, 179, 137 });
        m_ConnectionPointContainer.FindConnectionPoint(ref MyGUID, out tmpConnectionPoint);
        m_ConnectionPoint = tmpConnectionPoint;
        m_aEventSinkHelpers = new System.Collections.ArrayList();

      }

      /// <summary>
      /// Adds the specified delegate to the invocation list.
      /// </summary>
      public void add_Click(MSForms.WHTMLControlEvents3_ClickEventHandler h)
      {
        // Serializes with remove_Click on the same instance, so the null check and Init cannot
        // race.
        System.Threading.Monitor.Enter(this);
        try
        {
          // We will advise only when first client connects
          if (m_ConnectionPoint == null)
          {
            Init();
          }
          MSForms.WHTMLControlEvents3_SinkHelper aSinkHelper = new MSForms.WHTMLControlEvents3_SinkHelper();
          int aCookie = 0;
          // Each Advise returns a distinct cookie, stored on the helper for a later Unadvise.
          m_ConnectionPoint.Advise(aSinkHelper, out aCookie);
          aSinkHelper.m_dwCookie = aCookie;
          aSinkHelper.m_ClickDelegate = h;
          this.m_aEventSinkHelpers.Add(aSinkHelper);
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Removes the specified delegate from the invocation list.
      /// </summary>
      public void remove_Click(MSForms.WHTMLControlEvents3_ClickEventHandler h)
      {
        System.Threading.Monitor.Enter(this);
        try
        {
          // With no list, there is nothing to remove, and the call returns quietly.
          if (m_aEventSinkHelpers == null) return;
          int aCount = m_aEventSinkHelpers.Count;
          for (int i = 0; i < aCount; i++)
          {
            MSForms.WHTMLControlEvents3_SinkHelper aSink = (MSForms.WHTMLControlEvents3_SinkHelper)m_aEventSinkHelpers[i];
            // Delegate equality decides the match, so the caller must pass an equal delegate to
            // the one it added.
            if (aSink.m_ClickDelegate != null && aSink.m_ClickDelegate.Equals(h))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
              // This is the last-helper case, which sends the provider back to its unconnected
              // state.
              if (aCount == 1)
              {
                // We will unadvise only when last client unadvised
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
              }
              break;
            }
          }
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }

      /// <summary>
      /// Constructor
      /// </summary>
      public WHTMLControlEvents3_EventProvider(object connectionPointContainer)
      {
        // Casts the given object to the container interface. No connection is made until a handler
        // is added.
        m_ConnectionPointContainer = (UCOMIConnectionPointContainer)connectionPointContainer;
      }

      /// <summary>
      /// Calls Finalize, then suppresses finalization so it does not run twice.
      /// </summary>
      public void Dispose()
      {
        Finalize();
        System.GC.SuppressFinalize(this);
      }
    };
    /// Support classes for the WHTMLControlEvents1 event interface
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class WHTMLControlEvents1_SinkHelper : MSForms.WHTMLControlEvents1
    {
      /// <summary>
      /// Set from the provider after Advise, and zero before that.
      /// </summary>
      public int m_dwCookie;
      public MSForms.WHTMLControlEvents1_ClickEventHandler m_ClickDelegate;
      /// <summary>
      /// Called by the event source when the event fires. It invokes the handler only if one is
      /// assigned.
      /// </summary>
      public void Click()
      {
        if (m_ClickDelegate != null)
          m_ClickDelegate();
      }
      /// <summary>
      /// Starts with no cookie and no handler until the provider advises it.
      /// </summary>
      internal WHTMLControlEvents1_SinkHelper()
      {
        m_dwCookie = 0;
        m_ClickDelegate = null;
      }

    };
    internal sealed partial class WHTMLControlEvents1_EventProvider :
       MSForms.WHTMLControlEvents1_Event, IDisposable
    {
      /// <summary>
      /// Retained so a later add can reconnect after a full disconnect.
      /// </summary>
      UCOMIConnectionPointContainer m_ConnectionPointContainer;
      /// <summary>
      /// Lists the helpers currently advised on this provider's connection point.
      /// </summary>
      ArrayList m_aEventSinkHelpers;
      UCOMIConnectionPoint m_ConnectionPoint;

      /// <summary>
      /// Looks up the connection point for this provider's interface and starts an empty list.
      /// </summary>
      void Init()
      {
        UCOMIConnectionPoint tmpConnectionPoint = null;
        // The identifier bytes passed to FindConnectionPoint for this provider.
        Guid MyGUID = new Guid(new byte[] { 224, 143, 255, 71, 152, 97, 207, 17, 140, 232, 0, 170, 0, 108, 179, 137 });
        m_ConnectionPointContainer.FindConnectionPoint(ref MyGUID, out tmpConnectionPoint);
        m_ConnectionPoint = tmpConnectionPoint;
        m_aEventSinkHelpers = new System.Collections.ArrayList();

      }

      /// <summary>
      /// Adds the specified delegate to the invocation list.
      /// </summary>
      public void add_Click(MSForms.WHTMLControlEvents1_ClickEventHandler h)
      {
        // The lock covers both the lazy Init and the list update, so concurrent adds produce one
        // connection point.
        System.Threading.Monitor.Enter(this);
        try
        {
          // We will advise only when first client connects
          if (m_ConnectionPoint == null)
          {
            Init();
          }
          MSForms.WHTMLControlEvents1_SinkHelper aSinkHelper = new MSForms.WHTMLControlEvents1_SinkHelper();
          int aCookie = 0;
          // Advise must succeed before the helper is recorded. Otherwise the list stays unchanged.
          m_ConnectionPoint.Advise(aSinkHelper, out aCookie);
          aSinkHelper.m_dwCookie = aCookie;
          aSinkHelper.m_ClickDelegate = h;
          this.m_aEventSinkHelpers.Add(aSinkHelper);
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Removes the specified delegate from the invocation list.
      /// </summary>
      public void remove_Click(MSForms.WHTMLControlEvents1_ClickEventHandler h)
      {
        System.Threading.Monitor.Enter(this);
        try
        {
          // Returns early when no handler has been registered since the last full disconnect.
          if (m_aEventSinkHelpers == null) return;
          int aCount = m_aEventSinkHelpers.Count;
          for (int i = 0; i < aCount; i++)
          {
            MSForms.WHTMLControlEvents1_SinkHelper aSink = (MSForms.WHTMLControlEvents1_SinkHelper)m_aEventSinkHelpers[i];
            // Removes the first helper whose handler equals h, and only that one.
            if (aSink.m_ClickDelegate != null && aSink.m_ClickDelegate.Equals(h))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
              // A size of 1 before removal means the list is now empty, so the connection is
              // dropped.
              if (aCount == 1)
              {
                // We will unadvise only when last client unadvised
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
              }
              break;
            }
          }
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }

      /// <summary>
      /// Constructor
      /// </summary>
      public WHTMLControlEvents1_EventProvider(object connectionPointContainer)
      {
        // Only stores the container. Advising waits for add_Click.
        m_ConnectionPointContainer = (UCOMIConnectionPointContainer)connectionPointContainer;
      }

      /// <summary>
      /// Finalize runs once here, and the suppression stops the garbage collector from repeating
      /// it.
      /// </summary>
      public void Dispose()
      {
        Finalize();
        System.GC.SuppressFinalize(this);
      }
    };
    /// Support classes for the WHTMLControlEvents6 event interface
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class WHTMLControlEvents6_SinkHelper : MSForms.WHTMLControlEvents6
    {
      /// <summary>
      /// Zero until the provider copies the Advise cookie here.
      /// </summary>
      public int m_dwCookie;
      public MSForms.WHTMLControlEvents6_ClickEventHandler m_ClickDelegate;
      /// <summary>
      /// The event source calls this method, and it forwards to the handler when one is set.
      /// </summary>
      public void Click()
      {
        if (m_ClickDelegate != null)
          m_ClickDelegate();
      }
      /// <summary>
      /// Cookie and handler both start empty.
      /// </summary>
      internal WHTMLControlEvents6_SinkHelper()
      {
        m_dwCookie = 0;
        m_ClickDelegate = null;
      }

    };
    internal sealed partial class WHTMLControlEvents6_EventProvider :
       MSForms.WHTMLControlEvents6_Event, IDisposable
    {
      /// <summary>
      /// Stored by the constructor and reused whenever Init has to run.
      /// </summary>
      UCOMIConnectionPointContainer m_ConnectionPointContainer;
      /// <summary>
      /// Null when nothing is advised. Otherwise it holds one helper per add_Click.
      /// </summary>
      ArrayList m_aEventSinkHelpers;
      UCOMIConnectionPoint m_ConnectionPoint;

      /// <summary>
      /// Called under the lock on the first add, and again after a full disconnect.
      /// </summary>
      void Init()
      {
        UCOMIConnectionPoint tmpConnectionPoint = null;
        // The interface identifier bytes that select this provider's connection point.
        Guid MyGUID = new Guid(new byte[] { 229, 143, 255, 71, 152, 97, 207, 17, 140, 232, 0, 170, 0, 108, 179, 137 });
        m_ConnectionPointContainer.FindConnectionPoint(ref MyGUID, out tmpConnectionPoint);
        m_ConnectionPoint = tmpConnectionPoint;
        m_aEventSinkHelpers = new System.Collections.ArrayList();

      }

      /// <summary>
      /// Adds the specified delegate to the invocation list.
      /// </summary>
      public void add_Click(MSForms.WHTMLControlEvents6_ClickEventHandler h)
      {
        // Same lazy connect and lock pattern as the other providers' add methods.
        System.Threading.Monitor.Enter(this);
        try
        {
          // We will advise only when first client connects
          if (m_ConnectionPoint == null)
          {
            Init();
          }
          MSForms.WHTMLControlEvents6_SinkHelper aSinkHelper = new MSForms.WHTMLControlEvents6_SinkHelper();
          int aCookie = 0;
          // The cookie from Advise goes onto the helper so remove_Click can unadvise it.
          m_ConnectionPoint.Advise(aSinkHelper, out aCookie);
          aSinkHelper.m_dwCookie = aCookie;
          aSinkHelper.m_ClickDelegate = h;
          this.m_aEventSinkHelpers.Add(aSinkHelper);
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }
      /// <summary>
      /// Removes the specified delegate from the invocation list.
      /// </summary>
      public void remove_Click(MSForms.WHTMLControlEvents6_ClickEventHandler h)
      {
        System.Threading.Monitor.Enter(this);
        try
        {
          // No list means no registrations, so the call returns without doing anything.
          if (m_aEventSinkHelpers == null) return;
          int aCount = m_aEventSinkHelpers.Count;
          for (int i = 0; i < aCount; i++)
          {
            MSForms.WHTMLControlEvents6_SinkHelper aSink = (MSForms.WHTMLControlEvents6_SinkHelper)m_aEventSinkHelpers[i];
            // Matches by delegate equality and stops at the first match.
            if (aSink.m_ClickDelegate != null && aSink.m_ClickDelegate.Equals(h))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
              // When this was the only helper, the connection point and the list are cleared
              // together.
              if (aCount == 1)
              {
                // We will unadvise only when last client unadvised
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
              }
              break;
            }
          }
        }
        finally
        {
          System.Threading.Monitor.Exit(this);
        }
      }

      /// <summary>
      /// Constructor
      /// </summary>
      public WHTMLControlEvents6_EventProvider(object connectionPointContainer)
      {
        // The cast fails at construction if the object is not a connection-point container.
        m_ConnectionPointContainer = (UCOMIConnectionPointContainer)connectionPointContainer;
      }

      /// <summary>
      /// Finalize is called here, and suppression keeps it from running again during collection.
      /// </summary>
      public void Dispose()
      {
        Finalize();
        System.GC.SuppressFinalize(this);
      }
    };
    /// Support classes for the WHTMLControlEvents7 event interface
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class WHTMLControlEvents7_SinkHelper : MSForms.WHTMLControlEvents7
    {
      /// <summary>
      /// Holds the cookie a provider gets from Advise. It stays zero until then.
      /// </summary>
      public int m_dwCookie;
      public MSForms.WHTMLControlEvents7_ClickEventHandler m_ClickDelegate;
      /// <summary>
      /// Runs when the event source raises Click, and forwards to the stored handler if it is not
      /// null.
      /// </summary>
      public void Click()
      {
        if (m_ClickDelegate != null)
          m_ClickDelegate();
      }
      /// <summary>
      /// Starts with no cookie and no handler. Both are filled in by whoever advises this helper.
      /// </summary>
      internal WHTMLControlEvents7_SinkHelper()
      {
        m_dwCookie = 0;
        m_ClickDelegate = null;
      }

    };
}
