/*
 * Bridges COM connection-point events from the ImageCombo and TreeView controls to .NET delegates.
 * ITreeViewEvents_SinkHelper is the COM-callable sink: the control calls its interface methods,
 * and each one forwards to the matching delegate field when set. DImageComboEvents_EventProvider
 * implements the add_/remove_ accessors of an event interface. On the first subscription it looks
 * up a connection point on the wrapped COM object. Each handler then gets its own sink helper,
 * advised separately, and the returned cookie is kept so the matching remove_ call can unadvise
 * it. All list and connection-point state is changed under a lock on the provider instance.
 */
namespace MSComctlLib {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// With ClassInterfaceType.None no class interface is generated, so COM reaches this sink only
    /// through ITreeViewEvents, the interface it implements.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class ITreeViewEvents_SinkHelper : ITreeViewEvents
    {
        
        /// <summary>
        /// One delegate slot per ITreeViewEvents method. A null slot means nobody listens for that
        /// event, and the matching method returns without doing anything.
        /// </summary>
        public ITreeViewEvents_OLEDragDropEventHandler m_OLEDragDropDelegate;
        public ITreeViewEvents_OLEDragOverEventHandler m_OLEDragOverDelegate;
        public ITreeViewEvents_OLECompleteDragEventHandler m_OLECompleteDragDelegate;
        public ITreeViewEvents_OLESetDataEventHandler m_OLESetDataDelegate;
        public ITreeViewEvents_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate;
        public ITreeViewEvents_OLEStartDragEventHandler m_OLEStartDragDelegate;
        public ITreeViewEvents_NodeCheckEventHandler m_NodeCheckDelegate;
        public ITreeViewEvents_DblClickEventHandler m_DblClickDelegate;
        public ITreeViewEvents_ClickEventHandler m_ClickDelegate;
        public ITreeViewEvents_MouseUpEventHandler m_MouseUpDelegate;
        public ITreeViewEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public ITreeViewEvents_MouseDownEventHandler m_MouseDownDelegate;
        public ITreeViewEvents_KeyPressEventHandler m_KeyPressDelegate;
        public ITreeViewEvents_KeyUpEventHandler m_KeyUpDelegate;
        public ITreeViewEvents_KeyDownEventHandler m_KeyDownDelegate;
        public ITreeViewEvents_NodeClickEventHandler m_NodeClickDelegate;
        public ITreeViewEvents_ExpandEventHandler m_ExpandDelegate;
        public ITreeViewEvents_CollapseEventHandler m_CollapseDelegate;
        public ITreeViewEvents_AfterLabelEditEventHandler m_AfterLabelEditDelegate;
        public ITreeViewEvents_BeforeLabelEditEventHandler m_BeforeLabelEditDelegate;
        
        /// <summary>
        /// Connection cookie stored on the sink so whoever advised it can later identify this
        /// connection again; the sink itself never reads it.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Every parameter is passed by ref, so a handler that writes Effect (or any other
        /// argument) changes the value seen by the caller after the call returns.
        /// </summary>
        public void OLEDragDrop(ref DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float X, ref float Y)
        {
            if ((m_OLEDragDropDelegate != null))
            {
                m_OLEDragDropDelegate(ref Data, ref Effect, ref Button, ref Shift, ref X, ref Y);
            }
            else
            {
                return;
            }
        }
        
        /// <summary>
        /// Same forwarding as OLEDragDrop, with the extra State argument. When no delegate is set,
        /// Effect and the other ref values go back unchanged.
        /// </summary>
        public void OLEDragOver(ref DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float X, ref float Y, ref short State)
        {
            if ((m_OLEDragOverDelegate != null))
            {
                m_OLEDragOverDelegate(ref Data, ref Effect, ref Button, ref Shift, ref X, ref Y, ref State);
            }
            else
            {
                return;
            }
        }
        
        /// <summary>
        /// Only Effect is passed, by ref, so a handler may both read and rewrite it.
        /// </summary>
        public void OLECompleteDrag(ref int Effect)
        {
            if ((m_OLECompleteDragDelegate != null))
            {
                m_OLECompleteDragDelegate(ref Effect);
            }
            else
            {
                return;
            }
        }
        
        /// <summary>
        /// DataFormat and Data are by ref, so a handler can replace the data object the caller
        /// receives back.
        /// </summary>
        public void OLESetData(ref DataObject Data, ref short DataFormat)
        {
            if ((m_OLESetDataDelegate != null))
            {
                m_OLESetDataDelegate(ref Data, ref DataFormat);
            }
            else
            {
                return;
            }
        }
        
        /// <summary>
        /// A handler can clear DefaultCursors through the ref parameter; with no delegate set it
        /// keeps the value the caller passed.
        /// </summary>
        public void OLEGiveFeedback(ref int Effect, ref bool DefaultCursors)
        {
            if ((m_OLEGiveFeedbackDelegate != null))
            {
                m_OLEGiveFeedbackDelegate(ref Effect, ref DefaultCursors);
            }
            else
            {
                return;
            }
        }
        
        /// <summary>
        /// AllowedEffects is by ref, so the handler's value is the one the caller sees after the
        /// call.
        /// </summary>
        public void OLEStartDrag(ref DataObject Data, ref int AllowedEffects)
        {
            if ((m_OLEStartDragDelegate != null))
            {
                m_OLEStartDragDelegate(ref Data, ref AllowedEffects);
            }
            else
            {
                return;
            }
        }
        
        /// <summary>
        /// Node is passed by value: a handler can use the node object but cannot swap in a
        /// different one.
        /// </summary>
        public void NodeCheck(Node Node)
        {
            if ((m_NodeCheckDelegate != null))
            {
                m_NodeCheckDelegate(Node);
            }
            else
            {
                return;
            }
        }
        
        /// <summary>
        /// No arguments, so a null check and the call are all there is.
        /// </summary>
        public void DblClick()
        {
            if ((m_DblClickDelegate != null))
            {
                m_DblClickDelegate();
            }
            else
            {
                return;
            }
        }
        
        public void Click()
        {
            if ((m_ClickDelegate != null))
            {
                m_ClickDelegate();
            }
            else
            {
                return;
            }
        }
        
        /// <summary>
        /// Mouse arguments are passed by value, so nothing a handler does to them returns to the
        /// caller. MouseMove and MouseDown below follow the same rule.
        /// </summary>
        public void MouseUp(short Button, short Shift, int X, int Y)
        {
            if ((m_MouseUpDelegate != null))
            {
                m_MouseUpDelegate(Button, Shift, X, Y);
            }
            else
            {
                return;
            }
        }
        
        public void MouseMove(short Button, short Shift, int X, int Y)
        {
            if ((m_MouseMoveDelegate != null))
            {
                m_MouseMoveDelegate(Button, Shift, X, Y);
            }
            else
            {
                return;
            }
        }
        
        public void MouseDown(short Button, short Shift, int X, int Y)
        {
            if ((m_MouseDownDelegate != null))
            {
                m_MouseDownDelegate(Button, Shift, X, Y);
            }
            else
            {
                return;
            }
        }
        
        /// <summary>
        /// KeyAscii is by ref, so a handler that sets it to another value changes the key the
        /// caller sees once the call returns.
        /// </summary>
        public void KeyPress(ref short KeyAscii)
        {
            if ((m_KeyPressDelegate != null))
            {
                m_KeyPressDelegate(ref KeyAscii);
            }
            else
            {
                return;
            }
        }
        
        /// <summary>
        /// KeyCode is by ref and Shift by value: only the key code can be rewritten by a handler.
        /// KeyDown below has the same shape.
        /// </summary>
        public void KeyUp(ref short KeyCode, short Shift)
        {
            if ((m_KeyUpDelegate != null))
            {
                m_KeyUpDelegate(ref KeyCode, Shift);
            }
            else
            {
                return;
            }
        }
        
        public void KeyDown(ref short KeyCode, short Shift)
        {
            if ((m_KeyDownDelegate != null))
            {
                m_KeyDownDelegate(ref KeyCode, Shift);
            }
            else
            {
                return;
            }
        }
        
        /// <summary>
        /// NodeClick, Expand and Collapse all forward just the node, by value, to their own
        /// delegate field.
        /// </summary>
        public void NodeClick(Node Node)
        {
            if ((m_NodeClickDelegate != null))
            {
                m_NodeClickDelegate(Node);
            }
            else
            {
                return;
            }
        }
        
        public void Expand(Node Node)
        {
            if ((m_ExpandDelegate != null))
            {
                m_ExpandDelegate(Node);
            }
            else
            {
                return;
            }
        }
        
        public void Collapse(Node Node)
        {
            if ((m_CollapseDelegate != null))
            {
                m_CollapseDelegate(Node);
            }
            else
            {
                return;
            }
        }
        
        /// <summary>
        /// Cancel and NewString are both by ref, so a handler can set Cancel or rewrite the edited
        /// text, and the caller sees the new values.
        /// </summary>
        public void AfterLabelEdit(ref short Cancel, ref string NewString)
        {
            if ((m_AfterLabelEditDelegate != null))
            {
                m_AfterLabelEditDelegate(ref Cancel, ref NewString);
            }
            else
            {
                return;
            }
        }
        
        /// <summary>
        /// Cancel is by ref; a handler that sets it changes what the caller reads back after the
        /// call.
        /// </summary>
        public void BeforeLabelEdit(ref short Cancel)
        {
            if ((m_BeforeLabelEditDelegate != null))
            {
                m_BeforeLabelEditDelegate(ref Cancel);
            }
            else
            {
                return;
            }
        }
        
        /// <summary>
        /// Internal, so only code in this assembly can create a sink. Every delegate slot starts
        /// null and the cookie starts at zero until the creating code fills them in.
        /// </summary>
        internal ITreeViewEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OLEDragDropDelegate = null;
            m_OLEDragOverDelegate = null;
            m_OLECompleteDragDelegate = null;
            m_OLESetDataDelegate = null;
            m_OLEGiveFeedbackDelegate = null;
            m_OLEStartDragDelegate = null;
            m_NodeCheckDelegate = null;
            m_DblClickDelegate = null;
            m_ClickDelegate = null;
            m_MouseUpDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseDownDelegate = null;
            m_KeyPressDelegate = null;
            m_KeyUpDelegate = null;
            m_KeyDownDelegate = null;
            m_NodeClickDelegate = null;
            m_ExpandDelegate = null;
            m_CollapseDelegate = null;
            m_AfterLabelEditDelegate = null;
            m_BeforeLabelEditDelegate = null;
        }
    }
    
    internal sealed partial class DImageComboEvents_EventProvider : DImageComboEvents_Event, System.IDisposable
    {
        
        /// <summary>
        /// The COM object handed to the constructor. It is kept for the life of the provider, so
        /// Init can run again after the connection point has been dropped.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// One sink helper per added handler, for every event kind together. It is null before the
        /// first add and again after the last remove.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Connection point found by Init. A null value here is the cue for the next add_ call to
        /// run Init again.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Looks up the event interface's connection point by its GUID, then starts an empty helper
        /// list. It runs only when m_ConnectionPoint is null, so it also replaces any list left
        /// over from earlier.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.UCOMIConnectionPoint tempCP;
            System.Guid tempGUID;
            // The sixteen bytes are the interface GUID in System.Guid's byte-array layout; they
            // are copied into the Guid as they stand.
            byte[] tempBytes = new byte[16];
            tempBytes[0] = 101;
            tempBytes[1] = 166;
            tempBytes[2] = 157;
            tempBytes[3] = 221;
            tempBytes[4] = 148;
            tempBytes[5] = 133;
            tempBytes[6] = 209;
            tempBytes[7] = 17;
            tempBytes[8] = 177;
            tempBytes[9] = 106;
            tempBytes[10] = 0;
            tempBytes[11] = 192;
            tempBytes[12] = 240;
            tempBytes[13] = 40;
            tempBytes[14] = 54;
            tempBytes[15] = 40;
            tempGUID = new System.Guid(tempBytes);
            // The connection point found here is what every later Advise and Unadvise call goes
            // through.
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGUID, out tempCP);
            m_ConnectionPoint = tempCP;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Creates a new sink and connection for each call, even when the same handler was added
        /// before. Adding H twice makes two helpers, and two remove_OLEDragDrop(H) calls are needed
        /// to drop both.
        /// </summary>
        public void add_OLEDragDrop(DImageComboEvents_OLEDragDropEventHandler eventHandler)
        {
            // Locks on the provider itself, so add_ and remove_ calls for every event on this
            // instance run one at a time. Monitor is re-entrant, so a nested call on the same
            // thread does not block.
            System.Threading.Monitor.Enter(this);
            try
            {
                // Lazy start: the connection point and list exist only while at least one handler
                // is attached.
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                // The new helper gets only the OLEDragDrop slot set. Its other delegate slots stay
                // unset, so it carries only this handler.
                MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = new MSComctlLib.DImageComboEvents_SinkHelper();
                int cookie = 0;
                // If Advise throws, the exception leaves before the helper is added to the list,
                // and the finally block still releases the lock.
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                // The cookie must be kept on the helper, because remove_OLEDragDrop passes it to
                // Unadvise to end exactly this connection.
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OLEDragDropDelegate = eventHandler;
                // The helper is listed only after Advise succeeded, so every entry in the list has
                // a live cookie.
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                // Runs on success and on exception alike, so the lock is never left held.
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes at most one helper whose OLEDragDrop delegate equals eventHandler. Delegate
        /// equality compares the target and method, so a new delegate built from the same method
        /// and object matches.
        /// </summary>
        public void remove_OLEDragDrop(DImageComboEvents_OLEDragDropEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Nothing was ever added, or the last handler was already removed, so there is
                // nothing to match against.
                if (m_aEventSinkHelpers == null) return;
                // Counts helpers of every event kind, not just OLEDragDrop ones. The count is
                // taken once; that is safe because the loop returns right after its only RemoveAt.
                int eventCount = m_aEventSinkHelpers.Count;
                int index = 0;
                for (
                ; (index < eventCount); 
                index = (index + 1)
                )
                {
                    MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = ((MSComctlLib.DImageComboEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                    // Helpers for other events have a null OLEDragDrop slot and are skipped here.
                    // A null eventHandler never matches, since a null slot fails the first test.
                    if (((eventSinkHelper.m_OLEDragDropDelegate != null) 
                                && eventSinkHelper.m_OLEDragDropDelegate.Equals(eventHandler)))
                    {
                        // Example: three helpers and H is at index 1. Index 0 does not match,
                        // RemoveAt(1) leaves two helpers, and H's cookie is then unadvised.
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        // eventCount was taken before RemoveAt, so a value of 1 means the list is
                        // now empty. Nulling both fields makes the next add_ call run Init and set
                        // up a fresh connection.
                        if ((eventCount == 1))
                        {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // Returning at once stops the scan after the first match and keeps the
                        // stale eventCount from being used as a bound.
                        return;
                    }
                }
            }
            finally
            {
                // If no helper matched, the loop ends without changing anything, and the lock is
                // released here.
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same steps as add_OLEDragDrop, storing the handler in the OLEDragOver slot of a fresh
        /// helper.
        /// </summary>
        public void add_OLEDragOver(DImageComboEvents_OLEDragOverEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = new MSComctlLib.DImageComboEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OLEDragOverDelegate = eventHandler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Matches only helpers whose OLEDragOver slot equals eventHandler. Example: one
        /// OLEDragOver helper and one Click helper give eventCount 2, so after this removal the
        /// connection point stays open for the Click helper.
        /// </summary>
        public void remove_OLEDragOver(DImageComboEvents_OLEDragOverEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null) return;
                int eventCount = m_aEventSinkHelpers.Count;
                int index = 0;
                for (
                ; (index < eventCount); 
                index = (index + 1)
                )
                {
                    MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = ((MSComctlLib.DImageComboEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                    if (((eventSinkHelper.m_OLEDragOverDelegate != null) 
                                && eventSinkHelper.m_OLEDragOverDelegate.Equals(eventHandler)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((eventCount == 1))
                        {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        return;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds an OLECompleteDrag handler through a new helper and its own advised connection.
        /// </summary>
        public void add_OLECompleteDrag(DImageComboEvents_OLECompleteDragEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = new MSComctlLib.DImageComboEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OLECompleteDragDelegate = eventHandler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same removal rule: first matching helper only, its cookie unadvised, and the shared
        /// state reset when it was the last helper of any kind.
        /// </summary>
        public void remove_OLECompleteDrag(DImageComboEvents_OLECompleteDragEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null) return;
                int eventCount = m_aEventSinkHelpers.Count;
                int index = 0;
                for (
                ; (index < eventCount); 
                index = (index + 1)
                )
                {
                    MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = ((MSComctlLib.DImageComboEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                    if (((eventSinkHelper.m_OLECompleteDragDelegate != null) 
                                && eventSinkHelper.m_OLECompleteDragDelegate.Equals(eventHandler)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((eventCount == 1))
                        {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        return;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Each OLESetData handler gets its own helper and cookie, exactly like the other add_
        /// accessors.
        /// </summary>
        public void add_OLESetData(DImageComboEvents_OLESetDataEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = new MSComctlLib.DImageComboEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OLESetDataDelegate = eventHandler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Matches on the OLESetData slot; unrelated helpers in the shared list are left alone.
        /// </summary>
        public void remove_OLESetData(DImageComboEvents_OLESetDataEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null) return;
                int eventCount = m_aEventSinkHelpers.Count;
                int index = 0;
                for (
                ; (index < eventCount); 
                index = (index + 1)
                )
                {
                    MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = ((MSComctlLib.DImageComboEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                    if (((eventSinkHelper.m_OLESetDataDelegate != null) 
                                && eventSinkHelper.m_OLESetDataDelegate.Equals(eventHandler)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((eventCount == 1))
                        {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        return;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Stores the handler in the OLEGiveFeedback slot after Advise has returned the cookie.
        /// </summary>
        public void add_OLEGiveFeedback(DImageComboEvents_OLEGiveFeedbackEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = new MSComctlLib.DImageComboEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OLEGiveFeedbackDelegate = eventHandler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// If this was the only helper left (eventCount 1), both the list and the connection point
        /// become null.
        /// </summary>
        public void remove_OLEGiveFeedback(DImageComboEvents_OLEGiveFeedbackEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null) return;
                int eventCount = m_aEventSinkHelpers.Count;
                int index = 0;
                for (
                ; (index < eventCount); 
                index = (index + 1)
                )
                {
                    MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = ((MSComctlLib.DImageComboEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                    if (((eventSinkHelper.m_OLEGiveFeedbackDelegate != null) 
                                && eventSinkHelper.m_OLEGiveFeedbackDelegate.Equals(eventHandler)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((eventCount == 1))
                        {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        return;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Initialises the connection point lazily and advises a fresh helper for OLEStartDrag.
        /// </summary>
        public void add_OLEStartDrag(DImageComboEvents_OLEStartDragEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = new MSComctlLib.DImageComboEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OLEStartDragDelegate = eventHandler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first helper whose OLEStartDrag delegate matches; when no helper matches
        /// nothing changes.
        /// </summary>
        public void remove_OLEStartDrag(DImageComboEvents_OLEStartDragEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null) return;
                int eventCount = m_aEventSinkHelpers.Count;
                int index = 0;
                for (
                ; (index < eventCount); 
                index = (index + 1)
                )
                {
                    MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = ((MSComctlLib.DImageComboEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                    if (((eventSinkHelper.m_OLEStartDragDelegate != null) 
                                && eventSinkHelper.m_OLEStartDragDelegate.Equals(eventHandler)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((eventCount == 1))
                        {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        return;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// KeyPress subscription: a lazy Init, then Advise, then the cookie and delegate are stored
        /// on the helper, then it is listed.
        /// </summary>
        public void add_KeyPress(DImageComboEvents_KeyPressEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = new MSComctlLib.DImageComboEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_KeyPressDelegate = eventHandler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: if the list holds only this KeyPress helper, eventCount is 1, and after
        /// Unadvise both shared fields are cleared.
        /// </summary>
        public void remove_KeyPress(DImageComboEvents_KeyPressEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null) return;
                int eventCount = m_aEventSinkHelpers.Count;
                int index = 0;
                for (
                ; (index < eventCount); 
                index = (index + 1)
                )
                {
                    MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = ((MSComctlLib.DImageComboEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                    if (((eventSinkHelper.m_KeyPressDelegate != null) 
                                && eventSinkHelper.m_KeyPressDelegate.Equals(eventHandler)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((eventCount == 1))
                        {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        return;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same add steps, with the handler placed in the KeyUp slot.
        /// </summary>
        public void add_KeyUp(DImageComboEvents_KeyUpEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = new MSComctlLib.DImageComboEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_KeyUpDelegate = eventHandler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The comparison uses the KeyUp slot; a KeyUp handler that was never added leaves the list
        /// unchanged.
        /// </summary>
        public void remove_KeyUp(DImageComboEvents_KeyUpEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null) return;
                int eventCount = m_aEventSinkHelpers.Count;
                int index = 0;
                for (
                ; (index < eventCount); 
                index = (index + 1)
                )
                {
                    MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = ((MSComctlLib.DImageComboEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                    if (((eventSinkHelper.m_KeyUpDelegate != null) 
                                && eventSinkHelper.m_KeyUpDelegate.Equals(eventHandler)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((eventCount == 1))
                        {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        return;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Adds a KeyDown handler on its own connection, so it can be removed independently of any
        /// other handler.
        /// </summary>
        public void add_KeyDown(DImageComboEvents_KeyDownEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = new MSComctlLib.DImageComboEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_KeyDownDelegate = eventHandler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unadvises the cookie of the first KeyDown helper that matches, then clears the shared
        /// state if nothing else was attached.
        /// </summary>
        public void remove_KeyDown(DImageComboEvents_KeyDownEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null) return;
                int eventCount = m_aEventSinkHelpers.Count;
                int index = 0;
                for (
                ; (index < eventCount); 
                index = (index + 1)
                )
                {
                    MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = ((MSComctlLib.DImageComboEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                    if (((eventSinkHelper.m_KeyDownDelegate != null) 
                                && eventSinkHelper.m_KeyDownDelegate.Equals(eventHandler)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((eventCount == 1))
                        {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        return;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Click subscription, with the same lock, lazy Init and per-handler Advise as the others.
        /// </summary>
        public void add_Click(DImageComboEvents_ClickEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = new MSComctlLib.DImageComboEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_ClickDelegate = eventHandler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one Click helper per call; adding a handler twice needs two removals.
        /// </summary>
        public void remove_Click(DImageComboEvents_ClickEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null) return;
                int eventCount = m_aEventSinkHelpers.Count;
                int index = 0;
                for (
                ; (index < eventCount); 
                index = (index + 1)
                )
                {
                    MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = ((MSComctlLib.DImageComboEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                    if (((eventSinkHelper.m_ClickDelegate != null) 
                                && eventSinkHelper.m_ClickDelegate.Equals(eventHandler)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((eventCount == 1))
                        {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        return;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Handler goes into the Dropdown slot of a newly advised helper.
        /// </summary>
        public void add_Dropdown(DImageComboEvents_DropdownEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = new MSComctlLib.DImageComboEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_DropdownDelegate = eventHandler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Matching uses the Dropdown slot; the eventCount check still counts helpers of every
        /// event kind.
        /// </summary>
        public void remove_Dropdown(DImageComboEvents_DropdownEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null) return;
                int eventCount = m_aEventSinkHelpers.Count;
                int index = 0;
                for (
                ; (index < eventCount); 
                index = (index + 1)
                )
                {
                    MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = ((MSComctlLib.DImageComboEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                    if (((eventSinkHelper.m_DropdownDelegate != null) 
                                && eventSinkHelper.m_DropdownDelegate.Equals(eventHandler)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((eventCount == 1))
                        {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        return;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Last add_ accessor: the Change handler gets its own helper and cookie.
        /// </summary>
        public void add_Change(DImageComboEvents_ChangeEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = new MSComctlLib.DImageComboEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_ChangeDelegate = eventHandler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first matching Change helper and resets the connection state when the list
        /// had held only it.
        /// </summary>
        public void remove_Change(DImageComboEvents_ChangeEventHandler eventHandler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null) return;
                int eventCount = m_aEventSinkHelpers.Count;
                int index = 0;
                for (
                ; (index < eventCount); 
                index = (index + 1)
                )
                {
                    MSComctlLib.DImageComboEvents_SinkHelper eventSinkHelper = ((MSComctlLib.DImageComboEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                    if (((eventSinkHelper.m_ChangeDelegate != null) 
                                && eventSinkHelper.m_ChangeDelegate.Equals(eventHandler)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        if ((eventCount == 1))
                        {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        return;
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The container is only stored here; no connection point is looked up until the first add_
        /// call.
        /// </summary>
        public DImageComboEvents_EventProvider(object container)
        {
            // The cast throws InvalidCastException if the object cannot be cast to
            // UCOMIConnectionPointContainer, so a bad container fails at construction time, not on
            // the first subscription.
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.UCOMIConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Lets callers release the connections now instead of waiting for garbage collection.
        /// </summary>
        public void Dispose()
        {
            this.Finalize();
            // After the finalizer logic has run once by hand, this keeps the garbage collector
            // from running it a second time.
            System.GC.SuppressFinalize(this);
        }
    }
}
