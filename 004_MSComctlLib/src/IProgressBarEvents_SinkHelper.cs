/*
 * Receives the progress bar's COM events and forwards each one to its matching delegate field when
 * that field is set, otherwise ignoring it. The event provider creates one helper per handler,
 * fills in one delegate and the Advise cookie, and keeps the helper in its list until remove_.
 */
using System.Runtime.InteropServices;

namespace MSComctlLib {
	/// <summary>
	/// With ClassInterfaceType.None no class interface is generated, so COM callers reach this
	/// object only through IProgressBarEvents.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	internal sealed class IProgressBarEvents_SinkHelper: MSComctlLib.IProgressBarEvents {
        /// <summary>
        /// The event provider sets at most one of these per helper; the rest stay null, so their
        /// events fall through.
        /// </summary>
        public IProgressBarEvents_OLEDragDropEventHandler m_OLEDragDropDelegate;
        public IProgressBarEvents_OLEDragOverEventHandler m_OLEDragOverDelegate;
        public IProgressBarEvents_OLECompleteDragEventHandler m_OLECompleteDragDelegate;
        public IProgressBarEvents_OLESetDataEventHandler m_OLESetDataDelegate;
        public IProgressBarEvents_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate;
        public IProgressBarEvents_OLEStartDragEventHandler m_OLEStartDragDelegate;
        public IProgressBarEvents_ClickEventHandler m_ClickDelegate;
        public IProgressBarEvents_MouseUpEventHandler m_MouseUpDelegate;
        public IProgressBarEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public IProgressBarEvents_MouseDownEventHandler m_MouseDownDelegate;
        /// <summary>
        /// Connection cookie returned by Advise. It stays 0 until the provider stores it and is
        /// read back when unadvising.
        /// </summary>
        public int m_dwCookie;
		/// <summary>
		/// Data, Effect, Button, Shift and the coordinates are passed by reference straight
		/// through, so values the handler writes go back out through these parameters.
		/// </summary>
		public void OLEDragDrop(ref DataObject Data, ref int Effect, ref  short Button , ref  short Shift , ref  float x , ref  float y) {
            if ((m_OLEDragDropDelegate != null)) {
                m_OLEDragDropDelegate.Invoke(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y);
                return;
            }
        }

		/// <summary>
		/// Same forwarding as OLEDragDrop plus State, all by reference.
		/// </summary>
		public void OLEDragOver(
			ref DataObject Data,
			ref int Effect,
			ref  short Button ,
			ref  short Shift ,
			ref  float x ,
			ref  float y ,
			ref  short State ) {
            if ((m_OLEDragOverDelegate != null)) {
                m_OLEDragOverDelegate.Invoke(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y, ref State);
                return;
            }
        }

		public void OLECompleteDrag(ref int Effect ) {
            if ((m_OLECompleteDragDelegate != null)) {
                m_OLECompleteDragDelegate.Invoke(ref Effect);
                return;
            }
        }

		public void OLESetData(ref DataObject Data , ref  short DataFormat ) {
            if ((m_OLESetDataDelegate != null)) {
                m_OLESetDataDelegate.Invoke(ref Data, ref DataFormat);
                return;
            }
        }

		public void OLEGiveFeedback(ref int Effect , ref bool DefaultCursors ) {
            if ((m_OLEGiveFeedbackDelegate != null)) {
                m_OLEGiveFeedbackDelegate.Invoke(ref Effect, ref DefaultCursors);
                return;
            }
        }

		public void OLEStartDrag(ref DataObject Data , ref int AllowedEffects ) {
            if ((m_OLEStartDragDelegate != null)) {
                m_OLEStartDragDelegate.Invoke(ref Data, ref AllowedEffects);
                return;
            }
        }

		/// <summary>
		/// With no delegate set, the event is dropped and nothing reaches any handler.
		/// </summary>
		public void Click() {
            if ((m_ClickDelegate != null)) {
                m_ClickDelegate.Invoke();
                return;
            }
        }

		/// <summary>
		/// Mouse events take their values by value, so a handler's changes to Button, Shift, x or y
		/// stay local.
		/// </summary>
		public void MouseUp(
			 short Button ,
			 short Shift ,
			int x ,
			int y ) {
            if ((m_MouseUpDelegate != null)) {
                m_MouseUpDelegate.Invoke(Button, Shift, x, y);
                return;
            }
        }

		public void MouseMove(
			 short Button ,
			 short Shift ,
			int x ,
			int y ) {
            if ((m_MouseMoveDelegate != null)) {
                m_MouseMoveDelegate.Invoke(Button, Shift, x, y);
                return;
            }
        }

		public void MouseDown(
			 short Button ,
			 short Shift ,
			int x ,
			int y ) {
            if ((m_MouseDownDelegate != null)) {
                m_MouseDownDelegate.Invoke(Button, Shift, x, y);
                return;
            }
        }
		/// <summary>
		/// Internal, so only code in this assembly creates helpers. The explicit assignments match
		/// the field defaults.
		/// </summary>
		internal IProgressBarEvents_SinkHelper() {
            m_dwCookie = 0;
            m_OLEDragDropDelegate = null;
            m_OLEDragOverDelegate = null;
            m_OLECompleteDragDelegate = null;
            m_OLESetDataDelegate = null;
            m_OLEGiveFeedbackDelegate = null;
            m_OLEStartDragDelegate = null;
            m_ClickDelegate = null;
            m_MouseUpDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseDownDelegate = null;
        }
	}
}
