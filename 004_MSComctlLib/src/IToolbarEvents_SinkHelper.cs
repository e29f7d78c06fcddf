/*
 * Receives the toolbar's COM events and forwards each one to the delegate field for the same event
 * when one is set; events with a null field are ignored. Fifteen event methods map one to one onto
 * fifteen delegate fields, and m_dwCookie holds the connection cookie for whoever advised this
 * helper.
 */
using System.Runtime.InteropServices;

namespace MSComctlLib {
	/// <summary>
	/// No class interface is generated, so COM sees this object only as IToolbarEvents.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	internal sealed class IToolbarEvents_SinkHelper: MSComctlLib.IToolbarEvents {
        /// <summary>
        /// The delegate fields are public so the code that advises this helper can fill them in
        /// after construction. Each one is checked for null before use.
        /// </summary>
        public IToolbarEvents_ButtonDropDownEventHandler m_ButtonDropDownDelegate;
        public IToolbarEvents_ButtonMenuClickEventHandler m_ButtonMenuClickDelegate;
        public IToolbarEvents_OLEDragDropEventHandler m_OLEDragDropDelegate;
        public IToolbarEvents_OLEDragOverEventHandler m_OLEDragOverDelegate;
        public IToolbarEvents_OLECompleteDragEventHandler m_OLECompleteDragDelegate;
        public IToolbarEvents_OLESetDataEventHandler m_OLESetDataDelegate;
        public IToolbarEvents_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate;
        public IToolbarEvents_OLEStartDragEventHandler m_OLEStartDragDelegate;
        public IToolbarEvents_DblClickEventHandler m_DblClickDelegate;
        public IToolbarEvents_MouseUpEventHandler m_MouseUpDelegate;
        public IToolbarEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public IToolbarEvents_MouseDownEventHandler m_MouseDownDelegate;
        public IToolbarEvents_ClickEventHandler m_ClickDelegate;
        public IToolbarEvents_ChangeEventHandler m_ChangeDelegate;
        public IToolbarEvents_ButtonClickEventHandler m_ButtonClickDelegate;
        /// <summary>
        /// Starts at 0 and holds the cookie from Advise once the subscribing code sets it.
        /// </summary>
        public int m_dwCookie;
		/// <summary>
		/// The Button object arrives by value and is handed to the handler unchanged.
		/// </summary>
		public void ButtonDropDown(
			Button Button ) {
            if ((m_ButtonDropDownDelegate != null)) {
                m_ButtonDropDownDelegate.Invoke(Button);
                return;
            }
        }

		/// <summary>
		/// Forwards the clicked ButtonMenu object; with no handler set, the call returns without
		/// effect.
		/// </summary>
		public void ButtonMenuClick(
			ButtonMenu ButtonMenu ) {
            if ((m_ButtonMenuClickDelegate != null)) {
                m_ButtonMenuClickDelegate.Invoke(ButtonMenu);
                return;
            }
        }

		/// <summary>
		/// All six arguments are by reference, so a handler can change Effect or the others, and
		/// the new values flow back through this call.
		/// </summary>
		public void OLEDragDrop(
			ref DataObject Data ,
			ref  int Effect ,
			ref  short Button ,
			ref  short Shift ,
			ref  float x ,
			ref  float y ) {
            if ((m_OLEDragDropDelegate != null)) {
                m_OLEDragDropDelegate.Invoke(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y);
                return;
            }
        }

		/// <summary>
		/// Adds State to the OLEDragDrop argument list; the order passed to Invoke matches the
		/// parameter order.
		/// </summary>
		public void OLEDragOver(
			ref DataObject Data ,
			ref  int Effect ,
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

		public void OLECompleteDrag(ref  int Effect ) {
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

		/// <summary>
		/// Effect and DefaultCursors are by reference, which lets the handler report them back.
		/// </summary>
		public void OLEGiveFeedback(ref  int Effect , ref  bool DefaultCursors ) {
            if ((m_OLEGiveFeedbackDelegate != null)) {
                m_OLEGiveFeedbackDelegate.Invoke(ref Effect, ref DefaultCursors);
                return;
            }
        }

		public void OLEStartDrag(ref DataObject Data , ref  int AllowedEffects ) {
            if ((m_OLEStartDragDelegate != null)) {
                m_OLEStartDragDelegate.Invoke(ref Data, ref AllowedEffects);
                return;
            }
        }

		/// <summary>
		/// DblClick, Click and Change carry no arguments and only call their delegate when it is
		/// set.
		/// </summary>
		public void DblClick() {
            if ((m_DblClickDelegate != null)) {
                m_DblClickDelegate.Invoke();
                return;
            }
        }

		/// <summary>
		/// Mouse coordinates and button state are by value, so a handler's changes don't reach the
		/// caller.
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

		public void Click() {
            if ((m_ClickDelegate != null)) {
                m_ClickDelegate.Invoke();
                return;
            }
        }

		public void Change() {
            if ((m_ChangeDelegate != null)) {
                m_ChangeDelegate.Invoke();
                return;
            }
        }

		/// <summary>
		/// Unlike ButtonMenuClick, this forwards the Button object itself.
		/// </summary>
		public void ButtonClick(
			Button Button ) {
            if ((m_ButtonClickDelegate != null)) {
                m_ButtonClickDelegate.Invoke(Button);
                return;
            }
        }
		/// <summary>
		/// Internal constructor. The nulling and zeroing repeat the field defaults, leaving every
		/// event ignored until a delegate is assigned.
		/// </summary>
		internal IToolbarEvents_SinkHelper() {
            m_dwCookie = 0;
            m_ButtonDropDownDelegate = null;
            m_ButtonMenuClickDelegate = null;
            m_OLEDragDropDelegate = null;
            m_OLEDragOverDelegate = null;
            m_OLECompleteDragDelegate = null;
            m_OLESetDataDelegate = null;
            m_OLEGiveFeedbackDelegate = null;
            m_OLEStartDragDelegate = null;
            m_DblClickDelegate = null;
            m_MouseUpDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseDownDelegate = null;
            m_ClickDelegate = null;
            m_ChangeDelegate = null;
            m_ButtonClickDelegate = null;
        }
	}
}
