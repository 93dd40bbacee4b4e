/*
 * Connects .NET delegates to the COM events of a tab control object through the connection-point
 * protocol. The constructor keeps the event source as an IConnectionPointContainer, and the first
 * add_ call for any event runs Init, which looks up the one connection point for the events
 * interface and creates the shared sink list. Each add_ call makes a new __XTab_SinkHelper,
 * advises it on that connection point, stores the returned cookie and the handler in it, and
 * appends it to the list. Each remove_ call finds the first sink whose field for that event equals
 * the handler, unadvises it by cookie and drops it from the list. When that sink was the only one
 * left, the connection point is released and both fields go back to null, so a later add starts
 * again from Init. Every add and remove locks the provider instance because they all share that
 * list and connection point.
 */
namespace Tab_Control {
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    internal sealed partial class __XTab_EventProvider : __XTab_Event, IDisposable {
        /// <summary>
        /// Set once by the constructor and read only by Init, which asks it for the connection
        /// point.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink per add_ call, for all event kinds together, in insertion order. Init
        /// sets it together with m_ConnectionPoint, and the last removal clears both.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Doubles as the initialized flag: every add_ method calls Init while this is null.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Must run before any Advise. Callers hold the lock on this instance, and it replaces the
        /// list with a new empty one, so it is only called while no connection point is held.
        /// </summary>
        private void Init() {
            IConnectionPoint pCP = null;
            // Interface identifier of the outgoing events interface whose connection point is
            // requested. It is the same for every event kind, so one connection point serves all
            // of them.
            Guid eventsGuid = new Guid("783AE7CC-BB65-4E1B-9868-890B821F3849");

            // FindConnectionPoint fills pCP through its out parameter. The interop declaration
            // turns a failing HRESULT into an exception, so in that case the two assignments below
            // do not run and both fields keep their previous values.
            m_ConnectionPointContainer.FindConnectionPoint(ref eventsGuid, out pCP);
            m_ConnectionPoint = pCP;
            // A fresh list per connection point, because the cookies stored in its sinks are only
            // valid for the connection point that issued them.
            m_aEventSinkHelpers = new ArrayList();
        }

        // BeforeTabSwitch
        public void add_BeforeTabSwitch(__XTab_BeforeTabSwitchEventHandler handler) {
            // Locks the provider itself, so an add racing a remove cannot see the connection point
            // released between the null check and the Advise call.
            lock (this) {
                // Init the Event if necessary
                if (m_ConnectionPoint == null)
                    Init();

                // A new sink on every call, even when the same handler was added before; each sink
                // is a separate COM connection.
                __XTab_SinkHelper aSink = new __XTab_SinkHelper();
                // Advise writes the connection's cookie straight into the sink's m_dwCookie field.
                // remove_ later passes that cookie to Unadvise to end only this connection.
                m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);
                aSink.m_BeforeTabSwitchDelegate = handler;
                // Only sinks stored here can be found and unadvised later by the remove_ methods.
                m_aEventSinkHelpers.Add(aSink);
            }
        }
        /// <summary>
        /// Undoes one earlier add_BeforeTabSwitch with an equal handler. If no sink matches, the
        /// loop ends and the list and connection point stay as they were.
        /// </summary>
        public void remove_BeforeTabSwitch(__XTab_BeforeTabSwitchEventHandler handler) {
            lock (this) {
                // Null before any add and after the last sink was removed. Nothing is advised
                // then, so there is nothing to undo.
                if (m_aEventSinkHelpers == null)
                    return;
                // Read once before the loop. The loop stops at the first match, right after the
                // only RemoveAt, so the shrinking list never skips or overruns an index.
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++) {
                    __XTab_SinkHelper aSink = (__XTab_SinkHelper)(m_aEventSinkHelpers[index]);
                    // Only sinks created by add_BeforeTabSwitch have this field assigned, so sinks
                    // for other events are skipped. Delegate Equals compares target and method, so
                    // a new delegate built from the same method on the same object still matches.
                    if (aSink.m_BeforeTabSwitchDelegate != null && aSink.m_BeforeTabSwitchDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(index);
                        // Ends this sink's COM connection by its cookie. The sink has already been
                        // taken out of the list.
                        m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                        // count is the list size before RemoveAt, across all event kinds. Example:
                        // one Click sink and one KeyDown sink give count 2, so removing Click
                        // keeps the connection point; the later KeyDown removal sees count 1 and
                        // releases it.
                        if (count == 1) {
                            // Drops the runtime callable wrapper's reference to the connection
                            // point. A later add gets a new one through Init.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            // Nulling both fields puts the provider back in its starting state:
                            // remove_ calls return at the null check, and the next add_ call runs
                            // Init.
                            m_aEventSinkHelpers = null;
                        }
                        // Stops after one match. Example: a handler added twice makes two sinks;
                        // the first remove drops the earlier sink and a second remove drops the
                        // other.
                        break;
                    }
                }
            }
        }
        // TabSwitch
        public void add_TabSwitch(__XTab_TabSwitchEventHandler handler) {
            // Same steps as add_BeforeTabSwitch, but only m_TabSwitchDelegate is assigned, so only
            // remove_TabSwitch will find this sink.
            lock (this) {
                // Init the Event if necessary
                if (m_ConnectionPoint == null)
                    Init();

                __XTab_SinkHelper aSink = new __XTab_SinkHelper();
                m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);
                aSink.m_TabSwitchDelegate = handler;
                m_aEventSinkHelpers.Add(aSink);
            }
        }
        /// <summary>
        /// Searches the same shared list as every other remove_ method, but checks only
        /// m_TabSwitchDelegate.
        /// </summary>
        public void remove_TabSwitch(__XTab_TabSwitchEventHandler handler) {
            lock (this) {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++) {
                    __XTab_SinkHelper aSink = (__XTab_SinkHelper)(m_aEventSinkHelpers[index]);
                    if (aSink.m_TabSwitchDelegate != null && aSink.m_TabSwitchDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                        // The release happens only when this was the last sink of any kind, so a
                        // TabSwitch sink keeps the connection alive for other events as well.
                        if (count == 1) {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }
        // Click
        public void add_Click(__XTab_ClickEventHandler handler) {
            // After the last handler of any event has been removed, m_ConnectionPoint is null
            // again, and this add calls Init to get a new connection point.
            lock (this) {
                // Init the Event if necessary
                if (m_ConnectionPoint == null)
                    Init();

                __XTab_SinkHelper aSink = new __XTab_SinkHelper();
                m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);
                aSink.m_ClickDelegate = handler;
                m_aEventSinkHelpers.Add(aSink);
            }
        }
        /// <summary>
        /// A handler that was never added for Click, or was already removed, matches nothing and
        /// leaves the state unchanged.
        /// </summary>
        public void remove_Click(__XTab_ClickEventHandler handler) {
            lock (this) {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++) {
                    __XTab_SinkHelper aSink = (__XTab_SinkHelper)(m_aEventSinkHelpers[index]);
                    if (aSink.m_ClickDelegate != null && aSink.m_ClickDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                        if (count == 1) {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }
        // DblClick
        public void add_DblClick(__XTab_DblClickEventHandler handler) {
            // Adding the same DblClick handler twice advises two sinks with two cookies, and each
            // one then needs its own remove_DblClick call.
            lock (this) {
                // Init the Event if necessary
                if (m_ConnectionPoint == null)
                    Init();

                __XTab_SinkHelper aSink = new __XTab_SinkHelper();
                m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);
                aSink.m_DblClickDelegate = handler;
                m_aEventSinkHelpers.Add(aSink);
            }
        }
        /// <summary>
        /// Each call undoes at most one add_DblClick.
        /// </summary>
        public void remove_DblClick(__XTab_DblClickEventHandler handler) {
            lock (this) {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++) {
                    __XTab_SinkHelper aSink = (__XTab_SinkHelper)(m_aEventSinkHelpers[index]);
                    if (aSink.m_DblClickDelegate != null && aSink.m_DblClickDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                        if (count == 1) {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }
        // KeyDown
        public void add_KeyDown(__XTab_KeyDownEventHandler handler) {
            // The lock covers Init, Advise and the list append together, so two threads adding at
            // once cannot both run Init and lose the sinks of one connection point.
            lock (this) {
                // Init the Event if necessary
                if (m_ConnectionPoint == null)
                    Init();

                __XTab_SinkHelper aSink = new __XTab_SinkHelper();
                m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);
                aSink.m_KeyDownDelegate = handler;
                m_aEventSinkHelpers.Add(aSink);
            }
        }
        /// <summary>
        /// Passing null as handler matches nothing: Equals is only reached for a non-null field,
        /// and a delegate never equals null.
        /// </summary>
        public void remove_KeyDown(__XTab_KeyDownEventHandler handler) {
            lock (this) {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++) {
                    __XTab_SinkHelper aSink = (__XTab_SinkHelper)(m_aEventSinkHelpers[index]);
                    if (aSink.m_KeyDownDelegate != null && aSink.m_KeyDownDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                        if (count == 1) {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }
        // KeyUp
        public void add_KeyUp(__XTab_KeyUpEventHandler handler) {
            lock (this) {
                // Init the Event if necessary
                if (m_ConnectionPoint == null)
                    Init();

                __XTab_SinkHelper aSink = new __XTab_SinkHelper();
                m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);
                aSink.m_KeyUpDelegate = handler;
                m_aEventSinkHelpers.Add(aSink);
            }
        }
        public void remove_KeyUp(__XTab_KeyUpEventHandler handler) {
            lock (this) {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++) {
                    __XTab_SinkHelper aSink = (__XTab_SinkHelper)(m_aEventSinkHelpers[index]);
                    if (aSink.m_KeyUpDelegate != null && aSink.m_KeyUpDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                        if (count == 1) {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }
        // KeyPress
        public void add_KeyPress(__XTab_KeyPressEventHandler handler) {
            lock (this) {
                // Init the Event if necessary
                if (m_ConnectionPoint == null)
                    Init();

                __XTab_SinkHelper aSink = new __XTab_SinkHelper();
                m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);
                aSink.m_KeyPressDelegate = handler;
                m_aEventSinkHelpers.Add(aSink);
            }
        }
        /// <summary>
        /// Removes the first matching KeyPress sink in insertion order.
        /// </summary>
        public void remove_KeyPress(__XTab_KeyPressEventHandler handler) {
            lock (this) {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++) {
                    __XTab_SinkHelper aSink = (__XTab_SinkHelper)(m_aEventSinkHelpers[index]);
                    if (aSink.m_KeyPressDelegate != null && aSink.m_KeyPressDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                        if (count == 1) {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }
        // MouseDown
        public void add_MouseDown(__XTab_MouseDownEventHandler handler) {
            // Order matters here. Advise comes after Init so that m_ConnectionPoint is set, and
            // the sink joins the list only after Advise returns, so a failing Advise leaves no
            // sink without a cookie in the list.
            lock (this) {
                // Init the Event if necessary
                if (m_ConnectionPoint == null)
                    Init();

                __XTab_SinkHelper aSink = new __XTab_SinkHelper();
                m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);
                aSink.m_MouseDownDelegate = handler;
                m_aEventSinkHelpers.Add(aSink);
            }
        }
        /// <summary>
        /// Removes one MouseDown registration and leaves sinks for other event kinds alone.
        /// </summary>
        public void remove_MouseDown(__XTab_MouseDownEventHandler handler) {
            lock (this) {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++) {
                    __XTab_SinkHelper aSink = (__XTab_SinkHelper)(m_aEventSinkHelpers[index]);
                    if (aSink.m_MouseDownDelegate != null && aSink.m_MouseDownDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                        if (count == 1) {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }
        // MouseMove
        public void add_MouseMove(__XTab_MouseMoveEventHandler handler) {
            // Each MouseMove handler added costs one Advise call on the COM source, like every
            // other add_.
            lock (this) {
                // Init the Event if necessary
                if (m_ConnectionPoint == null)
                    Init();

                __XTab_SinkHelper aSink = new __XTab_SinkHelper();
                m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);
                aSink.m_MouseMoveDelegate = handler;
                m_aEventSinkHelpers.Add(aSink);
            }
        }
        public void remove_MouseMove(__XTab_MouseMoveEventHandler handler) {
            lock (this) {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++) {
                    __XTab_SinkHelper aSink = (__XTab_SinkHelper)(m_aEventSinkHelpers[index]);
                    if (aSink.m_MouseMoveDelegate != null && aSink.m_MouseMoveDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                        if (count == 1) {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }
        // MouseUp
        public void add_MouseUp(__XTab_MouseUpEventHandler handler) {
            lock (this) {
                // Init the Event if necessary
                if (m_ConnectionPoint == null)
                    Init();

                __XTab_SinkHelper aSink = new __XTab_SinkHelper();
                m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);
                aSink.m_MouseUpDelegate = handler;
                m_aEventSinkHelpers.Add(aSink);
            }
        }
        public void remove_MouseUp(__XTab_MouseUpEventHandler handler) {
            lock (this) {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++) {
                    __XTab_SinkHelper aSink = (__XTab_SinkHelper)(m_aEventSinkHelpers[index]);
                    if (aSink.m_MouseUpDelegate != null && aSink.m_MouseUpDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                        if (count == 1) {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }
        // AfterCompleteInit
        public void add_AfterCompleteInit(__XTab_AfterCompleteInitEventHandler handler) {
            // AfterCompleteInit handlers are registered exactly like all the others; the provider
            // gives this event no special treatment.
            lock (this) {
                // Init the Event if necessary
                if (m_ConnectionPoint == null)
                    Init();

                __XTab_SinkHelper aSink = new __XTab_SinkHelper();
                m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);
                aSink.m_AfterCompleteInitDelegate = handler;
                m_aEventSinkHelpers.Add(aSink);
            }
        }
        public void remove_AfterCompleteInit(__XTab_AfterCompleteInitEventHandler handler) {
            lock (this) {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++) {
                    __XTab_SinkHelper aSink = (__XTab_SinkHelper)(m_aEventSinkHelpers[index]);
                    if (aSink.m_AfterCompleteInitDelegate != null && aSink.m_AfterCompleteInitDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                        if (count == 1) {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }
        // DrawBackground
        public void add_DrawBackground(__XTab_DrawBackgroundEventHandler handler) {
            // Init runs at most once per connection-point lifetime, only while m_ConnectionPoint
            // is null.
            lock (this) {
                // Init the Event if necessary
                if (m_ConnectionPoint == null)
                    Init();

                __XTab_SinkHelper aSink = new __XTab_SinkHelper();
                m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);
                aSink.m_DrawBackgroundDelegate = handler;
                m_aEventSinkHelpers.Add(aSink);
            }
        }
        /// <summary>
        /// DrawBackground removal follows the same rules: one match per call, and release on the
        /// last sink.
        /// </summary>
        public void remove_DrawBackground(__XTab_DrawBackgroundEventHandler handler) {
            lock (this) {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++) {
                    __XTab_SinkHelper aSink = (__XTab_SinkHelper)(m_aEventSinkHelpers[index]);
                    if (aSink.m_DrawBackgroundDelegate != null && aSink.m_DrawBackgroundDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                        if (count == 1) {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }
        // DrawTabs
        public void add_DrawTabs(__XTab_DrawTabsEventHandler handler) {
            lock (this) {
                // Init the Event if necessary
                if (m_ConnectionPoint == null)
                    Init();

                __XTab_SinkHelper aSink = new __XTab_SinkHelper();
                m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);
                aSink.m_DrawTabsDelegate = handler;
                m_aEventSinkHelpers.Add(aSink);
            }
        }
        public void remove_DrawTabs(__XTab_DrawTabsEventHandler handler) {
            lock (this) {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++) {
                    __XTab_SinkHelper aSink = (__XTab_SinkHelper)(m_aEventSinkHelpers[index]);
                    if (aSink.m_DrawTabsDelegate != null && aSink.m_DrawTabsDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                        if (count == 1) {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }
        // DrawOnActiveTabChange
        public void add_DrawOnActiveTabChange(__XTab_DrawOnActiveTabChangeEventHandler handler) {
            lock (this) {
                // Init the Event if necessary
                if (m_ConnectionPoint == null)
                    Init();

                __XTab_SinkHelper aSink = new __XTab_SinkHelper();
                m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);
                aSink.m_DrawOnActiveTabChangeDelegate = handler;
                m_aEventSinkHelpers.Add(aSink);
            }
        }
        /// <summary>
        /// A match is made on the DrawOnActiveTabChange field alone, so a sink added for DrawTabs
        /// is never removed here, even with an equal delegate.
        /// </summary>
        public void remove_DrawOnActiveTabChange(__XTab_DrawOnActiveTabChangeEventHandler handler) {
            lock (this) {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++) {
                    __XTab_SinkHelper aSink = (__XTab_SinkHelper)(m_aEventSinkHelpers[index]);
                    if (aSink.m_DrawOnActiveTabChangeDelegate != null && aSink.m_DrawOnActiveTabChangeDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                        if (count == 1) {
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }
        // ShowHideFocus
        public void add_ShowHideFocus(__XTab_ShowHideFocusEventHandler handler) {
            // ShowHideFocus sinks share the same list and connection point as every other event
            // kind.
            lock (this) {
                // Init the Event if necessary
                if (m_ConnectionPoint == null)
                    Init();

                __XTab_SinkHelper aSink = new __XTab_SinkHelper();
                m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);
                aSink.m_ShowHideFocusDelegate = handler;
                m_aEventSinkHelpers.Add(aSink);
            }
        }
        public void remove_ShowHideFocus(__XTab_ShowHideFocusEventHandler handler) {
            lock (this) {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++) {
                    __XTab_SinkHelper aSink = (__XTab_SinkHelper)(m_aEventSinkHelpers[index]);
                    if (aSink.m_ShowHideFocusDelegate != null && aSink.m_ShowHideFocusDelegate.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                        if (count == 1) {
                            // Released only after Unadvise has run on it; calling Unadvise on a
                            // released wrapper could throw InvalidComObjectException.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Does not touch the connection point, which Init looks up lazily on the first add_ call.
        /// The cast throws InvalidCastException for a source that lacks IConnectionPointContainer.
        /// </summary>
        public __XTab_EventProvider(Object eventSource) {
            // Get the ConnectionPointContainer
            m_ConnectionPointContainer = (IConnectionPointContainer)eventSource;
        }

        #region IDisposable Members

        /// <summary>
        /// Cleanup is whatever that private Finalize does; Dispose adds only the suppression call
        /// after it.
        /// </summary>
        public void Dispose() {
            // The private Finalize in __XTab_EventProvider.Events.cs, not the runtime's finalizer.
            this.Finalize();
            // Tells the runtime not to run a finalizer for this object, since Dispose has already
            // done the cleanup explicitly.
            GC.SuppressFinalize(this);
        }

        #endregion
    }
}
