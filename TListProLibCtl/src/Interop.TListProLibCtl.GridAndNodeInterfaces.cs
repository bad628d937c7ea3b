/*
 * Declares managed views of dispatch-only COM interfaces from the TListProLibCtl type library: a
 * combo item collection, a data object keyed by format, a grid with cell, row and sorting members,
 * level definitions with their collection, and a tree node with sibling navigation. No interface
 * has a managed body; each is ComImport with InterfaceIsIDispatch, so the runtime sends every call
 * through IDispatch by the member's DispId rather than by declaration order. Indexed properties
 * appear as get_/set_ pairs marked SpecialName that share one DispId. Arguments cross as VARIANTs
 * (object marshalled as Struct), BSTRs or interface pointers.
 */
namespace TListProLibCtl
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Casting a COM wrapper to this interface queries the object for this Guid, so it must match
    /// the type library's interface id exactly; the same holds for every Guid below.
    /// </summary>
    [Guid("A3FC172C-924C-11D5-8FE5-0004ACD846EA")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface ITListComboItems : System.Collections.IEnumerable
    {
        
        /// <summary>
        /// Takes the cell value as a VARIANT, with Picture and varDisplayValue optional, and
        /// returns the new entry as an interface pointer. Callers that omit an optional object
        /// argument pass a missing VARIANT rather than null.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TListComboItem Add([MarshalAs(UnmanagedType.Struct)] object varCellValue, [MarshalAs(UnmanagedType.Struct)] [Optional] object Picture, [MarshalAs(UnmanagedType.Struct)] [Optional] object varDisplayValue);

        /// <summary>
        /// This getter and set_Item share DispId 3, so together they form one indexed Item property
        /// keyed by an integer position.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TListComboItem get_Item(int lIndex);

        /// <summary>
        /// Following the property-put shape, the index comes first and the value being assigned is
        /// the last parameter, p1.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(3)]
        void set_Item(int lIndex, [MarshalAs(UnmanagedType.Interface)] TListComboItem p1);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(4)]
        void Clear();

        /// <summary>
        /// Removes by integer position, whereas Remove below removes by matching the VARIANT cell
        /// value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(8)]
        void RemoveItem(int lIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(9)]
        void Remove([MarshalAs(UnmanagedType.Struct)] object varCellValue);

        /// <summary>
        /// Looks an entry up by the same VARIANT cell value that Add and Remove take.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(10)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TListComboItem GetItemByCellValue([MarshalAs(UnmanagedType.Struct)] object varCellValue);

        /// <summary>
        /// Has the same parameters and marshalling as Add but is dispatched through DispId 11, so
        /// the two are separate members on the COM side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(11)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TListComboItem SafeAdd([MarshalAs(UnmanagedType.Struct)] object varCellValue, [MarshalAs(UnmanagedType.Struct)] [Optional] object Picture, [MarshalAs(UnmanagedType.Struct)] [Optional] object varDisplayValue);

        /// <summary>
        /// DispId -4 is the standard DISPID_NEWENUM. The custom marshaler wraps the IEnumVARIANT
        /// the object returns as an IEnumerator, and the new modifier hides
        /// IEnumerable.GetEnumerator so foreach reaches the COM enumerator.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// Every argument here is a VARIANT, so a format may be passed in whatever representation the
    /// COM object accepts.
    /// </summary>
    [Guid("A3FC170A-924C-11D5-8FE5-0004ACD846EA")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface ITListDataObject
    {
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetData([MarshalAs(UnmanagedType.Struct)] object Format);

        /// <summary>
        /// The bool return is marshalled from the dispatch result, which for COM interface members
        /// defaults to VARIANT_BOOL.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(3)]
        bool GetFormat([MarshalAs(UnmanagedType.Struct)] object Format);

        /// <summary>
        /// Both arguments are optional, so SetData can be called with data only, format only, or
        /// neither.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(5)]
        void SetData([MarshalAs(UnmanagedType.Struct)] [Optional] object data, [MarshalAs(UnmanagedType.Struct)] [Optional] object Format);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(6)]
        void Clear();
    }
    
    [Guid("A3FC1710-924C-11D5-8FE5-0004ACD846EA")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface ITListGrid
    {
        /// <summary>
        /// A cell is addressed by an integer row and a VARIANT column, so the column can be passed
        /// as any value the object accepts; get_HasCell below takes both indices as integers.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(19)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TListGridCell get_Cells(int RowIndex, [MarshalAs(UnmanagedType.Struct)] object ColIndex);

        /// <summary>
        /// The assigned cell comes last, after both indices, as p2.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(19)]
        void set_Cells(int RowIndex, [MarshalAs(UnmanagedType.Struct)] object ColIndex, [MarshalAs(UnmanagedType.Interface)] TListGridCell p2);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(22)]
        bool get_HasCell(int RowIndex, int ColIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(22)]
        void set_HasCell(int RowIndex, int ColIndex, bool p2);

        /// <summary>
        /// The row text goes as a BSTR; varIndex is optional and omitted means a missing VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(23)]
        void AddRow([MarshalAs(UnmanagedType.BStr)] string strData, [MarshalAs(UnmanagedType.Struct)] [Optional] object varIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(24)]
        void RemoveRow(int Index);

        /// <summary>
        /// Converts an item index to a row index; RowToItemIndex under DispId 33 takes the opposite
        /// direction between the same two index spaces.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(28)]
        int ItemIndexToRow(int ItemIndex);

        /// <summary>
        /// SortingKey, SortingMethod and SortingStyle are all indexed by an optional SortPriority
        /// VARIANT, so each can be read or set with or without a priority.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(30)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object get_SortingKey([MarshalAs(UnmanagedType.Struct)] [Optional] object SortPriority);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(30)]
        void set_SortingKey([MarshalAs(UnmanagedType.Struct)] [Optional] object SortPriority, [MarshalAs(UnmanagedType.Struct)] object p1);

        /// <summary>
        /// Returns the ESortMethod enum for the given or omitted priority; set_SortingMethod shares
        /// DispId 31.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(31)]
        ESortMethod get_SortingMethod([MarshalAs(UnmanagedType.Struct)] [Optional] object SortPriority);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(31)]
        void set_SortingMethod([MarshalAs(UnmanagedType.Struct)] [Optional] object SortPriority, ESortMethod p1);

        /// <summary>
        /// Row height crosses as a single-precision float indexed by row.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(32)]
        float get_RowHeight(int lRowIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(32)]
        void set_RowHeight(int lRowIndex, float p1);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(33)]
        int RowToItemIndex(int Row);

        /// <summary>
        /// Reads the per-row cell definition as an interface pointer; set_RowCellDef assigns one
        /// under the same DispId 34.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(34)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TListCellDef get_RowCellDef(int Index);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(34)]
        void set_RowCellDef(int Index, [MarshalAs(UnmanagedType.Interface)] TListCellDef p1);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(35)]
        ESortingStyle get_SortingStyle([MarshalAs(UnmanagedType.Struct)] [Optional] object SortPriority);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(35)]
        void set_SortingStyle([MarshalAs(UnmanagedType.Struct)] [Optional] object SortPriority, ESortingStyle p1);

        /// <summary>
        /// Reads a whole row as one BSTR; the setter under DispId 36 writes it back from a string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(36)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_FullRowString(int Index);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(36)]
        void set_FullRowString(int Index, [MarshalAs(UnmanagedType.BStr)] string p1);

        /// <summary>
        /// CellEdit is indexed by two integer coordinates and carries an EEditTextMode value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(38)]
        EEditTextMode get_CellEdit(int lRow, int lCol);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(38)]
        void set_CellEdit(int lRow, int lCol, EEditTextMode p2);

        /// <summary>
        /// Takes integer row and column, while ActiveCell and ActiveRow return the corresponding
        /// interface pointers.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(40)]
        void Activate(int lRowIndex, int lColIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(42)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TListGridCell ActiveCell();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(43)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TListRowDef ActiveRow();

        /// <summary>
        /// Addresses the column as a VARIANT, as get_Cells does, with EGridColumnAutoSize flags,
        /// and returns an int.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(50)]
        int AutoSizeColumn([MarshalAs(UnmanagedType.Struct)] object ColIndex, EGridColumnAutoSize lFlags);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(51)]
        int AutoSizeRow(int RowIndex);
    }
    
    /// <summary>
    /// Carries the same sorting pair shape as the grid, but DispIds are per interface, so these use
    /// 8 and 9 rather than the grid's 31 and 35; copying ids between interfaces would route calls
    /// to the wrong member.
    /// </summary>
    [Guid("A3FC1712-924C-11D5-8FE5-0004ACD846EA")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface ITListLevelDef
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(8)]
        ESortMethod get_SortingMethod([MarshalAs(UnmanagedType.Struct)] [Optional] object SortPriority);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(8)]
        void set_SortingMethod([MarshalAs(UnmanagedType.Struct)] [Optional] object SortPriority, ESortMethod p1);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(9)]
        ESortingStyle get_SortingStyle([MarshalAs(UnmanagedType.Struct)] [Optional] object SortPriority);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(9)]
        void set_SortingStyle([MarshalAs(UnmanagedType.Struct)] [Optional] object SortPriority, ESortingStyle p1);
    }
    
    [Guid("A3FC1714-924C-11D5-8FE5-0004ACD846EA")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface ITListLevelDefs : System.Collections.IEnumerable
    {
        /// <summary>
        /// Items are keyed by a VARIANT Attribute instead of an integer position, unlike the combo
        /// item collection.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TListLevelDef get_Item([MarshalAs(UnmanagedType.Struct)] object Attribute);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(2)]
        void set_Item([MarshalAs(UnmanagedType.Struct)] object Attribute, [MarshalAs(UnmanagedType.Interface)] TListLevelDef p1);

        /// <summary>
        /// Same DISPID_NEWENUM enumerator and custom marshaler as the combo item collection, so
        /// foreach works here as well.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary>
    /// The sorting members reuse the optional SortPriority pattern, here under DispIds 17 and 18.
    /// </summary>
    [Guid("A3FC1722-924C-11D5-8FE5-0004ACD846EA")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface ITListNode
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(17)]
        ESortMethod get_SortingMethod([MarshalAs(UnmanagedType.Struct)] [Optional] object SortPriority);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(17)]
        void set_SortingMethod([MarshalAs(UnmanagedType.Struct)] [Optional] object SortPriority, ESortMethod p1);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(18)]
        ESortingStyle get_SortingStyle([MarshalAs(UnmanagedType.Struct)] [Optional] object SortPriority);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(18)]
        void set_SortingStyle([MarshalAs(UnmanagedType.Struct)] [Optional] object SortPriority, ESortingStyle p1);

        /// <summary>
        /// Creates a node from BSTR text placed by an ENodeRelation relative to this node, and
        /// returns the new node.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(19)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TListNode Add([MarshalAs(UnmanagedType.BStr)] string bstrText, ENodeRelation Relationship);

        /// <summary>
        /// Next, Prev, FirstSibling and LastSibling each return another node interface, which lets
        /// callers walk a node's siblings without a collection.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(22)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TListNode Next();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(23)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TListNode Prev();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(24)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TListNode FirstSibling();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(25)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TListNode LastSibling();
    }
}
