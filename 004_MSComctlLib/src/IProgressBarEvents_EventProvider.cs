/*
 * Bridges the progress bar's COM connection-point events to .NET delegates. The constructor keeps
 * the control's connection point container, and the first add_ call runs Init to find the event
 * connection point and start an empty helper list. Each add_ call wraps one handler in a new
 * IProgressBarEvents_SinkHelper and advises it as a separate sink, so the control calls every sink
 * for every event and a sink without a delegate for that event does nothing. Each remove_ call
 * unadvises one matching sink; removing the last drops the connection, and all add_ and remove_
 * calls lock this instance.
 */
using System;
using System.Runtime.InteropServices;

namespace MSComctlLib {
	internal sealed partial class IProgressBarEvents_EventProvider: MSComctlLib.IProgressBarEvents_Event, IDisposable {
		/// <summary>
		/// Set only by the constructor and never cleared, so Init can run again after every handler
		/// has been removed.
		/// </summary>
		private UCOMIConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Holds one sink helper per successful add_ call, in subscription order. It is null before
		/// the first add_ and again after the last remove_, which is what the remove_ methods test
		/// to return early.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// Null means no sink is connected; every add_ method tests it to decide whether Init must
		/// run first.
		/// </summary>
		private UCOMIConnectionPoint m_ConnectionPoint;
		/// <summary>
		/// Runs under the caller's lock. It asks the container for the connection point matching
		/// the interface ID below and replaces the helper list with a new empty one. It must only
		/// run while no sinks are advised, or their cookies would be lost.
		/// </summary>
		private void Init() {
			UCOMIConnectionPoint pCP = null;
			// The Guid byte-array constructor needs exactly 16 bytes and throws otherwise.
			Guid iid = new Guid(new byte[] { 0x21,0x3A,0x05,0x35,0x89,0x85,0xD1,0x11,0xB1,0x6A,0x00,0xC0,0xF0,0x28,0x36,0x28 } );
			// An error result from the container surfaces as an exception. The assignment below is
			// then skipped, m_ConnectionPoint stays null and the next add_ tries Init again.
			this.m_ConnectionPointContainer.FindConnectionPoint(ref iid, out pCP);
			this.m_ConnectionPoint = pCP;
			this.m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		/// <summary>
		/// Subscribes one OLEDragDrop handler. It connects lazily, then registers a fresh sink that
		/// carries only this delegate, leaving the sink's other nine delegates null so it ignores
		/// the other events.
		/// </summary>
		public  void add_OLEDragDrop(MSComctlLib.IProgressBarEvents_OLEDragDropEventHandler handler) {
			// The lock keeps the null test, Init, Advise and the list update of one call from
			// interleaving with any other add_ or remove_ on this provider.
			lock(this) {
				if (this.m_ConnectionPoint == null) {
					this.Init();
				}
                MSComctlLib.IProgressBarEvents_SinkHelper helper = new MSComctlLib.IProgressBarEvents_SinkHelper();
				int cookie = 0;
				// Advise hands the sink to the control and returns the cookie that Unadvise will
				// need, so the cookie is stored on the helper itself.
				this.m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_OLEDragDropDelegate = handler;
				// The helper is listed only after Advise returns; if Advise throws, nothing is
				// recorded and the list is unchanged.
				this.m_aEventSinkHelpers.Add(helper);
			}
		}

		/// <summary>
		/// Unsubscribes by scanning the list for the first helper whose OLEDragDrop delegate equals
		/// handler, removing it from the list and unadvising its cookie. A handler that is not
		/// found leaves everything as it was.
		/// </summary>
		public  void remove_OLEDragDrop(MSComctlLib.IProgressBarEvents_OLEDragDropEventHandler handler) {
			lock(this) {
				int index = 0;
				// A null list means nothing was ever added or everything was removed, so there is
				// nothing to unadvise.
				if (this.m_aEventSinkHelpers == null) return;
				for (index = 0; (index < this.m_aEventSinkHelpers.Count); index = (index + 1)) {
					MSComctlLib.IProgressBarEvents_SinkHelper helper = ((MSComctlLib.IProgressBarEvents_SinkHelper) (this.m_aEventSinkHelpers[index]));
					// The null test skips helpers made for other events. Delegate equality
					// compares target and method, so adding the same handler twice gives two
					// helpers, and one remove_ detaches only the first, leaving the handler still
					// called once.
					if (helper.m_OLEDragDropDelegate != null && (helper.m_OLEDragDropDelegate.Equals(handler) == true)) {
						this.m_aEventSinkHelpers.RemoveAt(index);
						this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
						// Example: with two helpers listed, the first remove_ leaves Count 1 and
						// keeps the connection. The second leaves 0, so both fields are nulled and
						// the next add_ runs Init again.
						if (this.m_aEventSinkHelpers.Count < 1) {
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}
                        // Stopping here removes at most one subscription per call and avoids
                        // reading past the index that RemoveAt just shifted.
                        break;
					}
				}
			}
		}

		/// <summary>
		/// Same pattern as add_OLEDragDrop, but the new helper carries only the OLEDragOver
		/// delegate. Whichever add_ runs first on a fresh provider performs the Init.
		/// </summary>
		public  void add_OLEDragOver(MSComctlLib.IProgressBarEvents_OLEDragOverEventHandler handler) {
			lock(this) {
				if (this.m_ConnectionPoint == null) {
					this.Init();
				}
                MSComctlLib.IProgressBarEvents_SinkHelper helper = new MSComctlLib.IProgressBarEvents_SinkHelper();
				int cookie = 0;
				this.m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_OLEDragOverDelegate = handler;
				this.m_aEventSinkHelpers.Add(helper);
			}
		}

		/// <summary>
		/// Matches only on m_OLEDragOverDelegate, so a helper subscribed for another event is never
		/// removed here, even when both delegates share a target and method.
		/// </summary>
		public  void remove_OLEDragOver(MSComctlLib.IProgressBarEvents_OLEDragOverEventHandler handler) {
			lock(this) {
				int index = 0;
				if (this.m_aEventSinkHelpers == null) return;
				for (index = 0; (index < this.m_aEventSinkHelpers.Count); index = (index + 1)) {
					MSComctlLib.IProgressBarEvents_SinkHelper helper = ((MSComctlLib.IProgressBarEvents_SinkHelper) (this.m_aEventSinkHelpers[index]));
					if (helper.m_OLEDragOverDelegate != null && (helper.m_OLEDragOverDelegate.Equals(handler) == true)) {
						this.m_aEventSinkHelpers.RemoveAt(index);
						this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
						if (this.m_aEventSinkHelpers.Count < 1) {
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}
                        break;
					}
				}
			}
		}

		/// <summary>
		/// Each subscription costs one Advise call and one cookie. Subscribing three handlers here
		/// yields three sinks, each receiving every event from the control.
		/// </summary>
		public  void add_OLECompleteDrag(MSComctlLib.IProgressBarEvents_OLECompleteDragEventHandler handler) {
			lock(this) {
				if (this.m_ConnectionPoint == null) {
					this.Init();
				}
                MSComctlLib.IProgressBarEvents_SinkHelper helper = new MSComctlLib.IProgressBarEvents_SinkHelper();
				int cookie = 0;
				this.m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_OLECompleteDragDelegate = handler;
				this.m_aEventSinkHelpers.Add(helper);
			}
		}

		public  void remove_OLECompleteDrag(MSComctlLib.IProgressBarEvents_OLECompleteDragEventHandler handler) {
			lock(this) {
				int index = 0;
				if (this.m_aEventSinkHelpers == null) return;
				for (index = 0; (index < this.m_aEventSinkHelpers.Count); index = (index + 1)) {
					MSComctlLib.IProgressBarEvents_SinkHelper helper = ((MSComctlLib.IProgressBarEvents_SinkHelper) (this.m_aEventSinkHelpers[index]));
					if (helper.m_OLECompleteDragDelegate != null && (helper.m_OLECompleteDragDelegate.Equals(handler) == true)) {
						this.m_aEventSinkHelpers.RemoveAt(index);
						this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
						if (this.m_aEventSinkHelpers.Count < 1) {
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}
                        break;
					}
				}
			}
		}

		public  void add_OLESetData(MSComctlLib.IProgressBarEvents_OLESetDataEventHandler handler) {
			lock(this) {
				if (this.m_ConnectionPoint == null) {
					this.Init();
				}
                MSComctlLib.IProgressBarEvents_SinkHelper helper = new MSComctlLib.IProgressBarEvents_SinkHelper();
				int cookie = 0;
				this.m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_OLESetDataDelegate = handler;
				this.m_aEventSinkHelpers.Add(helper);
			}
		}

		/// <summary>
		/// The loop never sees an empty list, because the last removal sets the list to null rather
		/// than leaving it with Count 0.
		/// </summary>
		public  void remove_OLESetData(MSComctlLib.IProgressBarEvents_OLESetDataEventHandler handler) {
			lock(this) {
				int index = 0;
				if (this.m_aEventSinkHelpers == null) return;
				for (index = 0; (index < this.m_aEventSinkHelpers.Count); index = (index + 1)) {
					MSComctlLib.IProgressBarEvents_SinkHelper helper = ((MSComctlLib.IProgressBarEvents_SinkHelper) (this.m_aEventSinkHelpers[index]));
					if (helper.m_OLESetDataDelegate != null && (helper.m_OLESetDataDelegate.Equals(handler) == true)) {
						this.m_aEventSinkHelpers.RemoveAt(index);
						this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
						if (this.m_aEventSinkHelpers.Count < 1) {
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}
                        break;
					}
				}
			}
		}

		public  void add_OLEGiveFeedback(MSComctlLib.IProgressBarEvents_OLEGiveFeedbackEventHandler handler) {
			lock(this) {
				if (this.m_ConnectionPoint == null) {
					this.Init();
				}
                MSComctlLib.IProgressBarEvents_SinkHelper helper = new MSComctlLib.IProgressBarEvents_SinkHelper();
				int cookie = 0;
				this.m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_OLEGiveFeedbackDelegate = handler;
				this.m_aEventSinkHelpers.Add(helper);
			}
		}

		/// <summary>
		/// Once both fields are nulled below, any further remove_ for any event returns at the
		/// null-list check.
		/// </summary>
		public  void remove_OLEGiveFeedback(MSComctlLib.IProgressBarEvents_OLEGiveFeedbackEventHandler handler) {
			lock(this) {
				int index = 0;
				if (this.m_aEventSinkHelpers == null) return;
				for (index = 0; (index < this.m_aEventSinkHelpers.Count); index = (index + 1)) {
					MSComctlLib.IProgressBarEvents_SinkHelper helper = ((MSComctlLib.IProgressBarEvents_SinkHelper) (this.m_aEventSinkHelpers[index]));
					if (helper.m_OLEGiveFeedbackDelegate != null && (helper.m_OLEGiveFeedbackDelegate.Equals(handler) == true)) {
						this.m_aEventSinkHelpers.RemoveAt(index);
						this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
						if (this.m_aEventSinkHelpers.Count < 1) {
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}
                        break;
					}
				}
			}
		}

		/// <summary>
		/// Helpers for every event share one list. A provider with one OLEStartDrag handler and one
		/// Click handler holds two helpers and two cookies.
		/// </summary>
		public  void add_OLEStartDrag(MSComctlLib.IProgressBarEvents_OLEStartDragEventHandler handler) {
			lock(this) {
				if (this.m_ConnectionPoint == null) {
					this.Init();
				}
                MSComctlLib.IProgressBarEvents_SinkHelper helper = new MSComctlLib.IProgressBarEvents_SinkHelper();
				int cookie = 0;
				this.m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_OLEStartDragDelegate = handler;
				this.m_aEventSinkHelpers.Add(helper);
			}
		}

		public  void remove_OLEStartDrag(MSComctlLib.IProgressBarEvents_OLEStartDragEventHandler handler) {
			lock(this) {
				int index = 0;
				if (this.m_aEventSinkHelpers == null) return;
				for (index = 0; (index < this.m_aEventSinkHelpers.Count); index = (index + 1)) {
					MSComctlLib.IProgressBarEvents_SinkHelper helper = ((MSComctlLib.IProgressBarEvents_SinkHelper) (this.m_aEventSinkHelpers[index]));
					if (helper.m_OLEStartDragDelegate != null && (helper.m_OLEStartDragDelegate.Equals(handler) == true)) {
						this.m_aEventSinkHelpers.RemoveAt(index);
						this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
						if (this.m_aEventSinkHelpers.Count < 1) {
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}
                        break;
					}
				}
			}
		}

		public  void add_Click(MSComctlLib.IProgressBarEvents_ClickEventHandler handler) {
			lock(this) {
				if (this.m_ConnectionPoint == null) {
					this.Init();
				}
                MSComctlLib.IProgressBarEvents_SinkHelper helper = new MSComctlLib.IProgressBarEvents_SinkHelper();
				int cookie = 0;
				this.m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_ClickDelegate = handler;
				this.m_aEventSinkHelpers.Add(helper);
			}
		}

		public  void remove_Click(MSComctlLib.IProgressBarEvents_ClickEventHandler handler) {
			lock(this) {
				int index = 0;
				if (this.m_aEventSinkHelpers == null) return;
				for (index = 0; (index < this.m_aEventSinkHelpers.Count); index = (index + 1)) {
					MSComctlLib.IProgressBarEvents_SinkHelper helper = ((MSComctlLib.IProgressBarEvents_SinkHelper) (this.m_aEventSinkHelpers[index]));
					if (helper.m_ClickDelegate != null && (helper.m_ClickDelegate.Equals(handler) == true)) {
						this.m_aEventSinkHelpers.RemoveAt(index);
						this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
						if (this.m_aEventSinkHelpers.Count < 1) {
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}
                        break;
					}
				}
			}
		}

		/// <summary>
		/// Mouse handlers are registered the same way. Each still gets its own sink, so every
		/// listed helper receives MouseUp, and only the one holding m_MouseUpDelegate acts on it.
		/// </summary>
		public  void add_MouseUp(MSComctlLib.IProgressBarEvents_MouseUpEventHandler handler) {
			lock(this) {
				if (this.m_ConnectionPoint == null) {
					this.Init();
				}
                MSComctlLib.IProgressBarEvents_SinkHelper helper = new MSComctlLib.IProgressBarEvents_SinkHelper();
				int cookie = 0;
				this.m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_MouseUpDelegate = handler;
				this.m_aEventSinkHelpers.Add(helper);
			}
		}

		public  void remove_MouseUp(MSComctlLib.IProgressBarEvents_MouseUpEventHandler handler) {
			lock(this) {
				int index = 0;
				if (this.m_aEventSinkHelpers == null) return;
				for (index = 0; (index < this.m_aEventSinkHelpers.Count); index = (index + 1)) {
					MSComctlLib.IProgressBarEvents_SinkHelper helper = ((MSComctlLib.IProgressBarEvents_SinkHelper) (this.m_aEventSinkHelpers[index]));
					if (helper.m_MouseUpDelegate != null && (helper.m_MouseUpDelegate.Equals(handler) == true)) {
						this.m_aEventSinkHelpers.RemoveAt(index);
						this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
						if (this.m_aEventSinkHelpers.Count < 1) {
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}
                        break;
					}
				}
			}
		}

		public  void add_MouseMove(MSComctlLib.IProgressBarEvents_MouseMoveEventHandler handler) {
			lock(this) {
				if (this.m_ConnectionPoint == null) {
					this.Init();
				}
                MSComctlLib.IProgressBarEvents_SinkHelper helper = new MSComctlLib.IProgressBarEvents_SinkHelper();
				int cookie = 0;
				this.m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_MouseMoveDelegate = handler;
				this.m_aEventSinkHelpers.Add(helper);
			}
		}

		public  void remove_MouseMove(MSComctlLib.IProgressBarEvents_MouseMoveEventHandler handler) {
			lock(this) {
				int index = 0;
				if (this.m_aEventSinkHelpers == null) return;
				for (index = 0; (index < this.m_aEventSinkHelpers.Count); index = (index + 1)) {
					MSComctlLib.IProgressBarEvents_SinkHelper helper = ((MSComctlLib.IProgressBarEvents_SinkHelper) (this.m_aEventSinkHelpers[index]));
					if (helper.m_MouseMoveDelegate != null && (helper.m_MouseMoveDelegate.Equals(handler) == true)) {
						this.m_aEventSinkHelpers.RemoveAt(index);
						this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
						if (this.m_aEventSinkHelpers.Count < 1) {
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}
                        break;
					}
				}
			}
		}

		public  void add_MouseDown(MSComctlLib.IProgressBarEvents_MouseDownEventHandler handler) {
			lock(this) {
				if (this.m_ConnectionPoint == null) {
					this.Init();
				}
                MSComctlLib.IProgressBarEvents_SinkHelper helper = new MSComctlLib.IProgressBarEvents_SinkHelper();
				int cookie = 0;
				this.m_ConnectionPoint.Advise(helper, out cookie);
				helper.m_dwCookie = cookie;
				helper.m_MouseDownDelegate = handler;
				this.m_aEventSinkHelpers.Add(helper);
			}
		}

		public  void remove_MouseDown(MSComctlLib.IProgressBarEvents_MouseDownEventHandler handler) {
			lock(this) {
				int index = 0;
				if (this.m_aEventSinkHelpers == null) return;
				for (index = 0; (index < this.m_aEventSinkHelpers.Count); index = (index + 1)) {
					MSComctlLib.IProgressBarEvents_SinkHelper helper = ((MSComctlLib.IProgressBarEvents_SinkHelper) (this.m_aEventSinkHelpers[index]));
					if (helper.m_MouseDownDelegate != null && (helper.m_MouseDownDelegate.Equals(handler) == true)) {
						this.m_aEventSinkHelpers.RemoveAt(index);
						this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
						if (this.m_aEventSinkHelpers.Count < 1) {
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}
                        break;
					}
				}
			}
		}
		/// <summary>
		/// The cast to UCOMIConnectionPointContainer throws here when the object lacks that
		/// interface. Nothing is connected until the first add_.
		/// </summary>
		public IProgressBarEvents_EventProvider(object pContainer) {
			this.m_ConnectionPointContainer = ((UCOMIConnectionPointContainer) (pContainer));
		}

		/// <summary>
		/// Runs the instance's Finalize through reflection, then suppresses the garbage collector's
		/// own finalization so that Finalize does not run a second time.
		/// </summary>
		public void Dispose() {
            // Finalize is protected, hence the NonPublic lookup on object. Invoking the MethodInfo
            // dispatches virtually, so any Finalize override on this type is what runs.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            // Without this, the garbage collector would call Finalize again later for the same
            // instance.
            System.GC.SuppressFinalize(this);
		}
	}
}
