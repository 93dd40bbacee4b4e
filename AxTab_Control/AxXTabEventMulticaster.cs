/*
 * Receives the tab control's notifications through the Tab_Control.__XTab interface and re-raises
 * each one on the AxXTab it was built with, with that AxXTab as sender. Each method packs its
 * arguments into an event-args object and calls the parent's matching Raise method. For parameters
 * passed by ref, it then copies the fields back from the args object, so handlers can change
 * values the caller reads afterwards. The parent is the only state it holds, and it is set once in
 * the constructor.
 */
using System.Runtime.InteropServices;
namespace AxTab_Control
{
    /// <summary>
    /// With ClassInterfaceType.None, COM does not generate a class interface for this type, so COM
    /// callers reach it only through the interfaces it implements.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(ClassInterfaceType.None)]
    public class AxXTabEventMulticaster : Tab_Control.__XTab
    {

        /// <summary>
        /// Every forwarded event uses this as its sender. The constructor does not check it for
        /// null, so a null parent fails on the first event.
        /// </summary>
        private AxXTab parent;
        public AxXTabEventMulticaster(AxXTab parent)
        {
            this.parent = parent;
        }

        public virtual void BeforeTabSwitch(short iNewActiveTab, ref bool bCancel)
        {
            // bCancel is passed in as its current value. Handlers may then overwrite e.bCancel.
            AxTab_Control.__XTab_BeforeTabSwitchEvent e = new AxTab_Control.__XTab_BeforeTabSwitchEvent(iNewActiveTab, bCancel);
            this.parent.RaiseOnBeforeTabSwitch(this.parent, e);
            // Copying back lets handlers cancel the switch. For example, if bCancel comes in as
            // false and a handler sets e.bCancel to true, the caller sees true when this method
            // returns.
            bCancel = e.bCancel;
        }

        public virtual void TabSwitch(short iLastActiveTab)
        {
            AxTab_Control.__XTab_TabSwitchEvent e = new AxTab_Control.__XTab_TabSwitchEvent(iLastActiveTab);
            this.parent.RaiseOnTabSwitch(this.parent, e);
        }

        public virtual void Click()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnClickEvent(this.parent, e);
        }

        public virtual void DblClick()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnDblClick(this.parent, e);
        }

        public virtual void KeyDown(ref short keyCode, ref short shift)
        {
            AxTab_Control.__XTab_KeyDownEvent e = new AxTab_Control.__XTab_KeyDownEvent(keyCode, shift);
            this.parent.RaiseOnKeyDownEvent(this.parent, e);
            // Whatever the handlers left in the args object replaces the caller's key values. If
            // no handler changes anything, the originals come back unchanged.
            keyCode = e.keyCode;
            shift = e.shift;
        }

        public virtual void KeyUp(ref short keyCode, ref short shift)
        {
            AxTab_Control.__XTab_KeyUpEvent e = new AxTab_Control.__XTab_KeyUpEvent(keyCode, shift);
            this.parent.RaiseOnKeyUpEvent(this.parent, e);
            keyCode = e.keyCode;
            shift = e.shift;
        }

        public virtual void KeyPress(ref short keyAscii)
        {
            AxTab_Control.__XTab_KeyPressEvent e = new AxTab_Control.__XTab_KeyPressEvent(keyAscii);
            this.parent.RaiseOnKeyPressEvent(this.parent, e);
            // Same write-back as the key events: a handler's change to e.keyAscii reaches the
            // caller.
            keyAscii = e.keyAscii;
        }

        public virtual void MouseDown(ref short button, ref short shift, ref float x, ref float y)
        {
            AxTab_Control.__XTab_MouseDownEvent e = new AxTab_Control.__XTab_MouseDownEvent(button, shift, x, y);
            this.parent.RaiseOnMouseDownEvent(this.parent, e);
            // The button, shift and coordinates are written back in the same way, so the caller
            // observes any change handlers made.
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }

        public virtual void MouseMove(ref short button, ref short shift, ref float x, ref float y)
        {
            AxTab_Control.__XTab_MouseMoveEvent e = new AxTab_Control.__XTab_MouseMoveEvent(button, shift, x, y);
            this.parent.RaiseOnMouseMoveEvent(this.parent, e);
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }

        public virtual void MouseUp(ref short button, ref short shift, ref float x, ref float y)
        {
            AxTab_Control.__XTab_MouseUpEvent e = new AxTab_Control.__XTab_MouseUpEvent(button, shift, x, y);
            this.parent.RaiseOnMouseUpEvent(this.parent, e);
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }

        public virtual void AfterCompleteInit()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnAfterCompleteInit(this.parent, e);
        }

        /// <summary>
        /// The window and device-context handles arrive as int. Because nothing is passed by ref,
        /// handlers cannot return a value to the caller.
        /// </summary>
        public virtual void DrawBackground(int lhWnd, int lhDC)
        {
            AxTab_Control.__XTab_DrawBackgroundEvent e = new AxTab_Control.__XTab_DrawBackgroundEvent(lhWnd, lhDC);
            this.parent.RaiseOnDrawBackground(this.parent, e);
        }

        public virtual void DrawTabs(int lhWnd, int lhDC)
        {
            AxTab_Control.__XTab_DrawTabsEvent e = new AxTab_Control.__XTab_DrawTabsEvent(lhWnd, lhDC);
            this.parent.RaiseOnDrawTabs(this.parent, e);
        }

        public virtual void DrawOnActiveTabChange(int lhWnd, int lhDC)
        {
            AxTab_Control.__XTab_DrawOnActiveTabChangeEvent e = new AxTab_Control.__XTab_DrawOnActiveTabChangeEvent(lhWnd, lhDC);
            this.parent.RaiseOnDrawOnActiveTabChange(this.parent, e);
        }

        /// <summary>
        /// bIsFocused is forwarded together with the handles, one way only, just like the drawing
        /// events above.
        /// </summary>
        public virtual void ShowHideFocus(int lhWnd, int lhDC, bool bIsFocused)
        {
            AxTab_Control.__XTab_ShowHideFocusEvent e = new AxTab_Control.__XTab_ShowHideFocusEvent(lhWnd, lhDC, bIsFocused);
            this.parent.RaiseOnShowHideFocus(this.parent, e);
        }
    }
}
