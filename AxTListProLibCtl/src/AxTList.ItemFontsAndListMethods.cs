/*
 * Exposes a list control's per-item settings and list operations to .NET callers by forwarding
 * each call to the COM object held in the ocx field, after checking that the field is not null.
 * The control's parameterized properties appear as get_/set_ method pairs that take an item index,
 * because C# can only express indexed properties as indexers. Most members pass their arguments
 * straight through. The picture members convert between Image and stdole.StdPicture with the
 * picture helpers. Two overloads that leave out an optional argument call the control by
 * reflection with Missing.Value. Nothing is stored here beyond the shared ocx reference, so any
 * call made while it is null throws InvalidActiveXStateException and never reaches the control.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace AxTListProLibCtl
{
	public partial class AxTList : AxHostStandIn.AxHostBase
	{
		/// <summary>
		/// Reads one per-item value, with index picking the item; the wrapper passes it on as given
		/// and does no range check, so how an index outside the list is handled is up to the
		/// control.
		/// </summary>
		public virtual short get_SaveOne(int index)
		{
			// The (object) cast turns == into a plain reference comparison, so an equality
			// operator overloaded on the field's type cannot change the outcome; this same guard
			// opens every member in this file.
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_SaveOne", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_SaveOne(index);
		}
		
		/// <summary>
		/// Setters take the item index first and the new value as param0, matching the argument
		/// order of the control's put accessor; the value is forwarded unchanged.
		/// </summary>
		public virtual void set_SaveOne(int index, short param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_SaveOne", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_SaveOne(index, param0);
		}
		
		public virtual short get_SaveSub(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_SaveSub", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_SaveSub(index);
		}
		
		public virtual void set_SaveSub(int index, short param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_SaveSub", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_SaveSub(index, param0);
		}
		
		/// <summary>
		/// The int result is forwarded unchanged; the wrapper gives it no meaning of its own.
		/// </summary>
		public virtual int get_SelItemIndex(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_SelItemIndex", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_SelItemIndex(index);
		}
		
		public virtual void set_SelItemIndex(int index, int param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_SelItemIndex", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_SelItemIndex(index, param0);
		}
		
		/// <summary>
		/// SelectEx and Selected are separate per-item boolean properties, each forwarded to its
		/// own accessor; setting one here does not call the other.
		/// </summary>
		public virtual bool get_SelectEx(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_SelectEx", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_SelectEx(index);
		}
		
		public virtual void set_SelectEx(int index, bool param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_SelectEx", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_SelectEx(index, param0);
		}
		
		public virtual bool get_Selected(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_Selected", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_Selected(index);
		}
		
		public virtual void set_Selected(int index, bool param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_Selected", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_Selected(index, param0);
		}
		
		/// <summary>
		/// A string-valued indexed property; the text is passed as-is in both directions, with no
		/// trimming or conversion in the wrapper.
		/// </summary>
		public virtual String get_InsertItem(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_InsertItem", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_InsertItem(index);
		}
		
		public virtual void set_InsertItem(int index, String param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_InsertItem", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_InsertItem(index, param0);
		}
		
		public virtual bool get_IsItemVisible(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_IsItemVisible", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_IsItemVisible(index);
		}
		
		public virtual void set_IsItemVisible(int index, bool param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_IsItemVisible", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_IsItemVisible(index, param0);
		}
		
		/// <summary>
		/// The int returned here is passed back without change; IsValidBM further down also takes
		/// an int handle, but this wrapper does not link the two.
		/// </summary>
		public virtual int get_ItemBM(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_ItemBM", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_ItemBM(index);
		}
		
		public virtual void set_ItemBM(int index, int param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_ItemBM", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_ItemBM(index, param0);
		}
		
		/// <summary>
		/// Colors travel as raw int values; no conversion to or from System.Drawing.Color happens
		/// here, so callers who hold a Color must convert it themselves before calling the setter.
		/// </summary>
		public virtual int get_ItemBackColor(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_ItemBackColor", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_ItemBackColor(index);
		}
		
		public virtual void set_ItemBackColor(int index, int param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_ItemBackColor", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_ItemBackColor(index, param0);
		}
		
		/// <summary>
		/// The mode is typed as TListProLibCtl.EEditTextMode, so only that enum, or a cast int, can
		/// be passed; the value reaches the control unchanged.
		/// </summary>
		public virtual TListProLibCtl.EEditTextMode get_ItemEditText(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_ItemEditText", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_ItemEditText(index);
		}
		
		public virtual void set_ItemEditText(int index, TListProLibCtl.EEditTextMode param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_ItemEditText", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_ItemEditText(index, param0);
		}
		
		/// <summary>
		/// Per-item font settings are split into separate bold, italic, name, size, strike and
		/// underline properties rather than one Font object, and each setter changes only its own
		/// attribute as far as this wrapper is concerned.
		/// </summary>
		public virtual bool get_ItemFontBold(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_ItemFontBold", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_ItemFontBold(index);
		}
		
		public virtual void set_ItemFontBold(int index, bool param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_ItemFontBold", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_ItemFontBold(index, param0);
		}
		
		public virtual bool get_ItemFontItalic(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_ItemFontItalic", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_ItemFontItalic(index);
		}
		
		public virtual void set_ItemFontItalic(int index, bool param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_ItemFontItalic", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_ItemFontItalic(index, param0);
		}
		
		public virtual String get_ItemFontName(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_ItemFontName", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_ItemFontName(index);
		}
		
		public virtual void set_ItemFontName(int index, String param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_ItemFontName", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_ItemFontName(index, param0);
		}
		
		public virtual float get_ItemFontSize(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_ItemFontSize", AxHost.ActiveXInvokeKind.MethodInvoke);
			// The explicit cast narrows whatever numeric type the control returns to the float
			// this wrapper exposes, so a value wider than float may lose precision on the way out.
			return (float)ocx.get_ItemFontSize(index);
		}
		
		public virtual void set_ItemFontSize(int index, float param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_ItemFontSize", AxHost.ActiveXInvokeKind.MethodInvoke);
			// The float is handed to the control without conversion; the getter above casts the
			// value on the way back.
			ocx.set_ItemFontSize(index, param0);
		}
		
		public virtual bool get_ItemFontStrike(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_ItemFontStrike", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_ItemFontStrike(index);
		}
		
		public virtual void set_ItemFontStrike(int index, bool param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_ItemFontStrike", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_ItemFontStrike(index, param0);
		}
		
		public virtual bool get_ItemFontUnder(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_ItemFontUnder", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_ItemFontUnder(index);
		}
		
		public virtual void set_ItemFontUnder(int index, bool param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_ItemFontUnder", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_ItemFontUnder(index, param0);
		}
		
		public virtual int get_ItemForeColor(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_ItemForeColor", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_ItemForeColor(index);
		}
		
		public virtual void set_ItemForeColor(int index, int param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_ItemForeColor", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_ItemForeColor(index, param0);
		}
		
		/// <summary>
		/// IntValue is short-typed while LngValue below is int-typed; a number such as 40000
		/// exceeds the short maximum of 32767, so it can only be stored through set_ItemLngValue.
		/// </summary>
		public virtual short get_ItemIntValue(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_ItemIntValue", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_ItemIntValue(index);
		}
		
		public virtual void set_ItemIntValue(int index, short param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_ItemIntValue", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_ItemIntValue(index, param0);
		}
		
		public virtual int get_ItemLngValue(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_ItemLngValue", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_ItemLngValue(index);
		}
		
		public virtual void set_ItemLngValue(int index, int param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_ItemLngValue", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_ItemLngValue(index, param0);
		}
		
		/// <summary>
		/// The mark is an int per item, forwarded unchanged; MarkPicture further down is a separate
		/// picture-valued property.
		/// </summary>
		public virtual int get_ItemMark(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_ItemMark", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_ItemMark(index);
		}
		
		public virtual void set_ItemMark(int index, int param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_ItemMark", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_ItemMark(index, param0);
		}
		
		/// <summary>
		/// Typed by the TListProLibCtl.ETLMultiline enum; the wrapper forwards it without checking
		/// the value.
		/// </summary>
		public virtual TListProLibCtl.ETLMultiline get_ItemMultiLine(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_ItemMultiLine", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_ItemMultiLine(index);
		}
		
		public virtual void set_ItemMultiLine(int index, TListProLibCtl.ETLMultiline param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_ItemMultiLine", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_ItemMultiLine(index, param0);
		}
		
		/// <summary>
		/// Forwards shift, text and options unchanged and returns the control's short result as-is.
		/// </summary>
		public virtual short FastAddItem(short shift, String text, int options)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("FastAddItem", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.FastAddItem(shift, text, options);
		}
		
		/// <summary>
		/// fontSize is a short here, unlike the float taken by set_ItemFontSize, so a fractional
		/// size such as 10.5 cannot be given through this call and would have to be set afterwards
		/// per item.
		/// </summary>
		public virtual short FastAddItemEx(short shift, String text, int options, String fontName, short fontSize, int backColor, int foreColor)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("FastAddItemEx", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.FastAddItemEx(shift, text, options, fontName, fontSize, backColor, foreColor);
		}
		
		/// <summary>
		/// Add, Insert, CopyItem, CopyItemSub and CopyOne are exposed as indexed int properties
		/// rather than methods, so whatever reading or writing them does happens inside the
		/// control; the wrapper adds no logic.
		/// </summary>
		public virtual int get_Add(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_Add", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_Add(index);
		}
		
		public virtual void set_Add(int index, int param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_Add", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_Add(index, param0);
		}
		
		public virtual short get_Clipboard(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_Clipboard", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_Clipboard(index);
		}
		
		public virtual void set_Clipboard(int index, short param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_Clipboard", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_Clipboard(index, param0);
		}
		
		/// <summary>
		/// Unlike the other indexed members, CoerceIndex is keyed by a short, so only indexes from
		/// -32768 to 32767 can be passed; an int index needs an explicit cast, which wraps values
		/// outside that range.
		/// </summary>
		public virtual int get_CoerceIndex(short index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_CoerceIndex", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_CoerceIndex(index);
		}
		
		public virtual void set_CoerceIndex(short index, int param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_CoerceIndex", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_CoerceIndex(index, param0);
		}
		
		public virtual int get_CopyItem(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_CopyItem", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_CopyItem(index);
		}
		
		public virtual void set_CopyItem(int index, int param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_CopyItem", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_CopyItem(index, param0);
		}
		
		public virtual int get_CopyItemSub(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_CopyItemSub", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_CopyItemSub(index);
		}
		
		public virtual void set_CopyItemSub(int index, int param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_CopyItemSub", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_CopyItemSub(index, param0);
		}
		
		public virtual int get_CopyOne(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_CopyOne", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_CopyOne(index);
		}
		
		public virtual void set_CopyOne(int index, int param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_CopyOne", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_CopyOne(index, param0);
		}
		
		/// <summary>
		/// Expand, ExpandEx and HasSubItems are separate per-item boolean properties, each
		/// forwarded to its own accessor.
		/// </summary>
		public virtual bool get_Expand(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_Expand", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_Expand(index);
		}
		
		public virtual void set_Expand(int index, bool param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_Expand", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_Expand(index, param0);
		}
		
		public virtual bool get_ExpandEx(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_ExpandEx", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_ExpandEx(index);
		}
		
		public virtual void set_ExpandEx(int index, bool param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_ExpandEx", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_ExpandEx(index, param0);
		}
		
		public virtual bool get_HasSubItems(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_HasSubItems", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_HasSubItems(index);
		}
		
		public virtual void set_HasSubItems(int index, bool param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_HasSubItems", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_HasSubItems(index, param0);
		}
		
		/// <summary>
		/// Picture getters ask the control for its picture object and convert it to a
		/// System.Drawing Image for .NET callers.
		/// </summary>
		public virtual Image get_Image(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_Image", AxHost.ActiveXInvokeKind.MethodInvoke);
			// The cast to stdole.StdPicture throws InvalidCastException if the returned object
			// does not implement that interface; a null reference passes through the cast as null.
			stdole.StdPicture _ret_val = (stdole.StdPicture)ocx.get_Image(index);
			// GetPictureFromIPicture does the conversion from the COM picture to an Image; the
			// result is returned without further checks.
			return GetPictureFromIPicture(_ret_val);
		}
		
		/// <summary>
		/// Picture setters run the reverse path: the Image is first converted to a COM picture,
		/// then forwarded.
		/// </summary>
		public virtual void set_Image(int index, Image param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_Image", AxHost.ActiveXInvokeKind.MethodInvoke);
			// The helper's result is cast to stdole.StdPicture because the control's setter is
			// typed that way; an object of another type would fail here with InvalidCastException
			// before the control is called.
			stdole.StdPicture param0_cast = (stdole.StdPicture)GetIPictureFromPicture(param0);
			ocx.set_Image(index, param0_cast);
		}
		
		/// <summary>
		/// Same picture conversion as get_Image, applied to a different per-item picture slot.
		/// </summary>
		public virtual Image get_InvImage(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_InvImage", AxHost.ActiveXInvokeKind.MethodInvoke);
			stdole.StdPicture _ret_val = (stdole.StdPicture)ocx.get_InvImage(index);
			return GetPictureFromIPicture(_ret_val);
		}
		
		public virtual void set_InvImage(int index, Image param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_InvImage", AxHost.ActiveXInvokeKind.MethodInvoke);
			stdole.StdPicture param0_cast = (stdole.StdPicture)GetIPictureFromPicture(param0);
			ocx.set_InvImage(index, param0_cast);
		}
		
		/// <summary>
		/// Same get path: picture object from the control, cast to StdPicture, then converted to
		/// Image.
		/// </summary>
		public virtual Image get_ItemPicValue(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_ItemPicValue", AxHost.ActiveXInvokeKind.MethodInvoke);
			stdole.StdPicture _ret_val = (stdole.StdPicture)ocx.get_ItemPicValue(index);
			return GetPictureFromIPicture(_ret_val);
		}
		
		public virtual void set_ItemPicValue(int index, Image param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_ItemPicValue", AxHost.ActiveXInvokeKind.MethodInvoke);
			stdole.StdPicture param0_cast = (stdole.StdPicture)GetIPictureFromPicture(param0);
			ocx.set_ItemPicValue(index, param0_cast);
		}
		
		/// <summary>
		/// Same picture conversion pair as above, for the per-item mark picture.
		/// </summary>
		public virtual Image get_MarkPicture(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_MarkPicture", AxHost.ActiveXInvokeKind.MethodInvoke);
			stdole.StdPicture _ret_val = (stdole.StdPicture)ocx.get_MarkPicture(index);
			return GetPictureFromIPicture(_ret_val);
		}
		
		public virtual void set_MarkPicture(int index, Image param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_MarkPicture", AxHost.ActiveXInvokeKind.MethodInvoke);
			stdole.StdPicture param0_cast = (stdole.StdPicture)GetIPictureFromPicture(param0);
			ocx.set_MarkPicture(index, param0_cast);
		}
		
		public virtual int get_Indent(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_Indent", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_Indent(index);
		}
		
		public virtual void set_Indent(int index, int param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_Indent", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_Indent(index, param0);
		}
		
		public virtual int get_Insert(int index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("get_Insert", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_Insert(index);
		}
		
		public virtual void set_Insert(int index, int param0)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("set_Insert", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_Insert(index, param0);
		}
		
		/// <summary>
		/// Takes no arguments and only forwards the call; any window shown comes from the control.
		/// </summary>
		public virtual void AboutBox()
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.AboutBox();
		}
		
		/// <summary>
		/// Forwards only to the control's own Refresh; nothing in this wrapper repaints or re-reads
		/// state.
		/// </summary>
		public virtual void Refresh()
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("Refresh", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.Refresh();
		}
		
		public virtual void AddItem(String itemText)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("AddItem", AxHost.ActiveXInvokeKind.MethodInvoke);
			// Callers who omit the index reach this overload. It calls AddItem through reflection
			// on the control's object and passes System.Reflection.Missing.Value in the second
			// slot, which COM interop treats as an omitted optional argument. The two-element
			// array must match the two declared parameters, or Invoke throws a parameter count
			// mismatch.
			object[] _temp0 = new object[2];
			_temp0[0] = itemText;
			_temp0[1] = System.Reflection.Missing.Value;
			// The method is looked up on the runtime type of ocx, whereas FindValue below looks it
			// up on the TListProLibCtl._DTList7 interface type.
			Type _temp1 = ocx.GetType();
			System.Reflection.MethodInfo _temp2_1 = _temp1.GetMethod("AddItem");
			// The return value of Invoke is discarded, and an exception raised by the control
			// comes back wrapped in TargetInvocationException, unlike the direct call in the
			// two-argument overload below.
			_temp2_1.Invoke(ocx, _temp0);
		}
		
		/// <summary>
		/// index is typed object, so the caller's value, boxed if it is a number, reaches the
		/// control's optional parameter without conversion.
		/// </summary>
		public virtual void AddItem(String itemText, object index)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("AddItem", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.AddItem(itemText, index);
		}
		
		/// <summary>
		/// Returns the control's answer for the given int handle; the wrapper does no check of its
		/// own.
		/// </summary>
		public virtual bool IsValidBM(int hTreeBookmark)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("IsValidBM", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.IsValidBM(hTreeBookmark);
		}
		
		/// <summary>
		/// Despite the On prefix these members raise no .NET events; they only forward the
		/// coordinates and state to the control's method of the same name.
		/// </summary>
		public virtual void OnDragOver(float x, float y, short state)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("OnDragOver", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.OnDragOver(x, y, state);
		}
		
		public virtual int OnDragDrop(float x, float y)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("OnDragDrop", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.OnDragDrop(x, y);
		}
		
		/// <summary>
		/// Forwards with no arguments; any preparation for dragging happens inside the control.
		/// </summary>
		public virtual void BeforeDrag()
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("BeforeDrag", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.BeforeDrag();
		}
		
		/// <summary>
		/// Forwards to the control's Clear; this wrapper holds no item data of its own that would
		/// need resetting.
		/// </summary>
		public virtual void Clear()
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("Clear", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.Clear();
		}
		
		/// <summary>
		/// Passes the search text, flags and the from and to indexes unchanged and returns the
		/// control's int result as-is.
		/// </summary>
		public virtual int FindItem(String findWhat, TListProLibCtl.EFindFlags nFlags, int nFromIndex, int nToIndex)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("FindItem", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.FindItem(findWhat, nFlags, nFromIndex, nToIndex);
		}
		
		/// <summary>
		/// This overload omits valueName, so it goes through reflection, the same way the
		/// one-argument AddItem does.
		/// </summary>
		public virtual int FindValue(object findWhat, TListProLibCtl.EFindFlags nFlags, int nFromIndex, int nToIndex)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("FindValue", AxHost.ActiveXInvokeKind.MethodInvoke);
			// The five-slot array must match the five parameters of the interface method, or
			// Invoke throws a parameter count mismatch.
			object[] _temp0 = new object[5];
			_temp0[0] = findWhat;
			_temp0[1] = nFlags;
			_temp0[2] = nFromIndex;
			_temp0[3] = nToIndex;
			// Missing.Value in the last slot tells COM interop that valueName was not supplied, so
			// the control applies its own default for it.
			_temp0[4] = System.Reflection.Missing.Value;
			// GetMethod is called on the interface type; invoking that MethodInfo on ocx works
			// because the object is passed as the target of the interface method.
			Type _temp1 = typeof(TListProLibCtl._DTList7);
			System.Reflection.MethodInfo _temp2_1 = _temp1.GetMethod("FindValue");
			// Invoke returns a boxed object, and the (int) cast unboxes it; a non-int result would
			// throw InvalidCastException, and an error raised by the control arrives wrapped in
			// TargetInvocationException.
			return (int)_temp2_1.Invoke(ocx, _temp0);
		}
		
		/// <summary>
		/// With valueName supplied, the early-bound call is made directly, and exceptions from the
		/// control are not wrapped.
		/// </summary>
		public virtual int FindValue(object findWhat, TListProLibCtl.EFindFlags nFlags, int nFromIndex, int nToIndex, object valueName)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("FindValue", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.FindValue(findWhat, nFlags, nFromIndex, nToIndex, valueName);
		}
		
		/// <summary>
		/// The coordinates are shorts, so int positions must be cast before calling, and values
		/// beyond 32767 wrap; nType selects the lookup mode from TListProLibCtl.EGetItemByXY and is
		/// forwarded unchanged.
		/// </summary>
		public virtual int GetItemByXY(short nX, short nY, TListProLibCtl.EGetItemByXY nType)
		{
			if((object) ocx == null)
				throw new AxHost.InvalidActiveXStateException("GetItemByXY", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.GetItemByXY(nX, nY, nType);
		}
	}
}
