/*
 * Declares managed wrappers that let .NET code create and call a set of COM classes. None of the
 * methods has a managed body: each is extern and runtime-implemented, so every call is forwarded
 * to the COM object the runtime creates or wraps. Each class is bound to its COM class by its
 * Guid, and each member is bound to a COM member by its DispId, so changing either one breaks the
 * link to the native component. Getter and setter pairs that share a DispId make up a single COM
 * property. Members with DispId -4 expose the COM enumerator, which is what makes the collections
 * usable in foreach. Nodes, node collections, pages, rows, selections and values return one
 * another as interface references, and callers move between objects by chaining these calls.
 */
namespace TListProLibCtl
{
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// A creatable COM class: new on it asks the runtime to instantiate the COM class identified by
    /// the Guid. ClassInterfaceType.None means only the listed interfaces are exposed. Two property
    /// pairs read and write sorting settings; the other members add nodes or move through the tree.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("A3FC1723-924C-11D5-8FE5-0004ACD846EA")]
    [ComImport]
    public class TListNodeClass : ITListNode, TListNode
    {
        /// <summary>
        /// get_SortingMethod and set_SortingMethod share DispId 17 and form one COM property.
        /// SortPriority travels as a VARIANT and is marked optional, so a C# caller may leave it
        /// out and a missing-value marker is sent in its place.
        /// </summary>
        [SpecialName, DispId(17)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern ESortMethod get_SortingMethod([MarshalAs(UnmanagedType.Struct), Optional] object SortPriority);
        /// <summary>
        /// The new value arrives in the last parameter, p1, after SortPriority, which follows the
        /// COM convention that the assigned value of a parameterized property comes last.
        /// </summary>
        [SpecialName, DispId(17)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_SortingMethod([MarshalAs(UnmanagedType.Struct), Optional] object SortPriority, ESortMethod p1);
        /// <summary>
        /// Same pattern as the sorting method property, under its own DispId 18, for the sorting
        /// style.
        /// </summary>
        [SpecialName, DispId(18)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern ESortingStyle get_SortingStyle([MarshalAs(UnmanagedType.Struct), Optional] object SortPriority);
        [SpecialName, DispId(18)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_SortingStyle([MarshalAs(UnmanagedType.Struct), Optional] object SortPriority, ESortingStyle p1);
        /// <summary>
        /// Creates a node from bstrText and places it relative to this node as Relationship
        /// selects. The new node comes back as an interface. The string is marshalled as a BSTR for
        /// the call.
        /// </summary>
        [DispId(0x13)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListNode Add([MarshalAs(UnmanagedType.BStr)] string bstrText, ENodeRelation Relationship);
        /// <summary>
        /// FirstSibling, LastSibling, Next and Prev each return another node interface, so a
        /// traversal is a chain of these calls. What is returned past either end is decided by the
        /// COM object.
        /// </summary>
        [DispId(0x18)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListNode FirstSibling();
        [DispId(0x19)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern TListNode LastSibling();
        [DispId(0x16)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern TListNode Next();
        [DispId(0x17)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern TListNode Prev();
    }

    /// <summary>
    /// A node collection that is enumerable through IEnumerable and also offers Clear, Add, Remove
    /// and an indexed Item property.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("A3FC1725-924C-11D5-8FE5-0004ACD846EA"), ComImport]
    public class TListNodesClass : ITListNodes, TListNodes, System.Collections.IEnumerable
    {
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Clear();
        /// <summary>
        /// Unlike the node-level Add, this one is not called on a node, so it also takes a
        /// varDestination VARIANT to which Relationship applies.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListNode Add([MarshalAs(UnmanagedType.BStr)] string bstrText, [MarshalAs(UnmanagedType.Struct)] object varDestination, ENodeRelation Relationship);
        /// <summary>
        /// DispId -4 is the standard COM identifier for a collection's enumerator. The custom
        /// marshaler wraps the returned COM enumerator in an IEnumerator, so foreach over this
        /// class works through IEnumerable.
        /// </summary>
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler))]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        /// <summary>
        /// varIndex is a VARIANT, not an int, so the COM object decides which kinds of index value
        /// it accepts and what happens on an unknown one.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)] object varIndex);
        /// <summary>
        /// get_Item and set_Item share DispId 2 and form one indexed COM property over the same
        /// VARIANT index that Remove uses.
        /// </summary>
        [SpecialName, DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListNode get_Item([MarshalAs(UnmanagedType.Struct)] object varIndex);
        /// <summary>
        /// The node to store is passed last as p1, after the index, in the same order as the
        /// sorting setters.
        /// </summary>
        [SpecialName, DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_Item([MarshalAs(UnmanagedType.Struct)] object varIndex, [MarshalAs(UnmanagedType.Interface)] TListNode p1);
    }

    /// <summary>
    /// A page collection with the same enumerator pattern as the node collection, but its items are
    /// addressed by an int Index instead of a VARIANT.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("A3FC1720-924C-11D5-8FE5-0004ACD846EA"), ComImport]
    public class TListPagesClass : ITListPages, TListPages, System.Collections.IEnumerable
    {
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler))]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        /// <summary>
        /// get_Item and set_Item form one indexed property under DispId 2. The base and valid range
        /// of Index are set by the COM object.
        /// </summary>
        [SpecialName, DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListPage get_Item(int Index);
        [DispId(2)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_Item(int Index, [MarshalAs(UnmanagedType.Interface)] TListPage p1);
    }

    /// <summary>
    /// DefaultMember names _Pages as the member that late-bound callers reach when they use the
    /// object as a value. The members declared here query, prepare, start and stop printing.
    /// </summary>
    [DefaultMember("_Pages"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("A3FC171C-924C-11D5-8FE5-0004ACD846EA"), ComImport]
    public class TListReportClass : ITListReport, TListReport
    {
        [DispId(0x13)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool IsPrinting();
        [DispId(0x15)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int PrepareForPrinting();
        /// <summary>
        /// StartPage and EndPage are passed as VARIANTs, not ints, so the page range is read and
        /// checked on the COM side.
        /// </summary>
        [DispId(0x14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Start([MarshalAs(UnmanagedType.Struct)] object StartPage, [MarshalAs(UnmanagedType.Struct)] object EndPage);
        [DispId(0x12)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void PrintingStop();
    }

    /// <summary>
    /// A row-definition collection that uses the same DispId -4 enumerator pattern; its items are
    /// addressed by the int lRow.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("A3FC1741-924C-11D5-8FE5-0004ACD846EA"), ComImport]
    public class TListRowDefsClass : ITListRowDefs, TListRowDefs, System.Collections.IEnumerable
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler))]
        [DispId(-4)]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        /// <summary>
        /// get_Item and set_Item pair under DispId 2 as one indexed property, and the setter takes
        /// the row definition last as p1.
        /// </summary>
        [SpecialName, DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListRowDef get_Item(int lRow);
        [SpecialName, DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_Item(int lRow, [MarshalAs(UnmanagedType.Interface)] TListRowDef p1);
    }

    /// <summary>
    /// A selection of grid cells. DefaultMember points at the hidden _Item, whose DispId 0 is the
    /// COM default-value identifier, so late-bound indexing of the object resolves to it.
    /// </summary>
    [DefaultMember("_Item"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("A3FC173B-924C-11D5-8FE5-0004ACD846EA"), ComImport]
    public class TListSelectedGridCellsClass : ITListSelectedGridCells, TListSelectedGridCells
    {
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListGrid Grid();
        /// <summary>
        /// Hidden from type-library browsers by FHidden; it has the same signature as Item under
        /// DispId 2 and serves as the default member.
        /// </summary>
        [DispId(0), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListGridCell _Item(int lIndex);
        /// <summary>
        /// A cell is added by row number plus a column identifier passed as a VARIANT. Remove and
        /// the lookups take lIndex, a separate int from lRow.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Add(int lRow, [MarshalAs(UnmanagedType.Struct)] object varColID);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(5)]
        public virtual extern void Clear();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(4)]
        public virtual extern void Remove(int lIndex);
        /// <summary>
        /// Named lookup under DispId 2, taking the same lIndex argument and returning the same cell
        /// type as _Item.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListGridCell Item(int lIndex);
    }

    /// <summary>
    /// A column selection built on the same pattern as the cell selection, with a hidden _Item at
    /// DispId 0 as the default member. It returns column definitions.
    /// </summary>
    [DefaultMember("_Item"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("A3FC173D-924C-11D5-8FE5-0004ACD846EA"), ComImport]
    public class TListSelectedGridColumnsClass : ITListSelectedGridColumns, TListSelectedGridColumns
    {
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListGrid Grid();
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListColDef _Item(int lIndex);
        /// <summary>
        /// Add takes only a VARIANT column identifier, because a column selection needs no row.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Add([MarshalAs(UnmanagedType.Struct)] object varID);
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Clear();
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove(int lIndex);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListColDef Item(int lIndex);
    }

    /// <summary>
    /// A row selection on the same pattern. Add takes just the row number, and items come back as
    /// row definitions.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("A3FC173F-924C-11D5-8FE5-0004ACD846EA"), ClassInterface(ClassInterfaceType.None), DefaultMember("_Item"), ComImport]
    public class TListSelectedGridRowsClass : ITListSelectedGridRows, TListSelectedGridRows
    {
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove(int lIndex);
        /// <summary>
        /// The default member at DispId 0, matching Item at DispId 2 in signature and return type.
        /// </summary>
        [DispId(0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListRowDef _Item(int lIndex);
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Add(int lRow);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListRowDef Item(int lIndex);
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListGrid Grid();
        [DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Clear();
    }

    /// <summary>
    /// A value collection that is enumerable like the other collections, but its items are looked
    /// up by a VARIANT ValueName instead of an int.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("A3FC1719-924C-11D5-8FE5-0004ACD846EA"), ComImport]
    public class TListValuesClass : ITListValues, TListValues, System.Collections.IEnumerable
    {
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler))]
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        /// <summary>
        /// get_Item and set_Item share DispId 2, so reading and assigning through ValueName go to
        /// one COM property.
        /// </summary>
        [SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern TListValue get_Item([MarshalAs(UnmanagedType.Struct)] object ValueName);
        /// <summary>
        /// The value to store is passed last as p1, after ValueName, following the same order as
        /// every other setter here.
        /// </summary>
        [SpecialName, DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_Item([MarshalAs(UnmanagedType.Struct)] object ValueName, [MarshalAs(UnmanagedType.Interface)] TListValue p1);
    }
}
