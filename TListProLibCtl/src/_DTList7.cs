/*
 * Declares a hidden COM dispatch interface that managed code uses to drive the items of a
 * list/tree control. The CLR sends every call through the control's IDispatch::Invoke using the
 * DispId attribute, not the slot order. Most members come in get_/set_ pairs that share one DispId
 * and take an item index. In each pair the setter adds a final argument named range that carries
 * the value to store. Strings cross as BSTRs, object arguments as VARIANTs, bools as VARIANT_BOOL,
 * and pictures as stdole StdPicture interface pointers.
 */
namespace TListProLibCtl
{
    using System;
    using System.Runtime.InteropServices;
    using stdole;

    // 'TListProLibCtl._DTList7'
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("A3FC1701-924C-11D5-8FE5-0004ACD846EA")]
    public interface _DTList7
    {
        /// <summary>
        /// -552 is the standard OLE DISPID_ABOUTBOX id, so this call reaches the control's stock
        /// about-box member rather than one of its own numbered ids.
        /// </summary>
        [DispId(-552)]
        void AboutBox();
        /// <summary>
        /// -550 is the standard DISPID_REFRESH id for the stock Refresh method. Unlike RefreshItems
        /// at 0xbd, it takes no range arguments.
        /// </summary>
        [DispId(-550)]
        void Refresh();
        /// <summary>
        /// ItemText goes across as a BSTR, and Index is an optional VARIANT that callers may leave
        /// out. The control's own ids start here at 0x48. Because dispatch binds by id, the gaps
        /// and out-of-order ids further down do not matter.
        /// </summary>
        [DispId(0x48)]
        void AddItem([MarshalAs(UnmanagedType.BStr)] string ItemText, [Optional, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// The argument is a bookmark value rather than a list index. IndexByBM at 0x52 takes the
        /// same kind of int.
        /// </summary>
        [DispId(0x49)]
        bool IsValidBM(int hTreeBookmark);
        /// <summary>
        /// Coordinates here, in OnDragDrop and in HitTest are floats, but GetItemByXY takes shorts.
        /// A drag point reused there must be narrowed to the 16-bit range.
        /// </summary>
        [DispId(0x4a)]
        void OnDragOver(float X, float Y, short State);
        [DispId(0x4b)]
        int OnDragDrop(float X, float Y);
        [DispId(0x4c)]
        void BeforeDrag();
        [DispId(0x4d)]
        void Clear();
        /// <summary>
        /// The search is bounded by the two int indices. nFlags is an EFindFlags enum and crosses
        /// as its integer value.
        /// </summary>
        [DispId(0x4e)]
        int FindItem([MarshalAs(UnmanagedType.BStr)] string FindWhat, EFindFlags nFlags, int nFromIndex, int nToIndex);
        /// <summary>
        /// FindWhat is a VARIANT, so a value of any type can be sought. ValueName is optional, and
        /// omitting it drops only that last argument.
        /// </summary>
        [DispId(0x4f)]
        int FindValue([MarshalAs(UnmanagedType.Struct)] object FindWhat, EFindFlags nFlags, int nFromIndex, int nToIndex, [Optional, MarshalAs(UnmanagedType.Struct)] object ValueName);
        /// <summary>
        /// X and Y are 16-bit here, so values outside -32768..32767 cannot be passed without
        /// truncation.
        /// </summary>
        [DispId(80)]
        int GetItemByXY(short nX, short nY, EGetItemByXY nType);
        /// <summary>
        /// pRect is passed by reference, so the control receives the address of one int and can
        /// write through it. Callers must supply a variable, and the int return value is separate
        /// from what is written there.
        /// </summary>
        [DispId(0x51)]
        int GetItemRect(int Index, EItemRectStyle nOpts, ref int pRect);
        [DispId(0x52)]
        int IndexByBM(int hTreeBookmark);
        [DispId(0x53)]
        void RemoveItem(int Index);
        /// <summary>
        /// Both method selectors are shorts, while the index being translated is a full int.
        /// </summary>
        [DispId(0x54)]
        int TranslateIndex(short nFromIndexMethod, short nToIndexMethod, int nFromIndex);
        [DispId(0x55)]
        int DropTarget();
        /// <summary>
        /// Shift is a short and Options an int. The short return value is separate from the text
        /// that is added.
        /// </summary>
        [DispId(0x56)]
        short FastAddItem(short Shift, [MarshalAs(UnmanagedType.BStr)] string Text, int Options);
        /// <summary>
        /// Takes the same first three arguments as FastAddItem, followed by font name, font size
        /// and two colours. The colours cross as plain ints, not as a Color type.
        /// </summary>
        [DispId(0x57)]
        short FastAddItemEx(short Shift, [MarshalAs(UnmanagedType.BStr)] string Text, int Options, [MarshalAs(UnmanagedType.BStr)] string FontName, short FontSize, int BackColor, int ForeColor);
        /// <summary>
        /// First of the accessor pairs: get_Clipboard and set_Clipboard share id 0x59, take an int
        /// index and carry a short value.
        /// </summary>
        [DispId(0x59)]
        short get_Clipboard(int Index);
        [DispId(0x59)]
        void set_Clipboard(int Index, short range);
        /// <summary>
        /// Unlike most pairs, CoerceIndex is keyed by a short index but carries an int value. Keys
        /// above 32767 cannot be sent.
        /// </summary>
        [DispId(90)]
        int get_CoerceIndex(short Index);
        [DispId(90)]
        void set_CoerceIndex(short Index, int range);
        [DispId(0x5b)]
        int get_CopyItem(int Index);
        [DispId(0x5b)]
        void set_CopyItem(int Index, int range);
        [DispId(0x5c)]
        int get_CopyItemSub(int Index);
        [DispId(0x5c)]
        void set_CopyItemSub(int Index, int range);
        [DispId(0x5d)]
        int get_CopyOne(int Index);
        [DispId(0x5d)]
        void set_CopyOne(int Index, int range);
        [DispId(0x5e)]
        bool get_Expand(int Index);
        [DispId(0x5e)]
        void set_Expand(int Index, bool range);
        [DispId(0x5f)]
        bool get_ExpandEx(int Index);
        [DispId(0x5f)]
        void set_ExpandEx(int Index, bool range);
        [DispId(0x60)]
        bool get_HasSubItems(int Index);
        [DispId(0x60)]
        void set_HasSubItems(int Index, bool range);
        /// <summary>
        /// Picture accessors pass a stdole StdPicture interface pointer in both directions. Callers
        /// must hand over that COM interface, not a managed bitmap.
        /// </summary>
        [DispId(0x61)]
        [return: MarshalAs(UnmanagedType.Interface)]
        StdPicture get_Image(int Index);
        [DispId(0x61)]
        void set_Image(int Index, [MarshalAs(UnmanagedType.Interface)] StdPicture range);
        [DispId(0x62)]
        [return: MarshalAs(UnmanagedType.Interface)]
        StdPicture get_InvImage(int Index);
        [DispId(0x62)]
        void set_InvImage(int Index, [MarshalAs(UnmanagedType.Interface)] StdPicture range);
        [DispId(0x63)]
        [return: MarshalAs(UnmanagedType.Interface)]
        StdPicture get_ItemPicValue(int Index);
        [DispId(0x63)]
        void set_ItemPicValue(int Index, [MarshalAs(UnmanagedType.Interface)] StdPicture range);
        [DispId(100)]
        [return: MarshalAs(UnmanagedType.Interface)]
        StdPicture get_MarkPicture(int Index);
        [DispId(100)]
        void set_MarkPicture(int Index, [MarshalAs(UnmanagedType.Interface)] StdPicture range);
        [DispId(0x65)]
        int get_Indent(int Index);
        [DispId(0x65)]
        void set_Indent(int Index, int range);
        [DispId(0x66)]
        int get_Insert(int Index);
        [DispId(0x66)]
        void set_Insert(int Index, int range);
        /// <summary>
        /// InsertItem carries a BSTR value, while Insert at 0x66 carries an int. They are distinct
        /// dispatch members.
        /// </summary>
        [DispId(0x67)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_InsertItem(int Index);
        [DispId(0x67)]
        void set_InsertItem(int Index, [MarshalAs(UnmanagedType.BStr)] string range);
        [DispId(0x68)]
        bool get_IsItemVisible(int Index);
        [DispId(0x68)]
        void set_IsItemVisible(int Index, bool range);
        [DispId(0x69)]
        int get_ItemBM(int Index);
        [DispId(0x69)]
        void set_ItemBM(int Index, int range);
        [DispId(0x6a)]
        int get_ItemBackColor(int Index);
        [DispId(0x6a)]
        void set_ItemBackColor(int Index, int range);
        /// <summary>
        /// The value is an EEditTextMode enum that crosses as its integer value. The same holds for
        /// ItemMultiLine and ItemSorted below.
        /// </summary>
        [DispId(0x6b)]
        EEditTextMode get_ItemEditText(int Index);
        [DispId(0x6b)]
        void set_ItemEditText(int Index, EEditTextMode range);
        [DispId(0x6c)]
        bool get_ItemFontBold(int Index);
        [DispId(0x6c)]
        void set_ItemFontBold(int Index, bool range);
        [DispId(0x6d)]
        bool get_ItemFontItalic(int Index);
        [DispId(0x6d)]
        void set_ItemFontItalic(int Index, bool range);
        [DispId(110)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_ItemFontName(int Index);
        [DispId(110)]
        void set_ItemFontName(int Index, [MarshalAs(UnmanagedType.BStr)] string range);
        /// <summary>
        /// Font size is a float here, but FastAddItemEx and AddItem2Ex take it as a short.
        /// </summary>
        [DispId(0x6f)]
        float get_ItemFontSize(int Index);
        [DispId(0x6f)]
        void set_ItemFontSize(int Index, float range);
        [DispId(0x70)]
        bool get_ItemFontStrike(int Index);
        [DispId(0x70)]
        void set_ItemFontStrike(int Index, bool range);
        [DispId(0x71)]
        bool get_ItemFontUnder(int Index);
        [DispId(0x71)]
        void set_ItemFontUnder(int Index, bool range);
        [DispId(0x72)]
        int get_ItemForeColor(int Index);
        [DispId(0x72)]
        void set_ItemForeColor(int Index, int range);
        /// <summary>
        /// ItemIntValue, ItemLngValue, ItemSngValue and ItemStrValue are separate ids typed short,
        /// int, float and BSTR. Each setter and getter pair touches only its own id.
        /// </summary>
        [DispId(0x73)]
        short get_ItemIntValue(int Index);
        [DispId(0x73)]
        void set_ItemIntValue(int Index, short range);
        [DispId(0x74)]
        int get_ItemLngValue(int Index);
        [DispId(0x74)]
        void set_ItemLngValue(int Index, int range);
        [DispId(0x75)]
        int get_ItemMark(int Index);
        [DispId(0x75)]
        void set_ItemMark(int Index, int range);
        [DispId(0x76)]
        ETLMultiline get_ItemMultiLine(int Index);
        [DispId(0x76)]
        void set_ItemMultiLine(int Index, ETLMultiline range);
        /// <summary>
        /// ItemParentBM returns an int bookmark-style value, while ItemParent at 0xb1 also returns
        /// an int. They are distinct ids.
        /// </summary>
        [DispId(0x77)]
        int get_ItemParentBM(int Index);
        [DispId(0x77)]
        void set_ItemParentBM(int Index, int range);
        [DispId(120)]
        float get_ItemSngValue(int Index);
        [DispId(120)]
        void set_ItemSngValue(int Index, float range);
        [DispId(0x79)]
        ESortState get_ItemSorted(int Index);
        [DispId(0x79)]
        void set_ItemSorted(int Index, ESortState range);
        [DispId(0x7a)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_ItemStrValue(int Index);
        [DispId(0x7a)]
        void set_ItemStrValue(int Index, [MarshalAs(UnmanagedType.BStr)] string range);
        [DispId(0x7b)]
        short get_ItemType(int Index);
        [DispId(0x7b)]
        void set_ItemType(int Index, short range);
        /// <summary>
        /// get_List returns a VARIANT. The runtime type of the object that comes back depends on
        /// what the control stores.
        /// </summary>
        [DispId(0x7c)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object get_List(int Index);
        [DispId(0x7c)]
        void set_List(int Index, [MarshalAs(UnmanagedType.Struct)] object range);
        [DispId(0x7d)]
        int get_ListCountEx(int Index);
        [DispId(0x7d)]
        void set_ListCountEx(int Index, int range);
        [DispId(0x7e)]
        short get_LoadAndAdd(int Index);
        [DispId(0x7e)]
        void set_LoadAndAdd(int Index, short range);
        [DispId(0x7f)]
        short get_LoadAndInsert(int Index);
        [DispId(0x7f)]
        void set_LoadAndInsert(int Index, short range);
        [DispId(0x80)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_MarkTag(int Index);
        [DispId(0x80)]
        void set_MarkTag(int Index, [MarshalAs(UnmanagedType.BStr)] string range);
        [DispId(0x81)]
        short get_Save(int Index);
        [DispId(0x81)]
        void set_Save(int Index, short range);
        [DispId(130)]
        short get_SaveOne(int Index);
        [DispId(130)]
        void set_SaveOne(int Index, short range);
        [DispId(0x83)]
        short get_SaveSub(int Index);
        [DispId(0x83)]
        void set_SaveSub(int Index, short range);
        [DispId(0x84)]
        int get_SelItemIndex(int Index);
        [DispId(0x84)]
        void set_SelItemIndex(int Index, int range);
        [DispId(0x85)]
        bool get_SelectEx(int Index);
        [DispId(0x85)]
        void set_SelectEx(int Index, bool range);
        [DispId(0x86)]
        bool get_Selected(int Index);
        [DispId(0x86)]
        void set_Selected(int Index, bool range);
        [DispId(0x87)]
        short get_Shift(int Index);
        [DispId(0x87)]
        void set_Shift(int Index, short range);
        [DispId(0x88)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_FullPath(int Index);
        [DispId(0x88)]
        void set_FullPath(int Index, [MarshalAs(UnmanagedType.BStr)] string range);
        /// <summary>
        /// File is keyed by a short FileIndex rather than an item index, and it stores a short
        /// value.
        /// </summary>
        [DispId(0x89)]
        short get_File(short FileIndex);
        [DispId(0x89)]
        void set_File(short FileIndex, short range);
        [DispId(0x8a)]
        short get_ItemPMPicType(int Index);
        [DispId(0x8a)]
        void set_ItemPMPicType(int Index, short range);
        /// <summary>
        /// The buffer members pass the buffer as a plain int. FreeBuffer, IsValidBuffer, SaveBuffer
        /// and CopyBuffer take it by value.
        /// </summary>
        [DispId(140)]
        void FreeBuffer(int TreeBuffer);
        [DispId(0x8d)]
        short IsValidBuffer(int TreeBuffer);
        [DispId(0x8e)]
        short SaveBuffer(int TreeBuffer, short nFile);
        /// <summary>
        /// LoadBuffer takes the buffer by ref, so the control can write a value back into the
        /// caller's variable. Pass a variable, not a constant.
        /// </summary>
        [DispId(0x8f)]
        short LoadBuffer(ref int TreeBuffer, short nFile);
        [DispId(0x90)]
        short CopyBuffer(int TreeBuffer);
        /// <summary>
        /// Like LoadBuffer, PasteBuffer takes the buffer by ref so a value can be written back to
        /// the caller.
        /// </summary>
        [DispId(0x91)]
        short PasteBuffer(ref int TreeBuffer);
        [DispId(0x92)]
        short IsClipboardFormatAvailable();
        [DispId(0x9d)]
        short WebGoBack();
        [DispId(0x9e)]
        short WebGoForward();
        /// <summary>
        /// Only lpszURL is required. The frame name and flags are optional VARIANTs and can be
        /// omitted.
        /// </summary>
        [DispId(0x9f)]
        short WebNavigate([MarshalAs(UnmanagedType.BStr)] string lpszURL, [Optional, MarshalAs(UnmanagedType.Struct)] object varFrameName, [Optional, MarshalAs(UnmanagedType.Struct)] object varFlags);
        /// <summary>
        /// SaveData and LoadData take a file name as a BSTR and return a short.
        /// </summary>
        [DispId(160)]
        short SaveData([MarshalAs(UnmanagedType.BStr)] string lpszFileName);
        [DispId(0xa1)]
        short LoadData([MarshalAs(UnmanagedType.BStr)] string lpszFileName);
        [DispId(0xa4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TListGrid get_ItemGrid(int Index);
        [DispId(0xa4)]
        void set_ItemGrid(int Index, [MarshalAs(UnmanagedType.Interface)] TListGrid range);
        /// <summary>
        /// Returns an IDispatch pointer typed as object, so its members are reached by late
        /// binding. ValueName may be omitted on the getter but is required on the setter.
        /// </summary>
        [DispId(0xa5)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object get_ItemValues(int Index, [Optional, MarshalAs(UnmanagedType.Struct)] object ValueName);
        [DispId(0xa5)]
        void set_ItemValues(int Index, [MarshalAs(UnmanagedType.Struct)] object ValueName, [MarshalAs(UnmanagedType.IDispatch)] object range);
        [DispId(0xb1)]
        int get_ItemParent(int Index);
        [DispId(0xb1)]
        void set_ItemParent(int Index, int range);
        [DispId(0xb2)]
        int get_ItemVirtualCount(int Index);
        [DispId(0xb2)]
        void set_ItemVirtualCount(int Index, int range);
        [DispId(0xb3)]
        bool get_ItemVirtualParent(int Index);
        [DispId(0xb3)]
        void set_ItemVirtualParent(int Index, bool range);
        [DispId(180)]
        bool get_ItemAlwaysHidden(int Index);
        [DispId(180)]
        void set_ItemAlwaysHidden(int Index, bool range);
        /// <summary>
        /// varTarget is a required VARIANT, and the result is another VARIANT whose runtime type
        /// the caller must check.
        /// </summary>
        [DispId(0xb6)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object HitTest(float X, float Y, [MarshalAs(UnmanagedType.Struct)] object varTarget);
        [DispId(0xb7)]
        void UpdateBackground();
        [DispId(0xb8)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_ItemURL(int Index);
        [DispId(0xb8)]
        void set_ItemURL(int Index, [MarshalAs(UnmanagedType.BStr)] string range);
        [DispId(0xba)]
        bool get_ItemHasGrid(int Index);
        [DispId(0xba)]
        void set_ItemHasGrid(int Index, bool range);
        /// <summary>
        /// Id 0xa9 appears after 0xba. Declaration order has no effect on an IDispatch interface
        /// because each call binds by its DispId.
        /// </summary>
        [DispId(0xa9)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TListCellDef get_ItemCell(int Index);
        [DispId(0xa9)]
        void set_ItemCell(int Index, [MarshalAs(UnmanagedType.Interface)] TListCellDef range);
        [DispId(0xbc)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object get_ItemTag(int Index);
        [DispId(0xbc)]
        void set_ItemTag(int Index, [MarshalAs(UnmanagedType.Struct)] object range);
        /// <summary>
        /// Both ends of the range are optional VARIANTs, so callers may pass neither, one or both.
        /// </summary>
        [DispId(0xbd)]
        void RefreshItems([Optional, MarshalAs(UnmanagedType.Struct)] object varFrom, [Optional, MarshalAs(UnmanagedType.Struct)] object varTo);
        [DispId(0xc1)]
        int get_MarkedItemsAlwaysHidden(int Index);
        [DispId(0xc1)]
        void set_MarkedItemsAlwaysHidden(int Index, int range);
        [DispId(0xc3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        StdPicture get_PictureList(short Index);
        [DispId(0xc3)]
        void set_PictureList(short Index, [MarshalAs(UnmanagedType.Interface)] StdPicture range);
        /// <summary>
        /// Unlike ItemValues, ValueName is required on both the getter and the setter.
        /// </summary>
        [DispId(0xc5)]
        bool get_ItemHasValue(int Index, [MarshalAs(UnmanagedType.Struct)] object ValueName);
        [DispId(0xc5)]
        void set_ItemHasValue(int Index, [MarshalAs(UnmanagedType.Struct)] object ValueName, bool range);
        /// <summary>
        /// SortPriority is optional on both accessors even though the setter's value follows it. A
        /// caller that leaves it out still passes range last. ItemSortingStyle and
        /// ItemSortingMethod follow the same pattern.
        /// </summary>
        [DispId(0xc6)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object get_ItemSortingKey(int Index, [Optional, MarshalAs(UnmanagedType.Struct)] object SortPriority);
        [DispId(0xc6)]
        void set_ItemSortingKey(int Index, [Optional, MarshalAs(UnmanagedType.Struct)] object SortPriority, [MarshalAs(UnmanagedType.Struct)] object range);
        [DispId(0xc7)]
        int get_ItemPrevSibling(int Index);
        [DispId(0xc7)]
        void set_ItemPrevSibling(int Index, int range);
        [DispId(200)]
        int get_ItemNextSibling(int Index);
        [DispId(200)]
        void set_ItemNextSibling(int Index, int range);
        [DispId(0xc9)]
        float get_ItemHeight(int Index);
        [DispId(0xc9)]
        void set_ItemHeight(int Index, float range);
        /// <summary>
        /// AddItem2 has the same argument list as FastAddItem but its own id 0xd3. AddItem2Ex
        /// likewise mirrors FastAddItemEx.
        /// </summary>
        [DispId(0xd3)]
        short AddItem2(short Shift, [MarshalAs(UnmanagedType.BStr)] string Text, int Options);
        [DispId(0xd4)]
        short AddItem2Ex(short Shift, [MarshalAs(UnmanagedType.BStr)] string Text, int Options, [MarshalAs(UnmanagedType.BStr)] string FontName, short FontSize, int BackColor, int ForeColor);
        [DispId(0xd9)]
        int get_ItemLastSubItemIndex(int Index);
        [DispId(0xd9)]
        void set_ItemLastSubItemIndex(int Index, int range);
        [DispId(220)]
        ESortingStyle get_ItemSortingStyle(int Index, [Optional, MarshalAs(UnmanagedType.Struct)] object SortPriority);
        [DispId(220)]
        void set_ItemSortingStyle(int Index, [Optional, MarshalAs(UnmanagedType.Struct)] object SortPriority, ESortingStyle range);
        /// <summary>
        /// Takes a file name as a BSTR and returns a StdPicture interface. The result can be passed
        /// to the picture setters above.
        /// </summary>
        [DispId(0xde)]
        [return: MarshalAs(UnmanagedType.Interface)]
        StdPicture LoadPicture([MarshalAs(UnmanagedType.BStr)] string lpszFileName);
        /// <summary>
        /// The output target is a VARIANT, followed by four int margins, an int StartItem/EndItem
        /// range, an enum of options, and header and footer BSTRs. Zoom is the only optional
        /// argument and must come last.
        /// </summary>
        [DispId(0xdf)]
        void PrintOneStep([MarshalAs(UnmanagedType.Struct)] object varOutputDC, int LeftMargin, int TopMargin, int RightMargin, int BottomMargin, int StartItem, int EndItem, EPrintOneStepOptions lOptions, [MarshalAs(UnmanagedType.BStr)] string strHeader, [MarshalAs(UnmanagedType.BStr)] string strFooter, [Optional, MarshalAs(UnmanagedType.Struct)] object Zoom);
        /// <summary>
        /// Returns a TListNode interface pointer for the given int.
        /// </summary>
        [DispId(0xe2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TListNode Node(int lEnumIndex);
        /// <summary>
        /// Relationship is an ENodeRelation enum sent as its integer value. The int return is
        /// separate from the two indices passed in.
        /// </summary>
        [DispId(0xe3)]
        int MoveItem(int lIndex, int lDestination, ENodeRelation Relationship);
        /// <summary>
        /// Unlike AddItem, the Index here is a required int rather than an optional VARIANT.
        /// </summary>
        [DispId(0xe4)]
        void AddAfter([MarshalAs(UnmanagedType.BStr)] string ItemText, int Index);
        [DispId(0xe5)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_FullItemString(int Index);
        [DispId(0xe5)]
        void set_FullItemString(int Index, [MarshalAs(UnmanagedType.BStr)] string range);
        /// <summary>
        /// The property selector is a VARIANT and the data is a VARIANT, with an int index between
        /// them. GetArrayProperty takes the same selector and index and returns a VARIANT.
        /// </summary>
        [DispId(0xe8)]
        void SetArrayProperty([MarshalAs(UnmanagedType.Struct)] object varPropertyNameOrID, int lPropertyIndex, [MarshalAs(UnmanagedType.Struct)] object varPropertyData);
        [DispId(0xe9)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetArrayProperty([MarshalAs(UnmanagedType.Struct)] object varPropertyNameOrID, int lPropertyIndex);
        /// <summary>
        /// Takes the property name as a BSTR and returns a VARIANT. That VARIANT can be passed as
        /// the selector to SetArrayProperty or GetArrayProperty.
        /// </summary>
        [DispId(0xea)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetArrayPropertyID([MarshalAs(UnmanagedType.BStr)] string PropertyName);
        /// <summary>
        /// The checkbox value crosses as a VARIANT in both directions, keyed by an int index.
        /// </summary>
        [DispId(0xeb)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object get_ItemCheckboxValue(int lIndex);
        [DispId(0xeb)]
        void set_ItemCheckboxValue(int lIndex, [MarshalAs(UnmanagedType.Struct)] object range);
        [DispId(0xef)]
        void OLEDrag();
        /// <summary>
        /// Last accessor pair. The value is an ESortMethod enum, and the optional SortPriority sits
        /// before it as in ItemSortingKey.
        /// </summary>
        [DispId(0xf6)]
        ESortMethod get_ItemSortingMethod(int Index, [Optional, MarshalAs(UnmanagedType.Struct)] object SortPriority);
        [DispId(0xf6)]
        void set_ItemSortingMethod(int Index, [Optional, MarshalAs(UnmanagedType.Struct)] object SortPriority, ESortMethod range);
    }
}
