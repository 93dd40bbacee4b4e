/*
 * Declares the managed side of a COM tab-strip control so that .NET code can create it, set its
 * appearance and tabs, and handle its events. Code names the control through the XTab interface,
 * and its CoClass attribute makes `new XTab()` create XTabClass. XTabClass's extern members pass
 * each call to the COM object's dispatch members. Every property is a get_/set_ method pair that
 * shares one DispId, and each setter takes its value by reference. The enums and ControlDetails
 * supply typed values for those members; colours travel as raw OLE_COLOR numbers, and fonts and
 * pictures as stdole interfaces.
 */
namespace Tab_Control
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using stdole;

    /// <summary>
    /// A record with a fixed field order for passing to COM. Pack=4 caps field alignment at four
    /// bytes. In a 64-bit process the 8-byte BSTR pointer plus the 2-byte TabStop gives 10 bytes,
    /// padded to 12. In a 32-bit process, 4 + 2 is padded to 8.
    /// </summary>
    [Guid("2D1E9E63-36CD-4888-91E1-F69C8FAA5D40"), StructLayout(LayoutKind.Sequential, Pack=4)]
    public struct ControlDetails
    {
        /// <summary>
        /// Marshalled as a BSTR, the length-prefixed COM string, so the field holds a pointer and
        /// takes pointer size in the layout.
        /// </summary>
        [MarshalAs(UnmanagedType.BStr)]
        public string ControlID;
        /// <summary>
        /// A 16-bit signed field, so it holds -32768 to 32767; nothing here limits it further.
        /// </summary>
        public short TabStop;
    }

    ///<summary>Picture Alignment Constants.</summary>
    [Guid("9EDF2BA9-19EB-4AA6-BA55-69CE4F4CE1FB")]
    public enum PictureAlign
    {
        /// <summary>
        /// The x-prefixed names take the implicit values 0 to 3, so each equals the pa name with
        /// the same number, for example xAlignLeftEdge == paTopLeft. Two names share each of these
        /// values, so Enum.ToString or a debugger may show either one. Compare by value, not by
        /// name text.
        /// </summary>
        xAlignLeftEdge,
        xAlignRightEdge,
        xAlignLeftOfCaption,
        /// <summary>
        /// xAlignRightOfCaption is 3, like paBottomRight. The next named value, paIconBesideText,
        /// is 5, so no name here stands for 4.
        /// </summary>
        xAlignRightOfCaption,
        ///<summary>Picture aligned in the upper-left corner.</summary>
        paTopLeft = 0,
        ///<summary>Picture aligned in the lower-left corner.</summary>
        paBottomLeft = 1,
        ///<summary>Picture aligned in the upper-right corner.</summary>
        paTopRight = 2,
        ///<summary>Picture aligned in the lower-right corner.</summary>
        paBottomRight = 3,
        ///<summary>Picture shown left of the tab's text.</summary>
        paIconBesideText = 5,
    }

    ///<summary>Picture Size Constants.</summary>
    [Guid("0981E064-D47F-4538-8AD7-691F0F3F42FC")]
    public enum PictureSize
    {
        /// <summary>
        /// xSizeSmall is 0 and xSizeLarge is 1, the same values as psSmallPicture and
        /// psLargePicture, so xSizeLarge == psLargePicture is true. Only psCustomPicture has the
        /// value 2.
        /// </summary>
        xSizeSmall,
        xSizeLarge,
        ///<summary>Small picture size, 16x16 pixels.</summary>
        psSmallPicture = 0,
        ///<summary>Large picture size, 32x32 pixels.</summary>
        psLargePicture = 1,
        ///<summary>Custom picture size.  x and y radius determin picture size.</summary>
        psCustomPicture = 2,
    }

    ///<summary>Tab orientation constants (use with the TabStyle property).</summary>
    [Guid("D69D5A62-D72B-4859-ABDB-4A576D86FE7E")]
    public enum Style
    {
        /// <summary>
        /// xStyleTabbedDialog (0) and xStylePropertyPages (1) share values with tabsTopDefault and
        /// tabsBottom. Setting TabStyle to xStylePropertyPages therefore sends the same number as
        /// tabsBottom. tabsLeft (2) and tabsRight (3) have no x-prefixed twin.
        /// </summary>
        xStyleTabbedDialog,
        xStylePropertyPages,
        ///<summary>Top oriented Tab.</summary>
        tabsTopDefault = 0,
        ///<summary>Bottom oriented Tab.</summary>
        tabsBottom = 1,
        ///<summary>Left oriented Tab.</summary>
        tabsLeft = 2,
        ///<summary>Right oriented Tab.</summary>
        tabsRight = 3,
    }

    ///<summary>Tab theme constants (use with the TabTheme property).</summary>
    [Guid("7BFC8026-A2C6-4CE0-8D6E-28E7A4C61757")]
    public enum Theme
    {
        /// <summary>
        /// The five x-prefixed names run from 0 to 4. So xThemeWin9x, xThemeWinXP,
        /// xThemeVisualStudio2003 and xThemeRoundTabs equal XPThemeStudent, XPThemeLunaBlue,
        /// XPThemeWhidbey and OfficeXPTheme in turn. The setter receives only the number, so it
        /// makes no difference which of two equal names the caller used.
        /// </summary>
        xThemeWin9x,
        xThemeWinXP,
        xThemeVisualStudio2003,
        xThemeRoundTabs,
        xThemeOwnerDrawn,
        ///<summary>Visual Student Theme.</summary>
        XPThemeStudent = 0,
        XPThemeLunaBlue = 1,
        XPThemeWhidbey = 2,
        /// <summary>
        /// Office XP theme. Its value of 3 is followed by OfficeXPThemeSlim at 5; the value 4
        /// between them is xThemeOwnerDrawn's.
        /// ResetAllColors resets the colours to the defaults of whichever theme is set, so changing
        /// this value also changes which defaults it applies.
        /// </summary>
        OfficeXPTheme = 3,
        ///<summary>Office XP Theme, Slim Scroll Buttons.</summary>
        OfficeXPThemeSlim = 5,
    }

    /// <summary>
    /// The coclass interface: code names the control by this type, and CoClass makes the runtime
    /// create XTabClass for it; the events come from __XTab_Event.
    /// </summary>
    [ComImport, Guid("B49B1414-5278-43C2-9A5E-63F75A1C6795"), CoClass(typeof(XTabClass))]
    public interface XTab : _XTab, __XTab_Event
    {
    }

    /// <summary>
    /// ComImport makes the runtime create the object through COM from this Guid, not by running
    /// managed constructor code. FControl marks the class as a control in the type library.
    /// ClassInterface None means no class interface is generated, so callers reach it only through
    /// _XTab and XTab. The ComSourceInterfaces string lists event source interfaces, each ended by
    /// a null character, with a second null ending the list; here the list holds only
    /// Tab_Control.__XTab.
    /// </summary>
    [
    ComImport, 
    Guid("8C26676F-C860-4F15-8207-646148C070CE"), 
    TypeLibType(TypeLibTypeFlags.FControl), 
    ClassInterface(ClassInterfaceType.None), 
    ComSourceInterfaces("Tab_Control.__XTab\0\0")
    ]
    public class XTabClass : _XTab, XTab, __XTab_Event
    {
        // Methods
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803002e)]
        public virtual extern bool get_Enabled();
        /// <summary>
        /// The setter carries the same DispId as its getter, so through IDispatch the two form one
        /// property, read with a get call and written with a put call. Because of the [In, Out] ref
        /// parameter, the caller must pass an assignable variable, and any value the control writes
        /// back lands in that variable after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803002e)]
        public virtual extern void set_Enabled([In, Out] ref bool p0);
        /// <summary>
        /// TabCount is a short, the same type as ActiveTab and as the iTabIndex argument of the
        /// per-tab members, so all tab numbers here fit in 16 bits.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803002d)]
        public virtual extern short get_TabCount();
        /// <summary>
        /// Like every setter, this one needs a local variable: short n = 4; set_TabCount(ref n).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803002d)]
        public virtual extern void set_TabCount([In, Out] ref short p0);
        /// <summary>
        /// TypeLibFunc FUiDefault marks ActiveTab as the member that a user interface, such as a
        /// designer, shows first for the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803002c), TypeLibFunc(TypeLibFuncFlags.FUiDefault)]
        public virtual extern short get_ActiveTab();
        /// <summary>
        /// The setter repeats the getter's FUiDefault flag, so both halves of ActiveTab carry the
        /// same marking.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803002c), TypeLibFunc(TypeLibFuncFlags.FUiDefault)]
        public virtual extern void set_ActiveTab([In, Out] ref short p0);
        /// <summary>
        /// Style is backed by a 32-bit int. Any int cast to Style, including one with no name,
        /// reaches the control, because this layer does no checking.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803002b)]
        public virtual extern Style get_TabStyle();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803002b)]
        public virtual extern void set_TabStyle([In, Out] ref Style p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803002a)]
        public virtual extern Theme get_TabTheme();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803002a)]
        public virtual extern void set_TabTheme([In, Out] ref Theme p0);
        /// <summary>
        /// Active and inactive tab heights are two separate short properties, each set on its own.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030029)]
        public virtual extern short get_ActiveTabHeight();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030029)]
        public virtual extern void set_ActiveTabHeight([In, Out] ref short p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030028)]
        public virtual extern short get_InActiveTabHeight();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030028)]
        public virtual extern void set_InActiveTabHeight([In, Out] ref short p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030027)]
        public virtual extern bool get_ShowFocusRect();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030027)]
        public virtual extern void set_ShowFocusRect([In, Out] ref bool p0);
        /// <summary>
        /// The colour comes back as a raw uint OLE_COLOR; ComAliasName only keeps the stdole type
        /// name. In this layout red sits in the low byte, so pure red is 0x000000FF and pure blue
        /// is 0x00FF0000. System.Drawing.ColorTranslator.FromOle converts the value to a Color.
        /// </summary>
        [return: ComAliasName("stdole.OLE_COLOR")]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030026)]
        public virtual extern uint get_ActiveTabBackStartColor();
        /// <summary>
        /// Convert into a local first and pass that by reference. For example, uint c =
        /// (uint)ColorTranslator.ToOle(Color.Red) gives 0xFF, and then you call
        /// set_ActiveTabBackStartColor(ref c).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030026)]
        public virtual extern void set_ActiveTabBackStartColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        /// <summary>
        /// Start and end colours are separate properties, so each tab state has two background
        /// colours, each set on its own. How the two are combined is up to the control.
        /// </summary>
        [return: ComAliasName("stdole.OLE_COLOR")]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030025)]
        public virtual extern uint get_ActiveTabBackEndColor();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030025)]
        public virtual extern void set_ActiveTabBackEndColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [return: ComAliasName("stdole.OLE_COLOR")]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030024)]
        public virtual extern uint get_InActiveTabBackStartColor();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030024)]
        public virtual extern void set_InActiveTabBackStartColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [return: ComAliasName("stdole.OLE_COLOR")]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030023)]
        public virtual extern uint get_InActiveTabBackEndColor();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030023)]
        public virtual extern void set_InActiveTabBackEndColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [return: ComAliasName("stdole.OLE_COLOR")]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030022)]
        public virtual extern uint get_ActiveTabForeColor();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030022)]
        public virtual extern void set_ActiveTabForeColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [return: ComAliasName("stdole.OLE_COLOR")]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030021)]
        public virtual extern uint get_InActiveTabForeColor();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030021)]
        public virtual extern void set_InActiveTabForeColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        /// <summary>
        /// Fonts cross as the stdole StdFont COM interface, not as System.Drawing.Font, so a
        /// managed Font must first be turned into a StdFont.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030020)]
        public virtual extern StdFont get_ActiveTabFont();
        /// <summary>
        /// ActiveTabFont and InActiveTabFont have separate DispIds, so to change the font for both
        /// tab states, set each one.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030020)]
        public virtual extern void set_ActiveTabFont([In, Out, MarshalAs(UnmanagedType.Interface)] ref StdFont p0);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803001f)]
        public virtual extern StdFont get_InActiveTabFont();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803001f)]
        public virtual extern void set_InActiveTabFont([In, Out, MarshalAs(UnmanagedType.Interface)] ref StdFont p0);
        /// <summary>
        /// The border takes three colours, each its own property: outer, top-left inner and
        /// bottom-right inner.
        /// </summary>
        [return: ComAliasName("stdole.OLE_COLOR")]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803001e)]
        public virtual extern uint get_OuterBorderColor();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803001e)]
        public virtual extern void set_OuterBorderColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [return: ComAliasName("stdole.OLE_COLOR")]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803001d)]
        public virtual extern uint get_TopLeftInnerBorderColor();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803001d)]
        public virtual extern void set_TopLeftInnerBorderColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [return: ComAliasName("stdole.OLE_COLOR")]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803001c)]
        public virtual extern uint get_BottomRightInnerBorderColor();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803001c)]
        public virtual extern void set_BottomRightInnerBorderColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [return: ComAliasName("stdole.OLE_COLOR")]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803001b)]
        public virtual extern uint get_TabStripBackColor();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803001b)]
        public virtual extern void set_TabStripBackColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [return: ComAliasName("stdole.OLE_COLOR")]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803001a)]
        public virtual extern uint get_DisabledTabBackColor();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803001a)]
        public virtual extern void set_DisabledTabBackColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [return: ComAliasName("stdole.OLE_COLOR")]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030019)]
        public virtual extern uint get_DisabledTabForeColor();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030019)]
        public virtual extern void set_DisabledTabForeColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        /// <summary>
        /// TabCaption is indexed. The getter takes the tab number by reference and returns a BSTR,
        /// which is marshalled back as a managed string.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030018)]
        public virtual extern string get_TabCaption([In, Out] ref short iTabIndex);
        /// <summary>
        /// The setter takes the index first and the value second, both by reference, for example
        /// short i = 0; string s = "General"; set_TabCaption(ref i, ref s).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030018)]
        public virtual extern void set_TabCaption([In, Out] ref short iTabIndex, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string p1);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030017)]
        public virtual extern StdPicture get_TabPicture([In, Out] ref short iTabIndex);
        /// <summary>
        /// Pictures cross as StdPicture COM interfaces, indexed by tab number the same way as
        /// captions.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030017)]
        public virtual extern void set_TabPicture([In, Out] ref short iTabIndex, [In, Out, MarshalAs(UnmanagedType.Interface)] ref StdPicture p1);
        /// <summary>
        /// TabEnabled applies to one tab and is separate from the control-wide Enabled pair at the
        /// top of the class.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030016)]
        public virtual extern bool get_TabEnabled([In, Out] ref short iTabIndex);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030016)]
        public virtual extern void set_TabEnabled([In, Out] ref short iTabIndex, [In, Out] ref bool p1);
        /// <summary>
        /// Whatever its name suggests, this member carries the same OLE_COLOR uint as the other
        /// colour properties and converts the same way.
        /// </summary>
        [return: ComAliasName("stdole.OLE_COLOR")]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030015)]
        public virtual extern uint get_HoverColorInverted();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030015)]
        public virtual extern void set_HoverColorInverted([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        /// <summary>
        /// XRadius and YRadius are separate shorts, so the two can be set to different values.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030014)]
        public virtual extern short get_XRadius();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030014)]
        public virtual extern void set_XRadius([In, Out] ref short p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030013)]
        public virtual extern short get_YRadius();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030013)]
        public virtual extern void set_YRadius([In, Out] ref short p0);
        /// <summary>
        /// A PictureAlign value crosses only as its number, so equal-valued names such as
        /// xAlignRightEdge and paBottomLeft set the same alignment.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030012)]
        public virtual extern PictureAlign get_PictureAlign();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030012)]
        public virtual extern void set_PictureAlign([In, Out] ref PictureAlign p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030011)]
        public virtual extern PictureSize get_PictureSize();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030011)]
        public virtual extern void set_PictureSize([In, Out] ref PictureSize p0);
        /// <summary>
        /// PictureMaskColor and UseMaskColor have separate DispIds. This layer only forwards each
        /// call, so setting one here does not change the other.
        /// </summary>
        [return: ComAliasName("stdole.OLE_COLOR")]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030010)]
        public virtual extern uint get_PictureMaskColor();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030010)]
        public virtual extern void set_PictureMaskColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803000f)]
        public virtual extern bool get_UseMaskColor();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803000f)]
        public virtual extern void set_UseMaskColor([In, Out] ref bool p0);
        /// <summary>
        /// oIml is marshalled as an IDispatch pointer, so the object passed must be reachable
        /// through COM dispatch. Like the property setters, it is passed by reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030032)]
        public virtual extern void CopyTabImagesFromImageList([In, Out, MarshalAs(UnmanagedType.IDispatch)] ref object oIml);
        /// <summary>
        /// Takes no arguments and returns nothing. Call it after setting TabTheme, because it
        /// applies the defaults of whichever theme is in force when it is called.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030033)]
        public virtual extern void ResetAllColors();

        // Events
        public virtual extern event __XTab_BeforeTabSwitchEventHandler BeforeTabSwitch;
        /// <summary>
        /// These events are declared extern and are raised by the COM control through the __XTab
        /// source interface. Adding a handler subscribes it to the matching member of that
        /// interface, and removing the handler unsubscribes it.
        /// </summary>
        public virtual extern event __XTab_TabSwitchEventHandler TabSwitch;
        public virtual extern event __XTab_ClickEventHandler Click;
        public virtual extern event __XTab_DblClickEventHandler DblClick;
        public virtual extern event __XTab_KeyDownEventHandler KeyDown;
        public virtual extern event __XTab_KeyUpEventHandler KeyUp;
        public virtual extern event __XTab_KeyPressEventHandler KeyPress;
        public virtual extern event __XTab_MouseDownEventHandler MouseDown;
        public virtual extern event __XTab_MouseMoveEventHandler MouseMove;
        public virtual extern event __XTab_MouseUpEventHandler MouseUp;
        public virtual extern event __XTab_AfterCompleteInitEventHandler AfterCompleteInit;
        /// <summary>
        /// DrawBackground, DrawTabs and DrawOnActiveTabChange are three distinct events, so a
        /// handler must be attached to each drawing event it needs to hear.
        /// </summary>
        public virtual extern event __XTab_DrawBackgroundEventHandler DrawBackground;
        public virtual extern event __XTab_DrawTabsEventHandler DrawTabs;
        public virtual extern event __XTab_DrawOnActiveTabChangeEventHandler DrawOnActiveTabChange;
        public virtual extern event __XTab_ShowHideFocusEventHandler ShowHideFocus;
    }
}
