/*
 * Declares the dispatch-only COM interface through which the tab control raises its events. A sink
 * object implementing it receives each event as an IDispatch call, and the call is matched to a
 * method by its DispId. ComImport together with the Guid binds this declaration to an existing COM
 * interface rather than defining a new one. Each method here lines up with a delegate of identical
 * parameters in Tab_Control.cs.
 */
namespace Tab_Control
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// FHidden hides the interface from type browsers, and FNonExtensible states that no members
    /// are added to it at run time.
    /// </summary>
    [Guid("783AE7CC-BB65-4E1B-9868-890B821F3849"), ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface __XTab
    {
        /// <summary>
        /// DispIds do not follow declaration order. Calls are matched by these numbers, so changing
        /// one would route an event to the wrong method. FUiDefault marks AfterCompleteInit as the
        /// default member shown by user-interface tools.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(11), TypeLibFunc(TypeLibFuncFlags.FUiDefault)]
        void AfterCompleteInit();
        /// <summary>
        /// PreserveSig keeps the void signature as declared instead of the runtime rewriting it
        /// around an HRESULT return value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(1)]
        void BeforeTabSwitch([In] short iNewActiveTab, [In, Out] ref bool bCancel);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(3)]
        void Click();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(4)]
        void DblClick();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(12)]
        void DrawBackground([In] int lhWnd, [In] int lhDC);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(14)]
        void DrawOnActiveTabChange([In] int lhWnd, [In] int lhDC);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(13)]
        void DrawTabs([In] int lhWnd, [In] int lhDC);
        /// <summary>
        /// The ref parameters on the key and mouse methods are marshaled in and out, so values a
        /// sink assigns are returned to the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(5)]
        void KeyDown([In, Out] ref short KeyCode, [In, Out] ref short Shift);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(7)]
        void KeyPress([In, Out] ref short KeyAscii);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(6)]
        void KeyUp([In, Out] ref short KeyCode, [In, Out] ref short Shift);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(8)]
        void MouseDown([In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(9)]
        void MouseMove([In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(10)]
        void MouseUp([In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);
        /// <summary>
        /// bIsFocused is input only, and DispId 15 is the highest number used on this interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(15)]
        void ShowHideFocus([In] int lhWnd, [In] int lhDC, [In] bool bIsFocused);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(2)]
        void TabSwitch([In] short iLastActiveTab);
    }
}
