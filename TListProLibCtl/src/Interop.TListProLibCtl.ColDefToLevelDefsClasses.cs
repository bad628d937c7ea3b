/*
 * Declares runtime-callable wrappers for creatable COM classes from a tree-list control's type
 * library: column definitions, grids, combo-box items, data objects and level definitions. Each
 * class is marked ComImport with a class GUID, so `new` creates the native object through COM, and
 * every extern member forwards to the component rather than running managed code.
 * ClassInterfaceType.None stops the runtime from generating a class interface, so callers reach
 * members through the implemented interfaces. Indexed COM properties appear as get_/set_ method
 * pairs because C# cannot declare parameterized properties outside an indexer. Collection classes
 * expose COM enumeration so they work with foreach.
 */
namespace TListProLibCtl
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Wraps a single column definition; Width and CellDef are explicit interface members, so they
    /// are reachable only through a TListColDef reference, not through this class type.
    /// </summary>
    [ComImport, Guid("A3FC1705-924C-11D5-8FE5-0004ACD846EA"), DefaultMember("_CellDef"), TypeLibType((short) 2), ClassInterface(ClassInterfaceType.None)]
    public class TListColDefClass : ITListColDef, TListColDef
    {
        /// <summary>
        /// Moves the column to a new position in its owning collection; the ordering rules and
        /// accepted range belong to the native component.
        /// </summary>
        [DispId(6)]
        public virtual extern void MoveTo(int lNewPos);
        extern int TListColDef.Width { get; set; }
        extern TListCellDef TListColDef.CellDef { get; }
    }

    /// <summary>
    /// Column-definition collection; items are looked up by a VARIANT key, so the component decides
    /// whether a number, a string or another value is accepted.
    /// </summary>
    [ComImport, Guid("A3FC1707-924C-11D5-8FE5-0004ACD846EA"), ClassInterface(ClassInterfaceType.None), TypeLibType((short) 2)]
    public class TListColDefsClass : ITListColDefs, TListColDefs, System.Collections.IEnumerable
    {
        /// <summary>
        /// Shares dispatch id 2 with set_Item, so COM treats the pair as one indexed property;
        /// giving them different ids would split them into unrelated members.
        /// </summary>
        [SpecialName]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListColDef get_Item([MarshalAs(UnmanagedType.Struct)] object ValueName);
        [SpecialName]
        [DispId(2)]
        public virtual extern void set_Item([MarshalAs(UnmanagedType.Struct)] object ValueName, [MarshalAs(UnmanagedType.Interface)] TListColDef p1);
        /// <summary>
        /// Dispatch id -4 is the standard COM new-enum member; the custom marshaler turns the
        /// returned IEnumVARIANT into a managed IEnumerator, which is what lets foreach run over
        /// the collection.
        /// </summary>
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        /// <summary>
        /// Read-only indexer for interface callers, so coll[key] compiles when the collection is
        /// typed as TListColDefs; writes still go through set_Item.
        /// </summary>
        extern TListColDef TListColDefs.this[object ValueName] { get; }
    }

    /// <summary>
    /// Combo-list items of a cell; entries can be added, removed and found either by position or by
    /// cell value.
    /// </summary>
    [Guid("A3FC172D-924C-11D5-8FE5-0004ACD846EA"), ClassInterface(ClassInterfaceType.None), ComImport, TypeLibType((short) 2)]
    public class TListComboItemsClass : ITListComboItems, TListComboItems, System.Collections.IEnumerable
    {
        /// <summary>
        /// The Picture and display value are optional VARIANTs, so a caller can pass only the cell
        /// value; the component handles what is shown when they are omitted.
        /// </summary>
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListComboItem Add([MarshalAs(UnmanagedType.Struct)] object varCellValue, [Optional, MarshalAs(UnmanagedType.Struct)] object Picture, [Optional, MarshalAs(UnmanagedType.Struct)] object varDisplayValue);
        [SpecialName]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListComboItem get_Item(int lIndex);
        [SpecialName]
        [DispId(3)]
        public virtual extern void set_Item(int lIndex, [MarshalAs(UnmanagedType.Interface)] TListComboItem p1);
        [DispId(4)]
        public virtual extern void Clear();
        /// <summary>
        /// Removes by integer position, while Remove below matches on a cell value; both end up
        /// removing entries from the same list.
        /// </summary>
        [DispId(8)]
        public virtual extern void RemoveItem(int lIndex);
        [DispId(9)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)] object varCellValue);
        /// <summary>
        /// Finds an entry by its cell value instead of its position; what is returned when nothing
        /// matches is decided by the component.
        /// </summary>
        [DispId(10)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListComboItem GetItemByCellValue([MarshalAs(UnmanagedType.Struct)] object varCellValue);
        /// <summary>
        /// Same parameters as Add under a separate dispatch id; how it differs from Add is handled
        /// entirely by the component.
        /// </summary>
        [DispId(11)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListComboItem SafeAdd([MarshalAs(UnmanagedType.Struct)] object varCellValue, [Optional, MarshalAs(UnmanagedType.Struct)] object Picture, [Optional, MarshalAs(UnmanagedType.Struct)] object varDisplayValue);
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Wraps a data object whose payload is keyed by a VARIANT format, as used for transferring
    /// data.
    /// </summary>
    [TypeLibType((short) 2), ClassInterface(ClassInterfaceType.None), ComImport, Guid("A3FC170B-924C-11D5-8FE5-0004ACD846EA")]
    public class TListDataObjectClass : ITListDataObject, TListDataObject
    {
        /// <summary>
        /// Returns the payload for a format; GetFormat can be asked first whether that format is
        /// present.
        /// </summary>
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetData([MarshalAs(UnmanagedType.Struct)] object Format);
        [DispId(3)]
        public virtual extern bool GetFormat([MarshalAs(UnmanagedType.Struct)] object Format);
        /// <summary>
        /// Both arguments are optional, so a format or the data may be left out; the component
        /// decides how an omitted value is treated.
        /// </summary>
        [DispId(5)]
        public virtual extern void SetData([Optional, MarshalAs(UnmanagedType.Struct)] object data, [Optional, MarshalAs(UnmanagedType.Struct)] object Format);
        [DispId(6)]
        public virtual extern void Clear();
    }

    /// <summary>
    /// Grid wrapper whose cells, row heights, cell definitions and edit modes are indexed by row
    /// and column through paired get_/set_ methods.
    /// </summary>
    [Guid("A3FC1711-924C-11D5-8FE5-0004ACD846EA"), ClassInterface(ClassInterfaceType.None), ComImport, TypeLibType((short) 2)]
    public class TListGridClass : ITListGrid, TListGrid
    {
        /// <summary>
        /// Column index is a VARIANT while the row is an int, so columns can be addressed by any
        /// key the component accepts; the setter below uses the same id 0x13.
        /// </summary>
        [SpecialName]
        [DispId(0x13)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListGridCell get_Cells(int RowIndex, [MarshalAs(UnmanagedType.Struct)] object ColIndex);
        [SpecialName]
        [DispId(0x13)]
        public virtual extern void set_Cells(int RowIndex, [MarshalAs(UnmanagedType.Struct)] object ColIndex, [MarshalAs(UnmanagedType.Interface)] TListGridCell p2);
        /// <summary>
        /// Reports or sets whether a cell exists at a row and column; unlike get_Cells, both
        /// indexes here are integers.
        /// </summary>
        [SpecialName]
        [DispId(0x16)]
        public virtual extern bool get_HasCell(int RowIndex, int ColIndex);
        [SpecialName]
        [DispId(0x16)]
        public virtual extern void set_HasCell(int RowIndex, int ColIndex, bool p2);
        /// <summary>
        /// Adds one row from a single string; varIndex is optional, and the component picks the
        /// position when it is left out.
        /// </summary>
        [DispId(0x17)]
        public virtual extern void AddRow([MarshalAs(UnmanagedType.BStr)] string strData, [Optional, MarshalAs(UnmanagedType.Struct)] object varIndex);
        [DispId(0x18)]
        public virtual extern void RemoveRow(int Index);
        /// <summary>
        /// Converts an item index into a grid row; RowToItemIndex under id 0x21 converts the other
        /// way.
        /// </summary>
        [DispId(0x1c)]
        public virtual extern int ItemIndexToRow(int ItemIndex);
        /// <summary>
        /// Sort settings are indexed by an optional sort priority, so one property carries a value
        /// per priority level.
        /// </summary>
        [SpecialName]
        [DispId(0x1e)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object get_SortingKey([Optional, MarshalAs(UnmanagedType.Struct)] object SortPriority);
        /// <summary>
        /// Id 30 is the same value as 0x1e on the getter, so both halves still form one COM
        /// property.
        /// </summary>
        [SpecialName]
        [DispId(30)]
        public virtual extern void set_SortingKey([Optional, MarshalAs(UnmanagedType.Struct)] object SortPriority, [MarshalAs(UnmanagedType.Struct)] object p1);
        [SpecialName]
        [DispId(0x1f)]
        public virtual extern ESortMethod get_SortingMethod([Optional, MarshalAs(UnmanagedType.Struct)] object SortPriority);
        [SpecialName]
        [DispId(0x1f)]
        public virtual extern void set_SortingMethod([Optional, MarshalAs(UnmanagedType.Struct)] object SortPriority, ESortMethod p1);
        [SpecialName]
        [DispId(0x20)]
        public virtual extern float get_RowHeight(int lRowIndex);
        [SpecialName]
        [DispId(0x20)]
        public virtual extern void set_RowHeight(int lRowIndex, float p1);
        /// <summary>
        /// Reverse of ItemIndexToRow, mapping a grid row back to its item index.
        /// </summary>
        [DispId(0x21)]
        public virtual extern int RowToItemIndex(int Row);
        [SpecialName]
        [DispId(0x22)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListCellDef get_RowCellDef(int Index);
        [SpecialName]
        [DispId(0x22)]
        public virtual extern void set_RowCellDef(int Index, [MarshalAs(UnmanagedType.Interface)] TListCellDef p1);
        [SpecialName]
        [DispId(0x23)]
        public virtual extern ESortingStyle get_SortingStyle([Optional, MarshalAs(UnmanagedType.Struct)] object SortPriority);
        [SpecialName]
        [DispId(0x23)]
        public virtual extern void set_SortingStyle([Optional, MarshalAs(UnmanagedType.Struct)] object SortPriority, ESortingStyle p1);
        [SpecialName]
        [DispId(0x24)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_FullRowString(int Index);
        [SpecialName]
        [DispId(0x24)]
        public virtual extern void set_FullRowString(int Index, [MarshalAs(UnmanagedType.BStr)] string p1);
        /// <summary>
        /// Edit mode is held per cell, addressed by integer row and column.
        /// </summary>
        [SpecialName]
        [DispId(0x26)]
        public virtual extern EEditTextMode get_CellEdit(int lRow, int lCol);
        [SpecialName]
        [DispId(0x26)]
        public virtual extern void set_CellEdit(int lRow, int lCol, EEditTextMode p2);
        /// <summary>
        /// Activates the cell at the given row and column; ActiveCell and ActiveRow return what is
        /// currently active.
        /// </summary>
        [DispId(40)]
        public virtual extern void Activate(int lRowIndex, int lColIndex);
        [DispId(0x2a)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListGridCell ActiveCell();
        [DispId(0x2b)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListRowDef ActiveRow();
        /// <summary>
        /// Returns an int computed by the component, with EGridColumnAutoSize flags choosing how
        /// the column is measured; AutoSizeRow does the same for a row.
        /// </summary>
        [DispId(50)]
        public virtual extern int AutoSizeColumn([MarshalAs(UnmanagedType.Struct)] object ColIndex, EGridColumnAutoSize lFlags);
        [DispId(0x33)]
        public virtual extern int AutoSizeRow(int RowIndex);
        /// <summary>
        /// Explicit interface members: these are reached only through a TListGrid reference,
        /// including the read-only indexer that backs grid[row, col].
        /// </summary>
        extern TListGridCell TListGrid.this[int RowIndex, object ColIndex] { get; }
        extern int TListGrid.Rows { get; }
        extern int TListGrid.Cols { get; set; }
        extern int TListGrid.ShowRowTitles { get; set; }
        extern TListCellDef TListGrid.GridCellDef { get; }
        extern TListColDefs TListGrid.ColDefs { get; }
        extern int TListGrid.ParentItemIndex { get; }
    }

    /// <summary>
    /// Level definition whose sort method and style are stored per optional sort priority, in the
    /// same way as on the grid.
    /// </summary>
    [Guid("A3FC1713-924C-11D5-8FE5-0004ACD846EA"), ClassInterface(ClassInterfaceType.None), TypeLibType((short) 2), ComImport]
    public class TListLevelDefClass : ITListLevelDef, TListLevelDef
    {
        /// <summary>
        /// Get and set share id 8, so they form one indexed property keyed by sort priority.
        /// </summary>
        [SpecialName]
        [DispId(8)]
        public virtual extern ESortMethod get_SortingMethod([Optional, MarshalAs(UnmanagedType.Struct)] object SortPriority);
        [SpecialName]
        [DispId(8)]
        public virtual extern void set_SortingMethod([Optional, MarshalAs(UnmanagedType.Struct)] object SortPriority, ESortMethod p1);
        [SpecialName]
        [DispId(9)]
        public virtual extern ESortingStyle get_SortingStyle([Optional, MarshalAs(UnmanagedType.Struct)] object SortPriority);
        [SpecialName]
        [DispId(9)]
        public virtual extern void set_SortingStyle([Optional, MarshalAs(UnmanagedType.Struct)] object SortPriority, ESortingStyle p1);
    }

    /// <summary>
    /// Level-definition collection keyed by a VARIANT attribute, with indexed access and foreach
    /// support.
    /// </summary>
    [ComImport, Guid("A3FC1715-924C-11D5-8FE5-0004ACD846EA"), TypeLibType((short) 2), ClassInterface(ClassInterfaceType.None)]
    public class TListLevelDefsClass : ITListLevelDefs, TListLevelDefs, System.Collections.IEnumerable
    {
        [SpecialName]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListLevelDef get_Item([MarshalAs(UnmanagedType.Struct)] object Attribute);
        [SpecialName]
        [DispId(2)]
        public virtual extern void set_Item([MarshalAs(UnmanagedType.Struct)] object Attribute, [MarshalAs(UnmanagedType.Interface)] TListLevelDef p1);
        /// <summary>
        /// Uses the same new-enum dispatch id and marshaler as the other collections, so the native
        /// enumerator is wrapped as a managed one.
        /// </summary>
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
}
