namespace Tab_Control{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using stdole;

	#region Declare Interface
	/// <summary>Base Tab_Control interface, always use this for trying to catch events.</summary>
	[ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	[Guid("B49B1414-5278-43C2-9A5E-63F75A1C6795"), InterfaceType(ComInterfaceType.InterfaceIsDual)]
	public interface	_XTab
	{
		#region interface Members
		#region DispIDs for: Properties
		///<summary>When this property is true the Tab Control is enabled.  It is recommended that you use the actual Me.Enabled property instead.</summary>
		///<returns type="Boolean">Status of Tab Control.  True if enabled, False otherwise.</returns>
		[DispId(1745027118)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] bool get_Enabled();
		///<summary>Enables or disables the Tab Control.</summary>
		[DispId(1745027118)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_Enabled([In, Out] ref bool p0);
		///<summary>The number of tabs the Tab Control has.</summary>
		///<returns type="Integer">The total number of tabs.</returns>
		[DispId(1745027117)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] short get_TabCount();
		///<summary>Sets the number of tabs the Tab Control has.</summary>
		[DispId(1745027117)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_TabCount([In, Out] ref short p0);
		///<summary>Gets the currently selected tab.</summary>
		///<returns type="Integer">The currently selected tab.</returns>
		[DispId(1745027116)] [TypeLibFunc(TypeLibFuncFlags.FUiDefault)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] short get_ActiveTab();
		///<summary>Sets the currently selected tab.</summary>
		[DispId(1745027116)] [TypeLibFunc(TypeLibFuncFlags.FUiDefault)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_ActiveTab([In, Out] ref short p0);
		///<summary>Gets the style of the Tab Control.</summary>
		///<returns type="Integer">Style of Tab Control.</returns>
		[DispId(1745027115)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] Style get_TabStyle();
		///<summary>Sets the style of the Tab Control.</summary>
		[DispId(1745027115)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_TabStyle([In, Out] ref Style p0);
		///<summary>Gets the theme of the Tab Control.</summary>
		///<returns type="Integer">Theme of the Tab Control.</returns>
		[DispId(1745027114)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] Theme get_TabTheme();
		///<summary>Sets the theme of the Tab Control.</summary>
		[DispId(1745027114)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_TabTheme([In, Out] ref Theme p0);
		///<summary>The height of the active tab.</summary>
		///<returns type="Integer">Height of active tab.</returns>
		[DispId(1745027113)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] short get_ActiveTabHeight();
		///<summary>Sets the height of the active tab.</summary>
		[DispId(1745027113)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_ActiveTabHeight([In, Out] ref short p0);
		///<summary>The height of the in-active tabs.</summary>
		///<returns type="Integer">Height of in-active tabs.</returns>
		[DispId(1745027112)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] short get_InActiveTabHeight();
		///<summary>Sets the height of the in-active tabs.</summary>
		[DispId(1745027112)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_InActiveTabHeight([In, Out] ref short p0);
		///<summary>Toggles the focus rect around a selected tab.</summary>
		///<returns type="Boolean">True if focus rect is displayed, False otherwise.</returns>
		[DispId(1745027111)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] bool get_ShowFocusRect();
		///<summary>Turns the focus rect around a selected tab on or off.</summary>
		[DispId(1745027111)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_ShowFocusRect([In, Out] ref bool p0);
		///<summary>Starting background color of Active Tabs.</summary>
		///<returns type="Color">Starting background color of Active tabs.</returns>
		[DispId(1745027110)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : ComAliasName("stdole.OLE_COLOR") ] uint get_ActiveTabBackStartColor();
		///<summary>Sets the starting background color of Active Tabs.</summary>
		[DispId(1745027110)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_ActiveTabBackStartColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
		///<summary>Ending background color of Active Tabs.</summary>
		///<returns type="Color">Ending background color of Active tabs.</returns>
		[DispId(1745027109)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : ComAliasName("stdole.OLE_COLOR") ] uint get_ActiveTabBackEndColor();
		///<summary>Sets the ending background color of Active Tabs.</summary>
		[DispId(1745027109)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_ActiveTabBackEndColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
		///<summary>Starting background color of InActive Tabs.</summary>
		///<returns type="Color">Starting background color of InActive tabs.</returns>
		[DispId(1745027108)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : ComAliasName("stdole.OLE_COLOR") ] uint get_InActiveTabBackStartColor();
		///<summary>Sets the starting background color of InActive Tabs.</summary>
		[DispId(1745027108)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_InActiveTabBackStartColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
		///<summary>Ending background color of InActive Tabs.</summary>
		///<returns type="Color">Ending background color of InActive tabs.</returns>
		[DispId(1745027107)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : ComAliasName("stdole.OLE_COLOR") ] uint get_InActiveTabBackEndColor();
		///<summary>Sets the ending background color of InActive Tabs.</summary>
		[DispId(1745027107)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_InActiveTabBackEndColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
		///<summary>Text color of Active tabs.</summary>
		///<returns type="Color">Text color of Active tabs.</returns>
		[DispId(1745027106)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : ComAliasName("stdole.OLE_COLOR") ] uint get_ActiveTabForeColor();
		///<summary>Sets the text color of Active tabs.</summary>
		[DispId(1745027106)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_ActiveTabForeColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
		///<summary>Text color of InActive tabs.</summary>
		///<returns type="Color">Text color of InActive tabs.</returns>
		[DispId(1745027105)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : ComAliasName("stdole.OLE_COLOR") ] uint get_InActiveTabForeColor();
		///<summary>Sets the text color of InActive tabs.</summary>
		[DispId(1745027105)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_InActiveTabForeColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
		///<summary>The text font of the Open tabs.</summary>
		///<returns type="Font">Text font of Selected tabs.</returns>
		[DispId(1745027104)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : MarshalAs(UnmanagedType.Interface) ] StdFont get_ActiveTabFont();
		///<summary>Sets the text font of the Open tabs.</summary>
		[DispId(1745027104)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_ActiveTabFont([ MarshalAs(UnmanagedType.Interface) , In , Out ] ref StdFont p0);
		///<summary>The text font of the Closed tabs.</summary>
		///<returns type="Font">Text font of Unselected tabs.</returns>
		[DispId(1745027103)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : MarshalAs(UnmanagedType.Interface) ] StdFont get_InActiveTabFont();
		///<summary>Sets the text font of the Closed tabs.</summary>
		[DispId(1745027103)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_InActiveTabFont([ MarshalAs(UnmanagedType.Interface) , In , Out ] ref StdFont p0);
		///<summary>Outer border color of active tab.</summary>
		///<returns type="Color">Outer border color of active tab.</returns>
		[DispId(1745027102)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : ComAliasName("stdole.OLE_COLOR") ] uint get_OuterBorderColor();
		///<summary>Sets the outer border color of active tab.</summary>
		[DispId(1745027102)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_OuterBorderColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
		///<summary>Top left inner border color of active tab.</summary>
		///<returns type="Color">Top left inner border color of active tab.</returns>
		[DispId(1745027101)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : ComAliasName("stdole.OLE_COLOR") ] uint get_TopLeftInnerBorderColor();
		///<summary>Sets the top left inner border color of active tab.</summary>
		[DispId(1745027101)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_TopLeftInnerBorderColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
		///<summary>Bottom right inner border color for active tab.</summary>
		///<returns type="Color">Bottom right inner border color for active tab.</returns>
		[DispId(1745027100)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : ComAliasName("stdole.OLE_COLOR") ] uint get_BottomRightInnerBorderColor();
		///<summary>Sets the bottom right inner border color for active tab.</summary>
		[DispId(1745027100)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_BottomRightInnerBorderColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
		///<summary>Tab Strip background color.</summary>
		///<returns type="Color">Tab strip background color.</returns>
		[DispId(1745027099)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : ComAliasName("stdole.OLE_COLOR") ] uint get_TabStripBackColor();
		///<summary>Sets the Tab Strip background color.</summary>
		[DispId(1745027099)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_TabStripBackColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
		///<summary>Disabled tab background color.</summary>
		///<returns type="Color">Disabled tab background color.</returns>
		[DispId(1745027098)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : ComAliasName("stdole.OLE_COLOR") ] uint get_DisabledTabBackColor();
		///<summary>Sets the disabled tab background color.</summary>
		[DispId(1745027098)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_DisabledTabBackColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
		///<summary>Disabled tab text color.</summary>
		///<returns type="Color">Disabled tab text color.</returns>
		[DispId(1745027097)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : ComAliasName("stdole.OLE_COLOR") ] uint get_DisabledTabForeColor();
		///<summary>Sets the disabled tab text color.</summary>
		[DispId(1745027097)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_DisabledTabForeColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
		///<summary>Tab caption value.</summary>
		///<returns type="String">Tab caption text.</returns>
		[ DispId(1745027096) ] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : MarshalAs(UnmanagedType.BStr) ] string get_TabCaption(ref short iTabIndex);
		///<summary>Sets a particular tabs caption.</summary>
		///<param name="iTabIndex">Passed by Reference [Type:Integer].<para>Index of Tab (zero-based).</para></param>
		///<param name="p1">Passed by Reference [Type:String].<para>Caption value.</para></param>
		[DispId(1745027096)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_TabCaption(ref short iTabIndex,[ MarshalAs(UnmanagedType.BStr) , In , Out ] ref string p1);
		///<summary>Tab picture value.</summary>
		///<returns type="OLEPicture">Tab picture.</returns>
		[ DispId(1745027095) ] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : MarshalAs(UnmanagedType.Interface) ] StdPicture get_TabPicture(ref short iTabIndex);
		///<summary>Sets a particular tabs picture.</summary>
		///<param name="iTabIndex">Passed by Reference [Type:Integer].<para>Index of Tab (zero-based).</para></param>
		///<param name="p1">Passed by Reference [Type:OLEPicture].<para>Picture value.</para></param>
		[DispId(1745027095)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_TabPicture(ref short iTabIndex,[ MarshalAs(UnmanagedType.Interface) , In , Out ] ref StdPicture p1);
		///<summary>Tab enabled status.</summary>
		///<returns type="Boolean">True if tab is enabled, False otherwise.</returns>
		[ DispId(1745027094) ] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] bool get_TabEnabled(ref short iTabIndex);
		///<summary>Sets a particular tabs enabled status.</summary>
		///<param name="iTabIndex">Passed by Reference [Type:Integer].<para>Index of Tab (zero-based).</para></param>
		///<param name="p1">Passed by Reference [Type:Boolean].<para>Enabled status value.</para></param>
		[DispId(1745027094)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_TabEnabled(ref short iTabIndex,ref bool p1);
		///<summary>This property is used when performing a "XOR" on the tab foreground and backgound colors.</summary>
		///<returns type="Color">Tab hover color</returns>
		[DispId(1745027093)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : ComAliasName("stdole.OLE_COLOR") ] uint get_HoverColorInverted();
		///<summary>Sets the tab hover color.</summary>
		[DispId(1745027093)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_HoverColorInverted([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
		///<summary>The Tab buttons X size.</summary>
		[DispId(1745027092)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] short get_XRadius();
		///<summary>Sets the Tab buttons X size.</summary>
		[DispId(1745027092)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_XRadius([In, Out] ref short p0);
		///<summary>The Tab buttons Y size.</summary>
		[DispId(1745027091)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] short get_YRadius();
		///<summary>Sets the Tab buttons Y size.</summary>
		[DispId(1745027091)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_YRadius([In, Out] ref short p0);
		///<summary>Alignment of tab's picture.</summary>
		///<returns type="[PictureAlign]">Tab's picture alignment</returns>
		[DispId(1745027090)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] PictureAlign get_PictureAlign();
		///<summary>Sets the alignment of tab's picture.</summary>
		[DispId(1745027090)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_PictureAlign([In, Out] ref PictureAlign p0);
		///<summary>Size of the pictures (16x16 or 32x32).</summary>
		///<returns type="[PictureSize]">Picture Size</returns>
		[DispId(1745027089)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] PictureSize get_PictureSize();
		///<summary>Sets the size of the pictures.</summary>
		[DispId(1745027089)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_PictureSize([In, Out] ref PictureSize p0);
		///<summary>Mask color used when creating masked transparent bitmaps.
		///Must be set before drawing any images on the Tab Control.  May not work well on certain themes because of the use of an alpha channel.</summary>
		///<returns type="Color">color</returns>
		[DispId(1745027088)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [ return : ComAliasName("stdole.OLE_COLOR") ] uint get_PictureMaskColor();
		///<summary>Sets the mask color used when creating masked transparent bitmaps.</summary>
		[DispId(1745027088)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_PictureMaskColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
		///<summary>Turns masking off or on.</summary>
		///<returns type="Boolean">True if mask is used, False otherwise.</returns>
		[DispId(1745027087)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] bool get_UseMaskColor();
		///<summary>Turns masking off or on.</summary>
		[DispId(1745027087)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void set_UseMaskColor([In, Out] ref bool p0);
		#endregion
		#region DispIDs for: Methods
		///<summary>Copies the images from a common ImageList to the tab control.</summary>
		///<param name="oIml">Object - Object containing a pointer to the ImageList.</param>
		[DispId(1610809394)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void CopyTabImagesFromImageList([ MarshalAs(UnmanagedType.IDispatch) , In , Out ] ref object oIml);
		///<summary>Resets all the coloring to default values for the specified theme.</summary>
		[DispId(1610809395)] [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] void ResetAllColors();
		#endregion
		#endregion
	}
	#endregion

}
