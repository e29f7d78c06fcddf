using System.Runtime.InteropServices;

namespace MSComctlLib {
	/// <summary>
	/// Exposes no class interface, so COM clients see this object only through IProgressBarEvents.
	/// Each instance is advised on its own and carries a single handler; the other delegate fields
	/// stay null.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	internal sealed class IProgressBarEvents_SinkHelper: MSComctlLib.IProgressBarEvents {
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
        /// Connection cookie returned by Advise. It is 0 until the provider assigns it, and it is
        /// needed later to Unadvise this instance.
        /// </summary>
        public int m_dwCookie;
		/// <summary>
		/// Arguments are passed by ref, so values the handler writes go back to the control. With
		/// no handler set, the event is ignored.
		/// </summary>
		public void OLEDragDrop(ref DataObject a, ref int b, ref  short c , ref  short d , ref  float e , ref  float f) {
            if ((m_OLEDragDropDelegate != null)) {
                m_OLEDragDropDelegate.Invoke(ref a, ref b, ref c, ref d, ref e, ref f);
                return;
            }
        }

		public void OLEDragOver(
			ref DataObject a,
			ref int b,
			ref  short c ,
			ref  short d ,
			ref  float e ,
			ref  float f ,
			ref  short g ) {
            if ((m_OLEDragOverDelegate != null)) {
                m_OLEDragOverDelegate.Invoke(ref a, ref b, ref c, ref d, ref e, ref f, ref g);
                return;
            }
        }

		public void OLECompleteDrag(ref int a ) {
            if ((m_OLECompleteDragDelegate != null)) {
                m_OLECompleteDragDelegate.Invoke(ref a);
                return;
            }
        }

		public void OLESetData(ref DataObject a , ref  short b ) {
            if ((m_OLESetDataDelegate != null)) {
                m_OLESetDataDelegate.Invoke(ref a, ref b);
                return;
            }
        }

		public void OLEGiveFeedback(ref int a , ref bool b ) {
            if ((m_OLEGiveFeedbackDelegate != null)) {
                m_OLEGiveFeedbackDelegate.Invoke(ref a, ref b);
                return;
            }
        }

		public void OLEStartDrag(ref DataObject a , ref int b ) {
            if ((m_OLEStartDragDelegate != null)) {
                m_OLEStartDragDelegate.Invoke(ref a, ref b);
                return;
            }
        }

		/// <summary>
		/// When this helper has no delegate for an event, the call returns without effect and the
		/// control's call still succeeds.
		/// </summary>
		public void Click() {
            if ((m_ClickDelegate != null)) {
                m_ClickDelegate.Invoke();
                return;
            }
        }

		public void MouseUp(
			 short a ,
			 short b ,
			int c ,
			int d ) {
            if ((m_MouseUpDelegate != null)) {
                m_MouseUpDelegate.Invoke(a, b, c, d);
                return;
            }
        }

		public void MouseMove(
			 short a ,
			 short b ,
			int c ,
			int d ) {
            if ((m_MouseMoveDelegate != null)) {
                m_MouseMoveDelegate.Invoke(a, b, c, d);
                return;
            }
        }

		public void MouseDown(
			 short a ,
			 short b ,
			int c ,
			int d ) {
            if ((m_MouseDownDelegate != null)) {
                m_MouseDownDelegate.Invoke(a, b, c, d);
                return;
            }
        }
		/// <summary>
		/// Starts with no cookie and no handler. The provider sets exactly one delegate after
		/// Advise.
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
