/*
 * Declares one handler delegate and one matching argument class for each of the tab control's
 * twelve events. Each argument class is a plain holder: its constructor copies every parameter
 * into a public field of the same name, with no checks or defaults. The fields stay writable, so
 * any handler can change them, and every later handler of the same multicast invocation sees that
 * change on the shared object.
 */
namespace AxTab_Control
{
	#region Events

#pragma warning disable 1591

	/// <summary>
	/// All twelve delegates share the (object sender, argument) shape. Their argument types differ,
	/// so a handler written for one event cannot be attached to another.
	/// </summary>
	public delegate void __XTab_BeforeTabSwitchEventHandler(object sender, __XTab_BeforeTabSwitchEvent e);
	public delegate void __XTab_DrawBackgroundEventHandler(object sender, __XTab_DrawBackgroundEvent e);
	public delegate void __XTab_DrawOnActiveTabChangeEventHandler(object sender, __XTab_DrawOnActiveTabChangeEvent e);
	public delegate void __XTab_DrawTabsEventHandler(object sender, __XTab_DrawTabsEvent e);
	public delegate void __XTab_KeyDownEventHandler(object sender, __XTab_KeyDownEvent e);
	public delegate void __XTab_KeyPressEventHandler(object sender, __XTab_KeyPressEvent e);
	public delegate void __XTab_KeyUpEventHandler(object sender, __XTab_KeyUpEvent e);
	public delegate void __XTab_MouseDownEventHandler(object sender, __XTab_MouseDownEvent e);
	public delegate void __XTab_MouseMoveEventHandler(object sender, __XTab_MouseMoveEvent e);
	public delegate void __XTab_MouseUpEventHandler(object sender, __XTab_MouseUpEvent e);
	public delegate void __XTab_ShowHideFocusEventHandler(object sender, __XTab_ShowHideFocusEvent e);
	public delegate void __XTab_TabSwitchEventHandler(object sender, __XTab_TabSwitchEvent e);

	/// <summary>
	/// Event arguments, one class an event: AxXTabEventMulticaster fills the fields from the
	/// control's call and copies the by-ref ones back after the handlers ran.
	/// </summary>
	public class __XTab_BeforeTabSwitchEvent
	{
		public short iNewActiveTab;
		public bool bCancel;
		/// <summary>
		/// Values are stored exactly as given, so a negative or out-of-range tab index reaches
		/// handlers unchanged.
		/// </summary>
		public __XTab_BeforeTabSwitchEvent(short iNewActiveTab, bool bCancel)
		{
			this.iNewActiveTab = iNewActiveTab;
			this.bCancel = bCancel;
		}
	}

	/// <summary>
	/// Only the previously active index is carried here; the newly active tab is not part of these
	/// arguments.
	/// </summary>
	public class __XTab_TabSwitchEvent
	{
		public short iLastActiveTab;
		public __XTab_TabSwitchEvent(short iLastActiveTab)
		{
			this.iLastActiveTab = iLastActiveTab;
		}
	}

	/// <summary>
	/// The key-down and key-up classes have identical fields but stay separate types, so each event
	/// keeps its own delegate.
	/// </summary>
	public class __XTab_KeyDownEvent
	{
		public short keyCode;
		public short shift;
		public __XTab_KeyDownEvent(short keyCode, short shift)
		{
			this.keyCode = keyCode;
			this.shift = shift;
		}
	}

	public class __XTab_KeyUpEvent
	{
		public short keyCode;
		public short shift;
		public __XTab_KeyUpEvent(short keyCode, short shift)
		{
			this.keyCode = keyCode;
			this.shift = shift;
		}
	}

	public class __XTab_KeyPressEvent
	{
		/// <summary>
		/// Declared as short rather than char, so a handler gets the raw numeric value with no
		/// conversion.
		/// </summary>
		public short keyAscii;
		public __XTab_KeyPressEvent(short keyAscii)
		{
			this.keyAscii = keyAscii;
		}
	}

	/// <summary>
	/// The three mouse classes share one layout: button and shift as short, with position in x and
	/// y as float.
	/// </summary>
	public class __XTab_MouseDownEvent
	{
		public short button;
		public short shift;
		public float x;
		public float y;
		public __XTab_MouseDownEvent(short button, short shift, float x, float y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}

	public class __XTab_MouseMoveEvent
	{
		public short button;
		public short shift;
		public float x;
		public float y;
		public __XTab_MouseMoveEvent(short button, short shift, float x, float y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}

	public class __XTab_MouseUpEvent
	{
		public short button;
		public short shift;
		public float x;
		public float y;
		public __XTab_MouseUpEvent(short button, short shift, float x, float y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}

	/// <summary>
	/// The three draw classes each carry only the two int values passed in and no further state.
	/// </summary>
	public class __XTab_DrawBackgroundEvent
	{
		public int lhWnd;
		public int lhDC;
		public __XTab_DrawBackgroundEvent(int lhWnd, int lhDC)
		{
			this.lhWnd = lhWnd;
			this.lhDC = lhDC;
		}
	}

	public class __XTab_DrawTabsEvent
	{
		public int lhWnd;
		public int lhDC;
		public __XTab_DrawTabsEvent(int lhWnd, int lhDC)
		{
			this.lhWnd = lhWnd;
			this.lhDC = lhDC;
		}
	}

	public class __XTab_DrawOnActiveTabChangeEvent
	{
		public int lhWnd;
		public int lhDC;
		public __XTab_DrawOnActiveTabChangeEvent(int lhWnd, int lhDC)
		{
			this.lhWnd = lhWnd;
			this.lhDC = lhDC;
		}
	}

	/// <summary>
	/// Same pair of values as the draw classes, plus the bIsFocused flag.
	/// </summary>
	public class __XTab_ShowHideFocusEvent
	{
		public int lhWnd;
		public int lhDC;
		public bool bIsFocused;
		public __XTab_ShowHideFocusEvent(int lhWnd, int lhDC, bool bIsFocused)
		{
			this.lhWnd = lhWnd;
			this.lhDC = lhDC;
			this.bIsFocused = bIsFocused;
		}
	}
#pragma warning restore 1591

	#endregion
}
