/*
 * Hosts a native tab control in Windows Forms and re-exposes its events as .NET events. AxHost
 * first obtains the control, and AttachInterfaces then stores its typed interface in ocx.
 * CreateSink uses that stored reference to connect a multicaster object to the control's event
 * source, and keeps the resulting cookie for DetachSink. The internal RaiseOn methods are the
 * entry points through which incoming control events reach subscribers of this class, one method
 * for each event.
 */
using System.Windows.Forms;
namespace AxTab_Control
{
    /// <summary>
    /// Windows Forms wrapper of the tab control. AxHost creates the control from the CLSID and
    /// calls AttachInterfaces, CreateSink and DetachSink; the control's events reach this wrapper
    /// through AxXTabEventMulticaster and are raised here with the wrapper as sender.
    /// </summary>
    [AxHost.Clsid("{8c26676f-c860-4f15-8207-646148c070ce}")]
    public class AxXTab : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// Typed view of the hosted control. It is null until AttachInterfaces runs, and CreateSink
        /// depends on it already being set.
        /// </summary>
        private Tab_Control._XTab ocx;
        private AxXTabEventMulticaster eventMulticaster;
        /// <summary>
        /// Holds the live event connection; calling Disconnect on it is what ends event delivery to
        /// the multicaster.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// This CLSID string must match the Clsid attribute above, since AxHost creates the control
        /// from it.
        /// </summary>
        public AxXTab() : base("8c26676f-c860-4f15-8207-646148c070ce")
        {
        }

        public event __XTab_BeforeTabSwitchEventHandler BeforeTabSwitch;
        public event __XTab_TabSwitchEventHandler TabSwitch;
        /// <summary>
        /// The Event suffix keeps these apart from the Click, KeyDown, KeyUp, KeyPress, MouseDown,
        /// MouseMove and MouseUp events that AxHost inherits from Control. DblClick and the
        /// remaining events have no such counterpart there, so they keep plain names.
        /// </summary>
        public event System.EventHandler ClickEvent;
        public event System.EventHandler DblClick;
        public event __XTab_KeyDownEventHandler KeyDownEvent;
        public event __XTab_KeyUpEventHandler KeyUpEvent;
        public event __XTab_KeyPressEventHandler KeyPressEvent;
        public event __XTab_MouseDownEventHandler MouseDownEvent;
        public event __XTab_MouseMoveEventHandler MouseMoveEvent;
        public event __XTab_MouseUpEventHandler MouseUpEvent;
        public event System.EventHandler AfterCompleteInit;
        public event __XTab_DrawBackgroundEventHandler DrawBackground;
        public event __XTab_DrawTabsEventHandler DrawTabs;
        public event __XTab_DrawOnActiveTabChangeEventHandler DrawOnActiveTabChange;
        public event __XTab_ShowHideFocusEventHandler ShowHideFocus;

        protected override void CreateSink()
        {
            // The multicaster is built around this wrapper before the connection is made, so it
            // exists before any event can arrive.
            this.eventMulticaster = new AxXTabEventMulticaster(this);
            // Registers the multicaster with the control's connection point for the __XTab source
            // interface; from here on the control calls into the multicaster for the events it
            // fires.
            this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(Tab_Control.__XTab));
        }

        protected override void DetachSink()
        {
            // After Disconnect the control no longer calls the multicaster, so none of the events
            // below are raised.
            this.cookie.Disconnect();
        }

        protected override void AttachInterfaces()
        {
            // For a COM object this cast queries for _XTab and throws InvalidCastException if the
            // control does not expose it.
            this.ocx = (Tab_Control._XTab)this.GetOcx();
        }

        /// <summary>
        /// Every RaiseOn method follows this pattern. With no handler attached the event is
        /// dropped; otherwise handlers receive sender exactly as passed in, which need not be this
        /// wrapper.
        /// </summary>
        internal void RaiseOnBeforeTabSwitch(object sender, __XTab_BeforeTabSwitchEvent e)
        {
            if (this.BeforeTabSwitch != null)
            {
                // The argument object is shared with the caller. A handler that sets e.bCancel to
                // true changes the same instance the caller reads afterwards.
                this.BeforeTabSwitch(sender, e);
            }
        }

        internal void RaiseOnTabSwitch(object sender, __XTab_TabSwitchEvent e)
        {
            if (this.TabSwitch != null)
            {
                this.TabSwitch(sender, e);
            }
        }

        internal void RaiseOnClickEvent(object sender, System.EventArgs e)
        {
            if (this.ClickEvent != null)
            {
                this.ClickEvent(sender, e);
            }
        }

        internal void RaiseOnDblClick(object sender, System.EventArgs e)
        {
            if (this.DblClick != null)
            {
                this.DblClick(sender, e);
            }
        }

        internal void RaiseOnKeyDownEvent(object sender, __XTab_KeyDownEvent e)
        {
            if (this.KeyDownEvent != null)
            {
                this.KeyDownEvent(sender, e);
            }
        }

        internal void RaiseOnKeyUpEvent(object sender, __XTab_KeyUpEvent e)
        {
            if (this.KeyUpEvent != null)
            {
                this.KeyUpEvent(sender, e);
            }
        }

        internal void RaiseOnKeyPressEvent(object sender, __XTab_KeyPressEvent e)
        {
            if (this.KeyPressEvent != null)
            {
                this.KeyPressEvent(sender, e);
            }
        }

        internal void RaiseOnMouseDownEvent(object sender, __XTab_MouseDownEvent e)
        {
            if (this.MouseDownEvent != null)
            {
                this.MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnMouseMoveEvent(object sender, __XTab_MouseMoveEvent e)
        {
            if (this.MouseMoveEvent != null)
            {
                this.MouseMoveEvent(sender, e);
            }
        }

        internal void RaiseOnMouseUpEvent(object sender, __XTab_MouseUpEvent e)
        {
            if (this.MouseUpEvent != null)
            {
                this.MouseUpEvent(sender, e);
            }
        }

        internal void RaiseOnAfterCompleteInit(object sender, System.EventArgs e)
        {
            if (this.AfterCompleteInit != null)
            {
                this.AfterCompleteInit(sender, e);
            }
        }

        internal void RaiseOnDrawBackground(object sender, __XTab_DrawBackgroundEvent e)
        {
            if (this.DrawBackground != null)
            {
                this.DrawBackground(sender, e);
            }
        }

        internal void RaiseOnDrawTabs(object sender, __XTab_DrawTabsEvent e)
        {
            if (this.DrawTabs != null)
            {
                this.DrawTabs(sender, e);
            }
        }

        internal void RaiseOnDrawOnActiveTabChange(object sender, __XTab_DrawOnActiveTabChangeEvent e)
        {
            if (this.DrawOnActiveTabChange != null)
            {
                this.DrawOnActiveTabChange(sender, e);
            }
        }

        /// <summary>
        /// ShowHideFocus adds bIsFocused to the same lhWnd and lhDC pair that the three draw events
        /// carry.
        /// </summary>
        internal void RaiseOnShowHideFocus(object sender, __XTab_ShowHideFocusEvent e)
        {
            if (this.ShowHideFocus != null)
            {
                this.ShowHideFocus(sender, e);
            }
        }
    }
}
