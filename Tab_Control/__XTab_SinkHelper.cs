/*
 * Receives the events of an __XTab source and forwards each one to a matching delegate field, so
 * managed code can handle them. Every interface method checks its own field first and does nothing
 * when it is null, so an event with no handler is dropped without error. Parameters marked ref are
 * passed straight through, so a handler's changes to key codes, mouse values or the cancel flag go
 * back to the caller. The fields are public and start null, so the code that creates the sink
 * assigns the handlers it needs and keeps m_dwCookie with them.
 */
namespace Tab_Control
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// ClassInterfaceType.None exposes only the implemented __XTab interface to COM, with no
    /// generated class interface, and FHidden marks the type as hidden in type library browsers.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __XTab_SinkHelper : __XTab
    {
        /// <summary>
        /// Each delegate field backs the event method with the same base name; while a field is
        /// null, its event is ignored.
        /// </summary>
        public __XTab_BeforeTabSwitchEventHandler m_BeforeTabSwitchDelegate;
        public __XTab_TabSwitchEventHandler m_TabSwitchDelegate;
        public __XTab_ClickEventHandler m_ClickDelegate;
        public __XTab_DblClickEventHandler m_DblClickDelegate;
        public __XTab_KeyDownEventHandler m_KeyDownDelegate;
        public __XTab_KeyUpEventHandler m_KeyUpDelegate;
        public __XTab_KeyPressEventHandler m_KeyPressDelegate;
        public __XTab_MouseDownEventHandler m_MouseDownDelegate;
        public __XTab_MouseMoveEventHandler m_MouseMoveDelegate;
        public __XTab_MouseUpEventHandler m_MouseUpDelegate;
        public __XTab_AfterCompleteInitEventHandler m_AfterCompleteInitDelegate;
        public __XTab_DrawBackgroundEventHandler m_DrawBackgroundDelegate;
        public __XTab_DrawTabsEventHandler m_DrawTabsDelegate;
        public __XTab_DrawOnActiveTabChangeEventHandler m_DrawOnActiveTabChangeDelegate;
        public __XTab_ShowHideFocusEventHandler m_ShowHideFocusDelegate;
        /// <summary>
        /// Set to 0 in the constructor; no method in this class reads or changes it, so its value
        /// is whatever the owning code stores here.
        /// </summary>
        public int m_dwCookie;

        public void BeforeTabSwitch(short iNewActiveTab, ref bool bCancel)
        {
            if (this.m_BeforeTabSwitchDelegate != null)
            {
                // bCancel is passed by reference so a handler setting it to true reaches the
                // component, which can then refuse the switch to iNewActiveTab.
                this.m_BeforeTabSwitchDelegate(iNewActiveTab, ref bCancel);
            }
        }

        public void TabSwitch(short iLastActiveTab)
        {
            if (this.m_TabSwitchDelegate != null)
            {
                this.m_TabSwitchDelegate(iLastActiveTab);
            }
        }

        public void Click()
        {
            if (this.m_ClickDelegate != null)
            {
                this.m_ClickDelegate();
            }
        }

        public void DblClick()
        {
            if (this.m_DblClickDelegate != null)
            {
                this.m_DblClickDelegate();
            }
        }

        /// <summary>
        /// KeyCode and Shift are ref, so if a handler changes either one, the caller sees the new
        /// value once the call returns.
        /// </summary>
        public void KeyDown(ref short KeyCode, ref short Shift)
        {
            if (this.m_KeyDownDelegate != null)
            {
                this.m_KeyDownDelegate(ref KeyCode, ref Shift);
            }
        }

        public void KeyUp(ref short KeyCode, ref short Shift)
        {
            if (this.m_KeyUpDelegate != null)
            {
                this.m_KeyUpDelegate(ref KeyCode, ref Shift);
            }
        }

        /// <summary>
        /// KeyAscii is passed by ref in the same way, so a character code replaced by a handler is
        /// what the caller gets back.
        /// </summary>
        public void KeyPress(ref short KeyAscii)
        {
            if (this.m_KeyPressDelegate != null)
            {
                this.m_KeyPressDelegate(ref KeyAscii);
            }
        }

        /// <summary>
        /// All four mouse values are ref; a handler that changes x from 10.5 to 0 hands 0 back to
        /// the caller.
        /// </summary>
        public void MouseDown(ref short Button, ref short Shift, ref float x, ref float y)
        {
            if (this.m_MouseDownDelegate != null)
            {
                this.m_MouseDownDelegate(ref Button, ref Shift, ref x, ref y);
            }
        }

        public void MouseMove(ref short Button, ref short Shift, ref float x, ref float y)
        {
            if (this.m_MouseMoveDelegate != null)
            {
                this.m_MouseMoveDelegate(ref Button, ref Shift, ref x, ref y);
            }
        }

        public void MouseUp(ref short Button, ref short Shift, ref float x, ref float y)
        {
            if (this.m_MouseUpDelegate != null)
            {
                this.m_MouseUpDelegate(ref Button, ref Shift, ref x, ref y);
            }
        }

        public void AfterCompleteInit()
        {
            if (this.m_AfterCompleteInitDelegate != null)
            {
                this.m_AfterCompleteInitDelegate();
            }
        }

        /// <summary>
        /// The window and device-context handles are int values forwarded by value, so nothing a
        /// handler does to them is returned to the caller.
        /// </summary>
        public void DrawBackground(int lhWnd, int lhDC)
        {
            if (this.m_DrawBackgroundDelegate != null)
            {
                this.m_DrawBackgroundDelegate(lhWnd, lhDC);
            }
        }

        public void DrawTabs(int lhWnd, int lhDC)
        {
            if (this.m_DrawTabsDelegate != null)
            {
                this.m_DrawTabsDelegate(lhWnd, lhDC);
            }
        }

        public void DrawOnActiveTabChange(int lhWnd, int lhDC)
        {
            if (this.m_DrawOnActiveTabChangeDelegate != null)
            {
                this.m_DrawOnActiveTabChangeDelegate(lhWnd, lhDC);
            }
        }

        public void ShowHideFocus(int lhWnd, int lhDC, bool bIsFocused)
        {
            if (this.m_ShowHideFocusDelegate != null)
            {
                // bIsFocused is passed by value, so a handler's change to it never reaches the
                // component.
                this.m_ShowHideFocusDelegate(lhWnd, lhDC, bIsFocused);
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly can create a sink; setting each field to null
        /// and the cookie to 0 matches the defaults C# already gives fields.
        /// </summary>
        internal __XTab_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_BeforeTabSwitchDelegate = null;
            this.m_TabSwitchDelegate = null;
            this.m_ClickDelegate = null;
            this.m_DblClickDelegate = null;
            this.m_KeyDownDelegate = null;
            this.m_KeyUpDelegate = null;
            this.m_KeyPressDelegate = null;
            this.m_MouseDownDelegate = null;
            this.m_MouseMoveDelegate = null;
            this.m_MouseUpDelegate = null;
            this.m_AfterCompleteInitDelegate = null;
            this.m_DrawBackgroundDelegate = null;
            this.m_DrawTabsDelegate = null;
            this.m_DrawOnActiveTabChangeDelegate = null;
            this.m_ShowHideFocusDelegate = null;
        }
    }
}
