/*
 * Gives managed code a wrapper class for a COM list control. Creating an instance with new makes
 * the runtime create the COM object from the class GUID. Every method body is supplied by the
 * runtime, which forwards the call to the member of the COM object that has the same DispId. The
 * class keeps no managed state of its own. Each call goes straight to the control and carries the
 * integer index, handle or VARIANT that identifies what it acts on. Indexed COM properties appear
 * as get_/set_ method pairs that share one DispId, and events are reached through the source
 * interface named in the class attributes.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace TListProLibCtl
{
	/// <summary>
	/// The Guid is the CLSID the runtime uses to create the COM object when new is called on this
	/// class. ClassInterfaceType.None stops the runtime from generating a class interface, so COM
	/// sees only the interfaces listed on the class. TypeLibType records type library flags marking
	/// the class as creatable, licensed and a control. ComSourceInterfaces takes source interface
	/// names separated by null characters and ending in a double null; the runtime uses the
	/// interface named there to connect event handlers to the object's connection points.
	/// </summary>
	[Guid("A3FC1700-924C-11D5-8FE5-0004ACD846EA"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl), ComSourceInterfaces("TListProLibCtl._DTList7Events\0\0")]
	[ComImport]
	public class TListClass : _DTList7, TList, _DTList7Events_Event
	{
		/// <summary>
		/// Negative DispIds are reserved by OLE for standard members, so this method and Refresh
		/// are reached through reserved ids rather than ids in the control's own range.
		/// InternalCall with MethodCodeType.Runtime means the runtime provides the call stub as the
		/// body. PreserveSig suppresses the HRESULT signature transformation, so the declared
		/// return type is exactly what the call yields.
		/// </summary>
		[DispId(-552)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern void AboutBox();
		[DispId(-550)]
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void Refresh();
		/// <summary>
		/// ItemText crosses as a BSTR and Index as a VARIANT. Index is marked Optional, so a C#
		/// caller may leave it out. The compiler then passes Type.Missing, which reaches the
		/// control as a missing-argument VARIANT rather than as any integer.
		/// </summary>
		[DispId(72)]
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void AddItem([MarshalAs(UnmanagedType.BStr), In] string ItemText, [Optional, In, MarshalAs(UnmanagedType.Struct)] object Index);
		/// <summary>
		/// With COM interop, a bool is marshaled as a VARIANT_BOOL by default, so true crosses as
		/// the 16-bit value -1 and false as 0. The same rule applies to every bool parameter,
		/// return value and setter value in this class.
		/// </summary>
		[DispId(73)]
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern bool IsValidBM([In] int hTreeBookmark);
		/// <summary>
		/// X and Y are 32-bit floats here and in OnDragDrop and HitTest, while GetItemByXY takes
		/// 16-bit shorts. A caller must convert to the type each method declares. A short holds
		/// only -32768 to 32767, so a coordinate of 40000 cannot be sent to GetItemByXY.
		/// </summary>
		[DispId(74)]
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void OnDragOver([In] float X, [In] float Y, [In] short State);
		[DispId(75)]
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int OnDragDrop([In] float X, [In] float Y);
		[DispId(76)]
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void BeforeDrag();
		[DispId(77)]
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void Clear();
		/// <summary>
		/// EFindFlags crosses as its underlying integer, with no check that the value is a declared
		/// member. nFromIndex and nToIndex are plain ints passed straight through, and the int
		/// result is returned as the control gives it.
		/// </summary>
		[DispId(78)]
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int FindItem([MarshalAs(UnmanagedType.BStr), In] string FindWhat, [In] EFindFlags nFlags, [In] int nFromIndex, [In] int nToIndex);
		/// <summary>
		/// Unlike FindItem, the value to find is a VARIANT, so a boxed number, a string or another
		/// value convertible to a VARIANT can be passed. ValueName is optional and is sent as a
		/// missing-argument VARIANT when a caller leaves it out.
		/// </summary>
		[PreserveSig, DispId(79), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int FindValue([MarshalAs(UnmanagedType.Struct), In] object FindWhat, [In] EFindFlags nFlags, [In] int nFromIndex, [In] int nToIndex, [Optional, In, MarshalAs(UnmanagedType.Struct)] object ValueName);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(80)]
		public virtual extern int GetItemByXY([In] short nX, [In] short nY, [In] EGetItemByXY nType);
		/// <summary>
		/// pRect passes the address of one caller-owned int, marked in and out. The control reads
		/// the value supplied and may overwrite it before returning, and the caller's variable
		/// holds the result after the call.
		/// </summary>
		[DispId(81)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern int GetItemRect([In] int Index, [In] EItemRectStyle nOpts, [In, Out] ref int pRect);
		/// <summary>
		/// IndexByBM and IsValidBM take the same int handle type that get_ItemBM returns. This
		/// class passes the value through without checking it.
		/// </summary>
		[PreserveSig, DispId(82), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int IndexByBM([In] int hTreeBookmark);
		[PreserveSig, DispId(83), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void RemoveItem([In] int Index);
		/// <summary>
		/// Both selector arguments are plain shorts rather than enums, so nothing in this class
		/// limits which values reach the control. nFromIndex is a full int.
		/// </summary>
		[PreserveSig, DispId(84), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int TranslateIndex([In] short nFromIndexMethod, [In] short nToIndexMethod, [In] int nFromIndex);
		[DispId(85), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern int DropTarget();
		/// <summary>
		/// FastAddItemEx repeats these three arguments and adds a font name as a BSTR, a 16-bit
		/// font size and two int colors. AddItem2 and AddItem2Ex have the same two signatures under
		/// their own DispIds.
		/// </summary>
		[DispId(86), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern short FastAddItem([In] short Shift, [MarshalAs(UnmanagedType.BStr), In] string Text, [In] int Options);
		[DispId(87), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short FastAddItemEx([In] short Shift, [MarshalAs(UnmanagedType.BStr), In] string Text, [In] int Options, [MarshalAs(UnmanagedType.BStr), In] string FontName, [In] short FontSize, [In] int BackColor, [In] int ForeColor);
		/// <summary>
		/// Each SpecialName get_/set_ pair sharing a DispId is the getter and setter of one indexed
		/// COM property. C# cannot declare a named property with arguments, so the pair appears as
		/// methods. The setter repeats the getter's index arguments first and takes the new value
		/// last: p1 after one index argument, p2 after two.
		/// </summary>
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(89), SpecialName]
		public virtual extern short get_Clipboard([In] int Index);
		[SpecialName, DispId(89), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern void set_Clipboard([In] int Index, [In] short p1);
		/// <summary>
		/// This index is a short rather than the int used by most item properties, so values above
		/// 32767 cannot be passed. get_File and get_PictureList also take short indexes.
		/// </summary>
		[DispId(90), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, PreserveSig]
		public virtual extern int get_CoerceIndex([In] short Index);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(90)]
		public virtual extern void set_CoerceIndex([In] short Index, [In] int p1);
		[DispId(91), SpecialName, PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int get_CopyItem([In] int Index);
		[DispId(91), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern void set_CopyItem([In] int Index, [In] int p1);
		[SpecialName, PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(92)]
		public virtual extern int get_CopyItemSub([In] int Index);
		[DispId(92), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, SpecialName]
		public virtual extern void set_CopyItemSub([In] int Index, [In] int p1);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(93), SpecialName]
		public virtual extern int get_CopyOne([In] int Index);
		[SpecialName, DispId(93), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern void set_CopyOne([In] int Index, [In] int p1);
		[DispId(94), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern bool get_Expand([In] int Index);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(94), SpecialName]
		public virtual extern void set_Expand([In] int Index, [In] bool p1);
		[DispId(95), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern bool get_ExpandEx([In] int Index);
		[DispId(95), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern void set_ExpandEx([In] int Index, [In] bool p1);
		[SpecialName, DispId(96), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern bool get_HasSubItems([In] int Index);
		[SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(96), PreserveSig]
		public virtual extern void set_HasSubItems([In] int Index, [In] bool p1);
		/// <summary>
		/// StdPicture crosses as a COM interface pointer. The getter returns a runtime wrapper
		/// around the picture the control hands back, or null if the control returns a null
		/// pointer. The setter passes the interface of the given picture object.
		/// </summary>
		[SpecialName, PreserveSig, DispId(97), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern stdole.StdPicture get_Image([In] int Index);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(97), PreserveSig, SpecialName]
		public virtual extern void set_Image([In] int Index, [MarshalAs(UnmanagedType.Interface), In] stdole.StdPicture p1);
		[SpecialName, PreserveSig, DispId(98), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern stdole.StdPicture get_InvImage([In] int Index);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(98), PreserveSig]
		public virtual extern void set_InvImage([In] int Index, [In, MarshalAs(UnmanagedType.Interface)] stdole.StdPicture p1);
		[DispId(99), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, SpecialName]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern stdole.StdPicture get_ItemPicValue([In] int Index);
		[SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(99), PreserveSig]
		public virtual extern void set_ItemPicValue([In] int Index, [MarshalAs(UnmanagedType.Interface), In] stdole.StdPicture p1);
		[PreserveSig, DispId(100), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern stdole.StdPicture get_MarkPicture([In] int Index);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(100)]
		public virtual extern void set_MarkPicture([In] int Index, [In, MarshalAs(UnmanagedType.Interface)] stdole.StdPicture p1);
		[PreserveSig, DispId(101), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern int get_Indent([In] int Index);
		[SpecialName, PreserveSig, DispId(101), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_Indent([In] int Index, [In] int p1);
		[SpecialName, PreserveSig, DispId(102), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int get_Insert([In] int Index);
		[DispId(102), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, PreserveSig]
		public virtual extern void set_Insert([In] int Index, [In] int p1);
		/// <summary>
		/// A BSTR return is copied into a managed string and the unmanaged string is freed by the
		/// marshaler, so the caller holds only the managed string. Every string getter in this
		/// class returns its value this way.
		/// </summary>
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(103), SpecialName]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_InsertItem([In] int Index);
		[PreserveSig, DispId(103), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern void set_InsertItem([In] int Index, [MarshalAs(UnmanagedType.BStr), In] string p1);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(104), SpecialName]
		public virtual extern bool get_IsItemVisible([In] int Index);
		[DispId(104), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern void set_IsItemVisible([In] int Index, [In] bool p1);
		/// <summary>
		/// The int this getter returns has the same type that IsValidBM, IndexByBM and set_ItemBM
		/// accept. get_ItemParentBM returns the same type.
		/// </summary>
		[DispId(105), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern int get_ItemBM([In] int Index);
		[DispId(105), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern void set_ItemBM([In] int Index, [In] int p1);
		[PreserveSig, DispId(106), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int get_ItemBackColor([In] int Index);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(106)]
		public virtual extern void set_ItemBackColor([In] int Index, [In] int p1);
		/// <summary>
		/// An enum return comes back as its underlying integer with no range check, so a value
		/// outside EEditTextMode's declared members can still appear. The same holds for the other
		/// enum-typed getters here.
		/// </summary>
		[PreserveSig, DispId(107), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern EEditTextMode get_ItemEditText([In] int Index);
		[SpecialName, DispId(107), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_ItemEditText([In] int Index, [In] EEditTextMode p1);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, SpecialName, DispId(108)]
		public virtual extern bool get_ItemFontBold([In] int Index);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(108)]
		public virtual extern void set_ItemFontBold([In] int Index, [In] bool p1);
		[SpecialName, PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(109)]
		public virtual extern bool get_ItemFontItalic([In] int Index);
		[PreserveSig, SpecialName, DispId(109), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_ItemFontItalic([In] int Index, [In] bool p1);
		[SpecialName, DispId(110), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_ItemFontName([In] int Index);
		[SpecialName, PreserveSig, DispId(110), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_ItemFontName([In] int Index, [MarshalAs(UnmanagedType.BStr), In] string p1);
		/// <summary>
		/// Font size is a float here but a short in FastAddItemEx and AddItem2Ex. A size such as
		/// 9.5 can therefore only be set through this property; the short argument would carry just
		/// 9.
		/// </summary>
		[DispId(111), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern float get_ItemFontSize([In] int Index);
		[PreserveSig, DispId(111), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern void set_ItemFontSize([In] int Index, [In] float p1);
		[DispId(112), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, SpecialName]
		public virtual extern bool get_ItemFontStrike([In] int Index);
		[DispId(112), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern void set_ItemFontStrike([In] int Index, [In] bool p1);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, SpecialName, DispId(113)]
		public virtual extern bool get_ItemFontUnder([In] int Index);
		[SpecialName, DispId(113), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_ItemFontUnder([In] int Index, [In] bool p1);
		/// <summary>
		/// Colors in this property and ItemBackColor are plain ints, the same type as the BackColor
		/// and ForeColor arguments of FastAddItemEx. No packing or conversion is done in this
		/// class.
		/// </summary>
		[SpecialName, PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(114)]
		public virtual extern int get_ItemForeColor([In] int Index);
		[DispId(114), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern void set_ItemForeColor([In] int Index, [In] int p1);
		/// <summary>
		/// ItemIntValue, ItemLngValue, ItemSngValue and ItemStrValue are separate properties typed
		/// short, int, float and string. Each crosses in its own type, and this class does no
		/// conversion between them.
		/// </summary>
		[SpecialName, PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(115)]
		public virtual extern short get_ItemIntValue([In] int Index);
		[DispId(115), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern void set_ItemIntValue([In] int Index, [In] short p1);
		[SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, DispId(116)]
		public virtual extern int get_ItemLngValue([In] int Index);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(116), SpecialName]
		public virtual extern void set_ItemLngValue([In] int Index, [In] int p1);
		[DispId(117), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern int get_ItemMark([In] int Index);
		[DispId(117), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, PreserveSig]
		public virtual extern void set_ItemMark([In] int Index, [In] int p1);
		[DispId(118), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern ETLMultiline get_ItemMultiLine([In] int Index);
		[SpecialName, PreserveSig, DispId(118), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_ItemMultiLine([In] int Index, [In] ETLMultiline p1);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(119), SpecialName]
		public virtual extern int get_ItemParentBM([In] int Index);
		[SpecialName, DispId(119), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_ItemParentBM([In] int Index, [In] int p1);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(120)]
		public virtual extern float get_ItemSngValue([In] int Index);
		[PreserveSig, DispId(120), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_ItemSngValue([In] int Index, [In] float p1);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, DispId(121), SpecialName]
		public virtual extern ESortState get_ItemSorted([In] int Index);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(121), PreserveSig]
		public virtual extern void set_ItemSorted([In] int Index, [In] ESortState p1);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(122)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_ItemStrValue([In] int Index);
		[DispId(122), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, PreserveSig]
		public virtual extern void set_ItemStrValue([In] int Index, [MarshalAs(UnmanagedType.BStr), In] string p1);
		[DispId(123), SpecialName, PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short get_ItemType([In] int Index);
		[SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(123), PreserveSig]
		public virtual extern void set_ItemType([In] int Index, [In] short p1);
		/// <summary>
		/// The VARIANT result is converted to a boxed managed value, or to null for an empty
		/// VARIANT. Callers should test the type before casting, and the setter takes any object
		/// convertible to a VARIANT.
		/// </summary>
		[DispId(124), SpecialName, PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object get_List([In] int Index);
		[PreserveSig, DispId(124), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern void set_List([In] int Index, [In, MarshalAs(UnmanagedType.Struct)] object p1);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(125), SpecialName]
		public virtual extern int get_ListCountEx([In] int Index);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(125)]
		public virtual extern void set_ListCountEx([In] int Index, [In] int p1);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(126)]
		public virtual extern short get_LoadAndAdd([In] int Index);
		[PreserveSig, DispId(126), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern void set_LoadAndAdd([In] int Index, [In] short p1);
		[DispId(127), SpecialName, PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short get_LoadAndInsert([In] int Index);
		[DispId(127), SpecialName, PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_LoadAndInsert([In] int Index, [In] short p1);
		[DispId(128), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_MarkTag([In] int Index);
		[DispId(128), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern void set_MarkTag([In] int Index, [MarshalAs(UnmanagedType.BStr), In] string p1);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, DispId(129), SpecialName]
		public virtual extern short get_Save([In] int Index);
		[DispId(129), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, SpecialName]
		public virtual extern void set_Save([In] int Index, [In] short p1);
		[PreserveSig, DispId(130), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern short get_SaveOne([In] int Index);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(130), SpecialName]
		public virtual extern void set_SaveOne([In] int Index, [In] short p1);
		[DispId(131), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern short get_SaveSub([In] int Index);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(131)]
		public virtual extern void set_SaveSub([In] int Index, [In] short p1);
		[DispId(132), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, PreserveSig]
		public virtual extern int get_SelItemIndex([In] int Index);
		[DispId(132), PreserveSig, SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_SelItemIndex([In] int Index, [In] int p1);
		[SpecialName, DispId(133), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern bool get_SelectEx([In] int Index);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(133)]
		public virtual extern void set_SelectEx([In] int Index, [In] bool p1);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(134)]
		public virtual extern bool get_Selected([In] int Index);
		[DispId(134), SpecialName, PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_Selected([In] int Index, [In] bool p1);
		[DispId(135), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern short get_Shift([In] int Index);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(135), SpecialName]
		public virtual extern void set_Shift([In] int Index, [In] short p1);
		[SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, DispId(136)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_FullPath([In] int Index);
		[PreserveSig, DispId(136), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern void set_FullPath([In] int Index, [MarshalAs(UnmanagedType.BStr), In] string p1);
		/// <summary>
		/// FileIndex and the value are both shorts, the same type as the nFile argument of
		/// SaveBuffer and LoadBuffer.
		/// </summary>
		[PreserveSig, SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(137)]
		public virtual extern short get_File([In] short FileIndex);
		[PreserveSig, DispId(137), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern void set_File([In] short FileIndex, [In] short p1);
		[SpecialName, DispId(138), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short get_ItemPMPicType([In] int Index);
		[PreserveSig, DispId(138), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern void set_ItemPMPicType([In] int Index, [In] short p1);
		/// <summary>
		/// Buffer handles are plain ints. FreeBuffer, IsValidBuffer, SaveBuffer and CopyBuffer take
		/// one by value. LoadBuffer and PasteBuffer take it by reference, so only those two can
		/// write a handle back into the caller's variable.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, DispId(140)]
		public virtual extern void FreeBuffer([In] int TreeBuffer);
		[DispId(141), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short IsValidBuffer([In] int TreeBuffer);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(142)]
		public virtual extern short SaveBuffer([In] int TreeBuffer, [In] short nFile);
		/// <summary>
		/// TreeBuffer is passed in and out by address, so after the call the caller's variable
		/// holds whatever the control left there. The short result is returned unchanged.
		/// </summary>
		[PreserveSig, DispId(143), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short LoadBuffer([In, Out] ref int TreeBuffer, [In] short nFile);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(144)]
		public virtual extern short CopyBuffer([In] int TreeBuffer);
		[PreserveSig, DispId(145), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short PasteBuffer([In, Out] ref int TreeBuffer);
		[PreserveSig, DispId(146), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short IsClipboardFormatAvailable();
		/// <summary>
		/// The web methods, SaveData and LoadData all return a short produced by the control. This
		/// class passes that short back unchanged.
		/// </summary>
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(157)]
		public virtual extern short WebGoBack();
		[PreserveSig, DispId(158), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short WebGoForward();
		/// <summary>
		/// lpszURL crosses as a BSTR. The frame name and flags are optional VARIANTs, and each one
		/// a C# caller leaves out is sent as a missing-argument VARIANT.
		/// </summary>
		[PreserveSig, DispId(159), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short WebNavigate([MarshalAs(UnmanagedType.BStr), In] string lpszURL, [Optional, In, MarshalAs(UnmanagedType.Struct)] object varFrameName, [Optional, In, MarshalAs(UnmanagedType.Struct)] object varFlags);
		[PreserveSig, DispId(160), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short SaveData([MarshalAs(UnmanagedType.BStr), In] string lpszFileName);
		[PreserveSig, DispId(161), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short LoadData([MarshalAs(UnmanagedType.BStr), In] string lpszFileName);
		/// <summary>
		/// TListGrid here, and TListCellDef and TListNode below, are returned as runtime wrappers
		/// around the interface pointer the control gives back. The setters hand the control the
		/// interface pointer of the object passed.
		/// </summary>
		[DispId(164), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, PreserveSig]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern TListGrid get_ItemGrid([In] int Index);
		[SpecialName, DispId(164), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_ItemGrid([In] int Index, [In, MarshalAs(UnmanagedType.Interface)] TListGrid p1);
		/// <summary>
		/// The getter's result is marshaled as IDispatch, so the managed value is a wrapper used
		/// through late binding rather than a typed interface. ValueName is optional in the getter
		/// but required in the setter, where it sits between Index and the IDispatch value p2.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, SpecialName, DispId(165)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object get_ItemValues([In] int Index, [Optional, In, MarshalAs(UnmanagedType.Struct)] object ValueName);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(165), PreserveSig]
		public virtual extern void set_ItemValues([In] int Index, [In, MarshalAs(UnmanagedType.Struct)] object ValueName, [MarshalAs(UnmanagedType.IDispatch), In] object p2);
		/// <summary>
		/// ItemParent, ItemPrevSibling, ItemNextSibling and ItemLastSubItemIndex return ints of the
		/// same type as their Index argument. A result can therefore be passed back in as the next
		/// Index.
		/// </summary>
		[PreserveSig, SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(177)]
		public virtual extern int get_ItemParent([In] int Index);
		[PreserveSig, SpecialName, DispId(177), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_ItemParent([In] int Index, [In] int p1);
		[PreserveSig, DispId(178), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern int get_ItemVirtualCount([In] int Index);
		[PreserveSig, SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(178)]
		public virtual extern void set_ItemVirtualCount([In] int Index, [In] int p1);
		[PreserveSig, SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(179)]
		public virtual extern bool get_ItemVirtualParent([In] int Index);
		[PreserveSig, DispId(179), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_ItemVirtualParent([In] int Index, [In] bool p1);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(180)]
		public virtual extern bool get_ItemAlwaysHidden([In] int Index);
		[SpecialName, PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(180)]
		public virtual extern void set_ItemAlwaysHidden([In] int Index, [In] bool p1);
		/// <summary>
		/// The result is a VARIANT, converted to a boxed managed value or to null when the control
		/// returns an empty VARIANT.
		/// </summary>
		[DispId(182), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object HitTest([In] float X, [In] float Y, [In, Out, MarshalAs(UnmanagedType.Struct)] object varTarget);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, DispId(183)]
		public virtual extern void UpdateBackground();
		[DispId(184), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, SpecialName]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_ItemURL([In] int Index);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, PreserveSig, DispId(184)]
		public virtual extern void set_ItemURL([In] int Index, [MarshalAs(UnmanagedType.BStr), In] string p1);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(186)]
		public virtual extern bool get_ItemHasGrid([In] int Index);
		[PreserveSig, DispId(186), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName]
		public virtual extern void set_ItemHasGrid([In] int Index, [In] bool p1);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, PreserveSig, DispId(169)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern TListCellDef get_ItemCell([In] int Index);
		[DispId(169), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, PreserveSig]
		public virtual extern void set_ItemCell([In] int Index, [MarshalAs(UnmanagedType.Interface), In] TListCellDef p1);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(188)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object get_ItemTag([In] int Index);
		[PreserveSig, DispId(188), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_ItemTag([In] int Index, [In, MarshalAs(UnmanagedType.Struct)] object p1);
		/// <summary>
		/// Both bounds are optional VARIANTs, so a caller can send either, both or neither. Each
		/// omitted bound reaches the control as a missing-argument VARIANT.
		/// </summary>
		[DispId(189), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		public virtual extern void RefreshItems([Optional, In, MarshalAs(UnmanagedType.Struct)] object varFrom, [Optional, In, MarshalAs(UnmanagedType.Struct)] object varTo);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, DispId(193), SpecialName]
		public virtual extern int get_MarkedItemsAlwaysHidden([In] int Index);
		[PreserveSig, DispId(193), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_MarkedItemsAlwaysHidden([In] int Index, [In] int p1);
		[DispId(195), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern stdole.StdPicture get_PictureList([In] short Index);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(195), PreserveSig]
		public virtual extern void set_PictureList([In] short Index, [MarshalAs(UnmanagedType.Interface), In] stdole.StdPicture p1);
		/// <summary>
		/// ValueName is required in both the getter and the setter, unlike the optional ValueName
		/// of get_ItemValues and FindValue. In the setter it sits between the index and the bool
		/// value p2.
		/// </summary>
		[SpecialName, PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(197)]
		public virtual extern bool get_ItemHasValue([In] int Index, [In, MarshalAs(UnmanagedType.Struct)] object ValueName);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, PreserveSig, DispId(197)]
		public virtual extern void set_ItemHasValue([In] int Index, [In, MarshalAs(UnmanagedType.Struct)] object ValueName, [In] bool p2);
		/// <summary>
		/// SortPriority is the same optional VARIANT in the getter and the setter, where it comes
		/// before the value p2. ItemSortingStyle and ItemSortingMethod use the same shape with an
		/// enum value instead of a VARIANT.
		/// </summary>
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(198), SpecialName]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object get_ItemSortingKey([In] int Index, [Optional, In, MarshalAs(UnmanagedType.Struct)] object SortPriority);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, SpecialName, DispId(198)]
		public virtual extern void set_ItemSortingKey([In] int Index, [In, MarshalAs(UnmanagedType.Struct), Optional] object SortPriority, [In, MarshalAs(UnmanagedType.Struct)] object p2);
		[DispId(199), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, SpecialName]
		public virtual extern int get_ItemPrevSibling([In] int Index);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, PreserveSig, DispId(199)]
		public virtual extern void set_ItemPrevSibling([In] int Index, [In] int p1);
		[DispId(200), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, SpecialName]
		public virtual extern int get_ItemNextSibling([In] int Index);
		[PreserveSig, SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(200)]
		public virtual extern void set_ItemNextSibling([In] int Index, [In] int p1);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(201)]
		public virtual extern float get_ItemHeight([In] int Index);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(201), SpecialName]
		public virtual extern void set_ItemHeight([In] int Index, [In] float p1);
		[DispId(211), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short AddItem2([In] short Shift, [MarshalAs(UnmanagedType.BStr), In] string Text, [In] int Options);
		[PreserveSig, DispId(212), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern short AddItem2Ex([In] short Shift, [MarshalAs(UnmanagedType.BStr), In] string Text, [In] int Options, [MarshalAs(UnmanagedType.BStr), In] string FontName, [In] short FontSize, [In] int BackColor, [In] int ForeColor);
		[SpecialName, PreserveSig, DispId(217), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int get_ItemLastSubItemIndex([In] int Index);
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(217), SpecialName]
		public virtual extern void set_ItemLastSubItemIndex([In] int Index, [In] int p1);
		[PreserveSig, DispId(220), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern ESortingStyle get_ItemSortingStyle([In] int Index, [Optional, In, MarshalAs(UnmanagedType.Struct)] object SortPriority);
		[SpecialName, DispId(220), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void set_ItemSortingStyle([In] int Index, [In, MarshalAs(UnmanagedType.Struct), Optional] object SortPriority, [In] ESortingStyle p2);
		/// <summary>
		/// Returns a StdPicture wrapper, the type that set_Image, set_InvImage, set_ItemPicValue,
		/// set_MarkPicture and set_PictureList accept. The result can be passed straight to those
		/// setters.
		/// </summary>
		[PreserveSig, DispId(222), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern stdole.StdPicture LoadPicture([MarshalAs(UnmanagedType.BStr), In] string lpszFileName);
		/// <summary>
		/// varOutputDC is a VARIANT, so whatever is passed must be convertible to one. The four
		/// margins and the StartItem to EndItem range are ints. lOptions crosses as its underlying
		/// integer, the header and footer as BSTRs, and Zoom as an optional VARIANT sent as missing
		/// when left out.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, DispId(223)]
		public virtual extern void PrintOneStep([In, MarshalAs(UnmanagedType.Struct)] object varOutputDC, [In] int LeftMargin, [In] int TopMargin, [In] int RightMargin, [In] int BottomMargin, [In] int StartItem, [In] int EndItem, [In] EPrintOneStepOptions lOptions, [In, MarshalAs(UnmanagedType.BStr)] string strHeader, [In, MarshalAs(UnmanagedType.BStr)] string strFooter, [Optional, In, MarshalAs(UnmanagedType.Struct)] object Zoom);
		/// <summary>
		/// Returns a TListNode runtime wrapper for lEnumIndex, or null if the control returns a
		/// null interface pointer.
		/// </summary>
		[DispId(226), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern TListNode Node([In] int lEnumIndex);
		/// <summary>
		/// lIndex, lDestination and the ENodeRelation value all go to the control in one call, with
		/// the enum crossing as its underlying integer. The int result is returned unchanged.
		/// </summary>
		[DispId(227), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int MoveItem([In] int lIndex, [In] int lDestination, [In] ENodeRelation Relationship);
		[PreserveSig, DispId(228), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void AddAfter([MarshalAs(UnmanagedType.BStr), In] string ItemText, [In] int Index);
		[SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, DispId(229)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_FullItemString([In] int Index);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, SpecialName, DispId(229)]
		public virtual extern void set_FullItemString([In] int Index, [MarshalAs(UnmanagedType.BStr), In] string p1);
		/// <summary>
		/// varPropertyNameOrID is a VARIANT, so either a string or a number can be sent.
		/// GetArrayPropertyID returns a VARIANT for a given name, which has the type
		/// SetArrayProperty and GetArrayProperty accept for that argument.
		/// </summary>
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(232)]
		public virtual extern void SetArrayProperty([In, MarshalAs(UnmanagedType.Struct)] object varPropertyNameOrID, [In] int lPropertyIndex, [In, MarshalAs(UnmanagedType.Struct)] object varPropertyData);
		[PreserveSig, DispId(233), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetArrayProperty([In, MarshalAs(UnmanagedType.Struct)] object varPropertyNameOrID, [In] int lPropertyIndex);
		[DispId(234), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetArrayPropertyID([MarshalAs(UnmanagedType.BStr), In] string PropertyName);
		/// <summary>
		/// The checkbox value is a VARIANT rather than a bool. The getter may return a boxed value
		/// of any type, or null for an empty VARIANT.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(235), PreserveSig, SpecialName]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object get_ItemCheckboxValue([In] int lIndex);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig, DispId(235), SpecialName]
		public virtual extern void set_ItemCheckboxValue([In] int lIndex, [In, MarshalAs(UnmanagedType.Struct)] object p1);
		[DispId(239), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern void OLEDrag();
		/// <summary>
		/// SortPriority is optional in the getter. In the setter it is marked Optional but comes
		/// before the required ESortMethod value p2, which crosses as its underlying integer.
		/// </summary>
		[DispId(246), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, PreserveSig]
		public virtual extern ESortMethod get_ItemSortingMethod([In] int Index, [Optional, In, MarshalAs(UnmanagedType.Struct)] object SortPriority);
		[DispId(246), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, PreserveSig]
		public virtual extern void set_ItemSortingMethod([In] int Index, [In, MarshalAs(UnmanagedType.Struct), Optional] object SortPriority, [In] ESortMethod p2);
	}
}
