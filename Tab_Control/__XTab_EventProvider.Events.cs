/*
 * Connects the COM event interface to the provider's per-event subscription methods and ends all
 * remaining subscriptions on disposal. Each event accessor forwards to an add_ or remove_ method,
 * and those methods create or release the shared connection point and sink list. Finalize tears
 * down whatever is left, under the same lock on the provider, leaving both fields null as after
 * the last removal.
 */
namespace Tab_Control {
    using System.Runtime.InteropServices;

    internal sealed partial class __XTab_EventProvider {
        // The events of __XTab_Event, each handed to the add_ and remove_ methods of the other part.
        event __XTab_BeforeTabSwitchEventHandler __XTab_Event.BeforeTabSwitch {
            // These are explicit interface implementations, so they are reachable only through an
            // __XTab_Event reference. No lock is taken here because each add_ and remove_ method
            // locks the provider itself.
            add { add_BeforeTabSwitch(value); }
            remove { remove_BeforeTabSwitch(value); }
        }
        event __XTab_TabSwitchEventHandler __XTab_Event.TabSwitch {
            add { add_TabSwitch(value); }
            remove { remove_TabSwitch(value); }
        }
        event __XTab_ClickEventHandler __XTab_Event.Click {
            add { add_Click(value); }
            remove { remove_Click(value); }
        }
        event __XTab_DblClickEventHandler __XTab_Event.DblClick {
            add { add_DblClick(value); }
            remove { remove_DblClick(value); }
        }
        event __XTab_KeyDownEventHandler __XTab_Event.KeyDown {
            add { add_KeyDown(value); }
            remove { remove_KeyDown(value); }
        }
        event __XTab_KeyUpEventHandler __XTab_Event.KeyUp {
            add { add_KeyUp(value); }
            remove { remove_KeyUp(value); }
        }
        event __XTab_KeyPressEventHandler __XTab_Event.KeyPress {
            add { add_KeyPress(value); }
            remove { remove_KeyPress(value); }
        }
        event __XTab_MouseDownEventHandler __XTab_Event.MouseDown {
            add { add_MouseDown(value); }
            remove { remove_MouseDown(value); }
        }
        event __XTab_MouseMoveEventHandler __XTab_Event.MouseMove {
            add { add_MouseMove(value); }
            remove { remove_MouseMove(value); }
        }
        event __XTab_MouseUpEventHandler __XTab_Event.MouseUp {
            add { add_MouseUp(value); }
            remove { remove_MouseUp(value); }
        }
        event __XTab_AfterCompleteInitEventHandler __XTab_Event.AfterCompleteInit {
            add { add_AfterCompleteInit(value); }
            remove { remove_AfterCompleteInit(value); }
        }
        event __XTab_DrawBackgroundEventHandler __XTab_Event.DrawBackground {
            add { add_DrawBackground(value); }
            remove { remove_DrawBackground(value); }
        }
        event __XTab_DrawTabsEventHandler __XTab_Event.DrawTabs {
            add { add_DrawTabs(value); }
            remove { remove_DrawTabs(value); }
        }
        event __XTab_DrawOnActiveTabChangeEventHandler __XTab_Event.DrawOnActiveTabChange {
            add { add_DrawOnActiveTabChange(value); }
            remove { remove_DrawOnActiveTabChange(value); }
        }
        event __XTab_ShowHideFocusEventHandler __XTab_Event.ShowHideFocus {
            add { add_ShowHideFocus(value); }
            remove { remove_ShowHideFocus(value); }
        }

        /// <summary>
        /// Called by Dispose: unadvises every sink still listed, then releases the connection point
        /// and forgets it, as the remove methods do for the last sink.
        /// </summary>
        private void Finalize() {
            // This is the same lock the add and remove methods take, so no subscription can change
            // while sinks are being unadvised.
            lock (this) {
                // Null means the provider was never initialized or was already released, so
                // calling Dispose a second time does nothing.
                if (m_ConnectionPoint != null) {
                    // Each sink is unadvised by its own cookie, whatever event kind its delegate
                    // belongs to.
                    foreach (__XTab_SinkHelper aSink in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                    m_ConnectionPoint = null;
                    // With both fields null, a later add runs Init again through the kept
                    // container, and a later remove returns at once.
                    m_aEventSinkHelpers = null;
                }
            }
        }
    }
}
