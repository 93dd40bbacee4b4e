namespace Tab_Control
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The control's events as .NET sees them, one for each method of __XTab. ComEventInterface
    /// makes the runtime create __XTab_EventProvider, with the control as event source, when a
    /// handler is added to the control.
    /// </summary>
    [ComEventInterface(typeof(__XTab), typeof(__XTab_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface __XTab_Event
    {
        event __XTab_BeforeTabSwitchEventHandler BeforeTabSwitch;
        event __XTab_TabSwitchEventHandler TabSwitch;
        event __XTab_ClickEventHandler Click;
        event __XTab_DblClickEventHandler DblClick;
        event __XTab_KeyDownEventHandler KeyDown;
        event __XTab_KeyUpEventHandler KeyUp;
        event __XTab_KeyPressEventHandler KeyPress;
        event __XTab_MouseDownEventHandler MouseDown;
        event __XTab_MouseMoveEventHandler MouseMove;
        event __XTab_MouseUpEventHandler MouseUp;
        event __XTab_AfterCompleteInitEventHandler AfterCompleteInit;
        event __XTab_DrawBackgroundEventHandler DrawBackground;
        event __XTab_DrawTabsEventHandler DrawTabs;
        event __XTab_DrawOnActiveTabChangeEventHandler DrawOnActiveTabChange;
        event __XTab_ShowHideFocusEventHandler ShowHideFocus;
    }
}
