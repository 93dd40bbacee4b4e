/*
 * Declares one delegate type per event of the tab control's COM event interface, each taking the
 * same parameters as the same-named method on __XTab, so .NET code can attach handlers to those
 * events. ComVisible(false) keeps these delegates out of anything exported to COM, so they are
 * usable only from managed code.
 */
namespace Tab_Control
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void __XTab_AfterCompleteInitEventHandler();

    /// <summary>
    /// bCancel is passed by reference in both directions, so a value the handler assigns flows back
    /// to the code that raised the event.
    /// </summary>
    [ComVisible(false)]
    public delegate void __XTab_BeforeTabSwitchEventHandler([In] short iNewActiveTab, [In, Out] ref bool bCancel);

    [ComVisible(false)]
    public delegate void __XTab_ClickEventHandler();

    [ComVisible(false)]
    public delegate void __XTab_DblClickEventHandler();

    /// <summary>
    /// lhWnd and lhDC arrive as plain 32-bit integers rather than IntPtr, matching the int
    /// parameters of the same-named __XTab method.
    /// </summary>
    [ComVisible(false)]
    public delegate void __XTab_DrawBackgroundEventHandler([In] int lhWnd, [In] int lhDC);

    [ComVisible(false)]
    public delegate void __XTab_DrawOnActiveTabChangeEventHandler([In] int lhWnd, [In] int lhDC);

    [ComVisible(false)]
    public delegate void __XTab_DrawTabsEventHandler([In] int lhWnd, [In] int lhDC);

    [ComVisible(false)]
    public delegate void __XTab_KeyDownEventHandler([In, Out] ref short KeyCode, [In, Out] ref short Shift);

    [ComVisible(false)]
    public delegate void __XTab_KeyPressEventHandler([In, Out] ref short KeyAscii);

    [ComVisible(false)]
    public delegate void __XTab_KeyUpEventHandler([In, Out] ref short KeyCode, [In, Out] ref short Shift);

    /// <summary>
    /// All four parameters are ref, so a handler may change Button, Shift or the coordinates and
    /// the caller sees the new values.
    /// </summary>
    [ComVisible(false)]
    public delegate void __XTab_MouseDownEventHandler([In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);

    [ComVisible(false)]
    public delegate void __XTab_MouseMoveEventHandler([In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);

    [ComVisible(false)]
    public delegate void __XTab_MouseUpEventHandler([In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);

    [ComVisible(false)]
    public delegate void __XTab_ShowHideFocusEventHandler([In] int lhWnd, [In] int lhDC, [In] bool bIsFocused);

    [ComVisible(false)]
    public delegate void __XTab_TabSwitchEventHandler([In] short iLastActiveTab);
}
