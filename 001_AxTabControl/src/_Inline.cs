namespace AxTab_Control
{
	using System;
	using System.Xml.XPath;
	using System.Xml.Xsl;
	using System.Xml.Serialization;
	using System.Xml.Schema;
	using System.Windows.Forms;
	using AxHost = System.Windows.Forms.AxHost;
	using Int = System.Int32;
	using Long = System.Int64;
	using Single = System.Single;
	using Double = System.Double;
	using Decimal = System.Decimal;
	using Type = System.Type;
	using IntPtr = System.IntPtr;
	using DBNull = System.DBNull;
	using Math = System.Math;
	using C = System.Collections;

	#region Events

#pragma warning disable 1591

	/// <summary>
	/// Delegate signatures for the events raised by the hosted tab control; each passes the raising
	/// control as sender and its own argument class as e. The handler type is what a subscriber
	/// must match, so changing a parameter type breaks every attached handler.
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
	/// <summary>
	/// Called when the control shows or hides its focus indication.
	/// </summary>
	public delegate void __XTab_ShowHideFocusEventHandler(object sender, __XTab_ShowHideFocusEvent e);
	public delegate void __XTab_TabSwitchEventHandler(object sender, __XTab_TabSwitchEvent e);
#pragma warning restore 1591

	#endregion
}
