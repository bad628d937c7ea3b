/*
 * Declares the enumerations used as option values for a tree/list/grid COM control, and two
 * IDispatch interop interfaces for a column definition and a collection of them. Each enum
 * member's number is the value exchanged with the control, so the numbers matter more than the
 * names. Members with no explicit value count up from 0 in declaration order. Enums whose members
 * are powers of two are bit sets meant to be combined with bitwise OR. Enums numbered 0, 1, 2…
 * hold a single choice. The interfaces are called late-bound through IDispatch by DispId.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace TListProLibCtl
{
	/// <summary>
	/// Implicit values run from 0 to 11, so NOT_VISIBLE is 11 here but 0 in EPicAlignment. Do not
	/// cast between the two enums. Inserting or reordering members renumbers every member after the
	/// change.
	/// </summary>
	public enum EBackPicAlignment 
	{
		TLBACKPICTUREALIGNMENT_LEFT_TOP,
		TLBACKPICTUREALIGNMENT_LEFT_MIDDLE,
		TLBACKPICTUREALIGNMENT_LEFT_BOTTOM,
		TLBACKPICTUREALIGNMENT_CENTER_TOP,
		TLBACKPICTUREALIGNMENT_CENTER_MIDDLE,
		TLBACKPICTUREALIGNMENT_CENTER_BOTTOM,
		TLBACKPICTUREALIGNMENT_RIGHT_TOP,
		TLBACKPICTUREALIGNMENT_RIGHT_MIDDLE,
		TLBACKPICTUREALIGNMENT_RIGHT_BOTTOM,
		TLBACKPICTUREALIGNMENT_STRETCH,
		TLBACKPICTUREALIGNMENT_TILE,
		TLBACKPICTUREALIGNMENT_NOT_VISIBLE,
	};

	public enum EDragHighlight
	{
		TLDRAGHI_NONE,
		TLDRAGHI_INVERT,
		TLDRAGHI_RECT,
	};

	/// <summary>
	/// A bit set: BORDER | COLTITLES gives 0x3, and all three flags together give 0x7. NONE (0)
	/// only means no bit is set, so it cannot be tested with a bitwise AND.
	/// </summary>
	public enum EGridBorderStyle
	{
		TL_GRIDBRD_NONE = 0,
		TL_GRIDBRD_BORDER = 0x1,
		TL_GRIDBRD_COLTITLES = 0x2,
		TL_GRIDBRD_ROWTITLES = 0x4,
	};

	public enum EShowColumnTitles
	{
		TLSHOWCOLTITLES_NONE,
		TLSHOWCOLTITLES_FIRSTPAGEONLY,
		TLSHOWCOLTITLES_ALWAYS,
	};

	/// <summary>
	/// The low two bits hold one column-title choice (0, 1 or 2, numbered as in EShowColumnTitles),
	/// and the flags start at 0x4. For example, ALWAYS | FULL_EXPAND | BACKGROUND = 0x2 | 0x4 | 0x8
	/// = 0xE. To read the title choice back, mask with 0x3.
	/// </summary>
	public enum EPrintOneStepOptions
	{
		TL_PRNOS_COLTITLES_NONE = 0,
		TL_PRNOS_COLTITLES_FIRSTPAGEONLY = 0x1,
		TL_PRNOS_COLTITLES_ALWAYS = 0x2,
		TL_PRNOS_FULL_EXPAND = 0x4,
		TL_PRNOS_BACKGROUND = 0x8,
		TL_PRNOS_ABORT_STYLE = 0x10,
		TL_PRNOS_GENERATE_EVENTS = 0x20,
		TL_PRNOS_DO_NOT_INIT = 0x40,
		TL_PRNOS_POST_SCRIPT_DC = 0x80,
	};

	public enum EShowCaption
	{
		TLSHOWCAP_NONE,
		TLSHOWCAP_SIMPLE,
		TLSHOWCAP_3D,
	};

	public enum EInvStyle
	{
		TLINVS_TEXTPIC,
		TLINVS_PIC,
		TLINVS_TEXT,
		TLINVS_ALL,
		TLINVS_TEXTPICEX,
		TLINVS_TEXTBACK,
	};

	public enum EInvBorderStyle
	{
		TLINVBORDERSTYLE_NOT_CHANGE,
		TLINVBORDERSTYLE_CHANGE,
		TLINVBORDERSTYLE_NONE,
		TLINVBORDERSTYLE_SINGLE,
		TLINVBORDERSTYLE_2PIXELBORDER,
		TLINVBORDERSTYLE_3DINSET,
		TLINVBORDERSTYLE_3DOUTSET,
	};

	/// <summary>
	/// Explicit values 0 to 2 hold one choice per call; these are not bits to combine.
	/// </summary>
	public enum ECurrentIndexMethod
	{
		TLSYS_ENUM	= 0,
		TLSYS_VIS	= 1,
		TLSYS_LEVEL	= 2,
	};

	public enum EEnvironment
	{
		TLENVIRONM_VB = 0,
		TLENVIRONM_FOXPRO = 1,
		TLENVIRONM_IE = 2,
	};

	public enum EMultiSelect
	{
		TLMULSEL_NONE,
		TLMULSEL_SIMPLE,
		TLMULSEL_EXT,
		TLMULSEL_EXPLORER_LIKE,
	};

	public enum EExplorer
	{
		TLEXPLORER_NONE,
		TLEXPLORER_BEHAVIOR,
		TLEXPLORER_APPEARANCE,
		TLEXPLORER_BEHAV_APPEAR,
	};

	public enum EDrawFocusStyle
	{
		TL_FOCUS_WHOLE_ITEM,
		TL_FOCUS_AROUND_ITEM_CELL,
	};

	public enum EGradientStyle
	{
		TLGRADIENT_NONE,
		TLGRADIENT_FROM_LEFT_TO_RIGHT,
		TLGRADIENT_FROM_TOP_TO_BOTTOM,
		TLGRADIENT_HORIZONTAL_CENTER,
		TLGRADIENT_VERTICAL_CENTER,
	};

	/// <summary>
	/// Flags with gaps between bits (0x2, 0x4 and 0x10 are unused here), so WRAP | HORZ = 0x41.
	/// </summary>
	public enum ESpinOptions
	{
		TLSPIN_OPT_WRAP = 0x1,
		TLSPIN_OPT_LEFTALIGN = 0x8,
			TLSPIN_OPT_ARROWKEYS = 0x20,
		TLSPIN_OPT_HORZ = 0x40,
		TLSPIN_OPT_NOTHOUSANDS = 0x80,
	};

	/// <summary>
	/// Most of these bits sit at the same positions as in ERequestEditingOptions, from UPPERCASE
	/// 0x8 to NOMENU 0x4000, so the shared options carry the same numbers in both enums.
	/// </summary>
	public enum ETextBoxOptions
	{
		TLTEXTBOX_OPT_AUTOWIDTH = 0x1,
		TLTEXTBOX_OPT_AUTOHEIGHT = 0x2,
		TLTEXTBOX_OPT_UPPERCASE = 0x8,
		TLTEXTBOX_OPT_LOWERCASE = 0x10,
		TLTEXTBOX_OPT_PASSWORD = 0x20,
		TLTEXTBOX_OPT_AUTOVSCROLL = 0x40,
		TLTEXTBOX_OPT_AUTOHSCROLL = 0x80,
		TLTEXTBOX_OPT_STDCOLORS = 0x100,
		TLTEXTBOX_OPT_BORDER = 0x200,
		TLTEXTBOX_OPT_VSCROLLER = 0x400,
		TLTEXTBOX_OPT_HSCROLLER = 0x2000,
		TLTEXTBOX_OPT_NOMENU = 0x4000,
			TLTEXTBOX_OPT_FULLRECT = 0x8000,
	};

	/// <summary>
	/// Tells whether a height value counts pixels (0) or text lines (1).
	/// </summary>
	public enum EHeightScale
	{
		TLTEXTBOX_SCALE_PIXELS = 0,
		TLTEXTBOX_SCALE_LINES = 1,
	};

	/// <summary>
	/// Bit set. The CHANGE_ON_* flags are separate bits, so a click on picture, text and cell can
	/// all be enabled together as 0x7000.
	/// </summary>
	public enum ECheckboxOptions
	{
		TLCHK_OPT_SHOW_CHECKBOX_VALUE = 0x8,
		TLCHK_OPT_CHANGE_ON_PIC_CLICK = 0x1000,
		TLCHK_OPT_CHANGE_ON_TEXT_CLICK = 0x2000,
		TLCHK_OPT_CHANGE_ON_CELL_CLICK = 0x4000,
		TLCHK_OPT_DO_NOT_INVERT_PICS = 0x8000,
	};

	public enum EChkAppearance
	{
		TLCHK_APPEARANCE_FLAT = 0,
		TLCHK_APPEARANCE_3D = 1,
		TLCHK_APPEARANCE_CUSTOM = 2,
	};

	public enum ECheckboxStates
	{
		TLCHK_2STATES	= 0,
		TLCHK_3STATES	= 1,
	};

	/// <summary>
	/// Bit set. SHOWLIST is 0x2 and the edit-area flags use 0x100 to 0x800.
	/// </summary>
	public enum EComboboxOptions
	{
		TLCOMBO_OPT_SHOWLIST = 0x2,
		TLCOMBO_OPT_EDITAREA_AUTOWIDTH = 0x100,
		TLCOMBO_OPT_CASESENSITIVITY = 0x200,
		TLCOMBO_OPT_EDITAREA_FIT_IN_CELL = 0x400,
			TLCOMBO_OPT_EDITAREA_USE_CELL_VALUE = 0x800,
	};

	public enum EComboboxStyle
	{
		TLCOMBO_DROP_DOWN = 0,
		TLCOMBO_SIMPLE = 1,
		TLCOMBO_DROP_DOWN_LIST = 2,
	};

	public enum EDateTimeOptions
	{
		TLDATETIME_OPT_RIGHTALIGN = 0x20,
		TLDATETIME_OPT_CALENDAR = 0x400,
		TLDATETIME_OPT_TODAYCIRCLE = 0x800,
	};

	/// <summary>
	/// USE_CELL_FORMAT is -1, so the enum's underlying int must keep its sign. The values from 0 to
	/// 7 are ordinary choices.
	/// </summary>
	public enum EDateTimeFormat
	{
		TLFORMAT_USE_CELL_FORMAT = -1,
		TLFORMAT_GENERAL_DATE = 0,
		TLFORMAT_LONG_DATE = 1,
		TLFORMAT_MEDIUM_DATE = 2,
		TLFORMAT_SHORT_DATE = 3,
		TLFORMAT_LONG_TIME = 4,
		TLFORMAT_MEDIUM_TIME = 5,
		TLFORMAT_SHORT_TIME = 6,
		TLFORMAT_CUSTOM = 7,
	};

	/// <summary>
	/// The values 0 to 4 line up with EEditInfoStyle (textbox 0, checkbox 1, combobox 2, spin 3,
	/// date/time 4). Value 5 is an extra code that splits a combobox change into edit area and list
	/// index.
	/// </summary>
	public enum EEditChangeType
	{
		TLED_CHANGE_TEXTBOX = 0,
		TLED_CHANGE_CHECKBOX = 1,
		TLED_CHANGE_COMBOBOX_EDITAREA = 2,
		TLED_CHANGE_SPIN = 3,
		TLED_CHANGE_DATETIME = 4,
		TLED_CHANGE_COMBOBOX_LISTINDEX = 5,
	};

	public enum EEditInfoStyle
	{
		TLEDITINFO_TEXTBOX,
		TLEDITINFO_CHECKBOX,
		TLEDITINFO_COMBOBOX,
		TLEDITINFO_SPIN,
		TLEDITINFO_DATE_TIME,
	};

	public enum EEditTextMode
	{
		TLEDITMODE_CANCEL = 0,
		TLEDITMODE_END = 1,
		TLEDITMODE_BEGIN = 2,
		TLEDITMODE_CONTINUE = 3,
	};

	/// <summary>
	/// A single choice. DEFAULT is 0, so a zero value selects it.
	/// </summary>
	public enum EEditable
	{
		TLEDITABLE_DEFAULT = 0,
		TLEDITABLE_NEVER = 1,
		TLEDITABLE_ALWAYS_ONCLICK = 2,
		TLEDITABLE_ALWAYS_ONDBLCLICK = 3,
	};

	public enum EAutoDragOperation
	{
		TLAUTODRAGOPERATION_COPY	= 0,
		TLAUTODRAGOPERATION_MOVE	= 1,
	};

	public enum ESelectable
	{
		TL_SEL_DISABLED = 0,
		TL_SEL_ENABLED = 1,
	};

	public enum EMousePointer
	{
		Default = 0,
		Arrow = 1,
		Cross = 2,
		IBeam = 3,
		Icon = 4,
		SizeOld = 5,
		SizeNESW = 6,
		SizeNS = 7,
		SizeNWSE = 8,
		SizeEW = 9,
		UpArrow = 10,
		Hourglass = 11,
		NoDrop = 12,
		AppStarting = 13,
		Help = 14,
		SizeAll = 15,
		Custom = 16,
	};

	public enum EAppearance
	{
		TLAPPEARANCE_FLAT,
		TLAPPEARANCE_3D,
	};

	public enum EBorderStyle
	{
		TLBORD_NONE = 0,
		TLBORD_FIXEDSINGLE = 1,
		TLBORD_2PIXELBORDER = 2,
		TLBORD_3DINSET = 3,
		TLBORD_3DOUTSET = 4,
	};

	/// <summary>
	/// Alignment uses the low two bits as a value: LEFT 0, CENTER 1, RIGHT 2. Testing (x &amp;
	/// TL_REQED_LEFT) is always 0, so compare (x &amp; 0x3) instead. The other members are single
	/// bits, and READONLY (0x800) lies between VSCROLLER 0x400 and HSCROLLER 0x2000. For example,
	/// CENTER | MULTILINE | BORDER = 0x1 | 0x4 | 0x200 = 0x205.
	/// </summary>
	public enum ERequestEditingOptions
	{
		TL_REQED_LEFT = 0x0,
		TL_REQED_CENTER = 0x1,
		TL_REQED_RIGHT = 0x2,
		TL_REQED_MULTILINE = 0x4,
		TL_REQED_UPPERCASE = 0x8,
		TL_REQED_LOWERCASE = 0x10,
		TL_REQED_PASSWORD = 0x20,
		TL_REQED_AUTOVSCROLL = 0x40,
		TL_REQED_AUTOHSCROLL = 0x80,
		TL_REQED_READONLY = 0x0800,
		TL_REQED_STDCOLORS = 0x100,
		TL_REQED_BORDER = 0x200,
		TL_REQED_VSCROLLER = 0x400,
		TL_REQED_HSCROLLER = 0x2000,
		TL_REQED_NOMENU = 0x4000,
	};

	public enum ETitlesResize
	{
		TLTITLESRESIZE_COL,
		TLTITLESRESIZE_ROW,
	};

	public enum EAllowResizing
	{
		TLRESIZING_NONE = 0,
		TLRESIZING_COLS = 1,
		TLRESIZING_TREEGRID_CAPTION = 2,
		TLRESIZING_COLS_AND_TREEGRID_CAPTION = 3,
	};

	/// <summary>
	/// Three independent bits; selecting on row-title, column-title and corner clicks together
	/// gives 0x7.
	/// </summary>
	public enum ESelectionOptions
	{
		TL_SELOPT_SELECTROWS_ONTITLECLICK = 0x1,
		TL_SELOPT_SELECTCOLS_ONTITLECLICK = 0x2,
		TL_SELOPT_SELECTGRID_ONCORNERCLICK = 0x4,
	};

	/// <summary>
	/// NONE is 0 and each style is its own bit from 0x1 to 0x10, so more than one can be set.
	/// </summary>
	public enum EWheelScrollStyle
	{
		TL_WHEELSCRL_NONE = 0,
		TL_WHEELSCRL_ITEM = 0x1,
		TL_WHEELSCRL_PAGE = 0x2,
		TL_WHEELSCRL_ROOT = 0x4,
		TL_WHEELSCRL_LISTINDEX = 0x8,
			TL_WHEELSCRL_SYSTEM = 0x10,
	};

	/// <summary>
	/// Bit set with NONE = 0. TAB | LEVEL = 0x5.
	/// </summary>
	public enum EKbdActivation
	{
		TL_KBDACTIV_NONE = 0x0,
		TL_KBDACTIV_TAB = 0x1,
		TL_KBDACTIV_LEAVEONTAB = 0x2,
		TL_KBDACTIV_LEVEL = 0x4,
		TL_KBDACTIV_ACTIVEGRIDONLY = 0x8,
	};

	public enum EToolTipsMode
	{
		TLTOOLTIPSMODE_DISABLE = 0,
		TLTOOLTIPSMODE_ENABLE = 1,
		TLTOOLTIPSMODE_STANDARD = 2,
	};

	public enum EToolTipsViewStyle
	{
		TLTOOLTIPSVSTYLE_PREDEFINED = 0,
		TLTOOLTIPSVSTYLE_USERDEFINED = 1,
	};

	public enum EAutoFillColTitles
	{
		TL_FILL_COL_TITLES_NONE = 0,
		TL_FILL_COL_TITLES_NUMBERS = 1,
		TL_FILL_COL_TITLES_CHARACTERS = 2,
	};

	public enum EAutoFillRowTitles
	{
		TL_FILL_ROW_TITLES_NONE = 0,
		TL_FILL_ROW_TITLES_NUMBERS = 1,
		TL_FILL_ROW_TITLES_CHARACTERS = 2,
		TL_FILL_ROW_TITLES_HIERARCHIC = 3,
	};

	/// <summary>
	/// INHERITED is -1 and lies outside the 0/1 range of the real modes, like
	/// TLFORMAT_USE_CELL_FORMAT.
	/// </summary>
	public enum EGridSelectionMode
	{
		TL_SELMODE_INHERITED = -1,
		TL_SELMODE_SINGLE = 0,
		TL_SELMODE_MULTIPLE = 1,
	};

	public enum EGridActivationMode
	{
		TL_ACTIVMODE_ITEM = 0,
		TL_ACTIVMODE_ROW = 1,
		TL_ACTIVMODE_CELL = 2,
		TL_ACTIVMODE_MIXED = 3,
	};

	/// <summary>
	/// Editing targets are bits 0x1 to 0x8, and START_ON_CLICK (0x10) can be OR-ed onto any of
	/// them. For example, GRID_CELLS | START_ON_CLICK = 0x12.
	/// </summary>
	public enum EEditingMode
	{
		EDITMODE_NONE = 0,
		EDITMODE_TREE_ITEMS = 0x1,
		EDITMODE_GRID_CELLS = 0x2,
		EDITMODE_GRID_ROW_CAPTIONS = 0x4,
		EDITMODE_GRID_COL_CAPTIONS = 0x8,
		EDITMODE_START_ON_CLICK = 0x10,
	};

	/// <summary>
	/// DEFAULT is 0 with no bits set. The other flags use the same bits, 0x8 to 0x40, as the
	/// matching members of EGridAutoSizeOptions.
	/// </summary>
	public enum EGridColumnAutoSize
	{
		GRID_AUTOSIZECOL_DEFAULT = 0,
		GRID_AUTOSIZECOL_INCLUDE_INVISIBLE_CELLS = 0x8,
		GRID_AUTOSIZECOL_EXCLUDE_TITLE_CELL = 0x10,
		GRID_AUTOSIZECOL_ONLY_CURRENTLY_VISIBLE_CELLS = 0x20,
			GRID_AUTOSIZECOL_UNLIMITED_WIDTH = 0x40,
	};

	/// <summary>
	/// The same 0x8 to 0x40 bits as EGridColumnAutoSize, plus 0x1 for sizing on a separator
	/// double-click.
	/// </summary>
	public enum EGridAutoSizeOptions
	{
		GRID_AUTOSIZE_COLUMN_ON_SEPARATOR_DOUBLECLICK = 0x1,
		GRID_AUTOSIZE_INCLUDE_INVISIBLE_CELLS = 0x8,
		GRID_AUTOSIZE_EXCLUDE_TITLE_CELL = 0x10,
		GRID_AUTOSIZE_ONLY_CURRENTLY_VISIBLE_CELLS = 0x20,
			GRID_AUTOSIZE_UNLIMITED_WIDTH = 0x40,
	};

	/// <summary>
	/// These are codes, not independent bits. BOTH equals HORIZONTAL | VERTICAL (3), but
	/// INTERNAL_VER (5) has the same number as INTERNAL_HOR | HORIZONTAL. Compare the whole value
	/// rather than testing bits.
	/// </summary>
	public enum EGridLinesStyle
	{
		TLGRIDLINES_NONE = 0x0,
		TLGRIDLINES_HORIZONTAL = 0x1,
		TLGRIDLINES_VERTICAL = 0x2,
		TLGRIDLINES_BOTH = 0x3,
		TLGRIDLINES_INTERNAL_HOR = 0x4,
		TLGRIDLINES_INTERNAL_VER = 0x5,
			TLGRIDLINES_INTERNAL_BOTH = 0x6,
	};

	/// <summary>
	/// BOTH (3) is numerically HORZ | VERT, just as TLSB_BOTH, TLTRIGGEREVENTS_BOTH and
	/// TLRESIZING_COLS_AND_TREEGRID_CAPTION are the OR of their two single members.
	/// </summary>
	public enum EAutoScrDuringDragDrop
	{
		TLAUTOSCR_NONE = 0,
		TLAUTOSCR_HORZ = 1,
		TLAUTOSCR_VERT = 2,
		TLAUTOSCR_BOTH = 3,
	};

	public enum EAutoExpand
	{
		TLAUTOEX_NONE = 0,
		TLAUTOEX_PMDBL = 1,
		TLAUTOEX_PM = 2,
		TLAUTOEX_DBL = 3,
		TLAUTOEX_PMDBLEX = 4,
	};

	public enum EAlignment
	{
		TLALIGNMENT_PICTURE_LEFT_OF_TEXT,
		TLALIGNMENT_PICTURE_RIGHT_OF_TEXT,
		TLALIGNMENT_PICTURE_ABOVE_TEXT,
		TLALIGNMENT_PICTURE_BELOW_TEXT,
	};

	public enum EPictureType
	{
		TLPICTYPE_SOLVED,
		TLPICTYPE_ROOT,
		TLPICTYPE_OPEN,
		TLPICTYPE_CLOSED,
		TLPICTYPE_LEAF,
	};

	public enum EPicInMultiLine
	{
		TLPICINML_ATTOP,
		TLPICINML_INTHEMIDDLE,
		TLPICINML_ATTHEBOTTOM,
	};

	public enum ETextAlignment
	{
		TLTEXTALIGNMENT_NOT_VISIBLE = 0,
		TLTEXTALIGNMENT_LEFT_TOP = 1,
		TLTEXTALIGNMENT_LEFT_CENTER = 2,
		TLTEXTALIGNMENT_LEFT_BOTTOM = 3,
		TLTEXTALIGNMENT_CENTER_TOP = 4,
		TLTEXTALIGNMENT_CENTER_CENTER = 5,
		TLTEXTALIGNMENT_CENTER_BOTTOM = 6,
		TLTEXTALIGNMENT_RIGHT_TOP = 7,
		TLTEXTALIGNMENT_RIGHT_CENTER = 8,
		TLTEXTALIGNMENT_RIGHT_BOTTOM = 9,
	};

	public enum ENodeRelation
	{
		TLNODERELATION_FIRST,
		TLNODERELATION_LAST,
		TLNODERELATION_NEXT,
		TLNODERELATION_PREVIOUS,
		TLNODERELATION_CHILD,
	};

	/// <summary>
	/// NOT_VISIBLE is 0, unlike EBackPicAlignment where it is the last member. STRETCH, COUPLED and
	/// TILE continue the count at 10 to 12.
	/// </summary>
	public enum EPicAlignment
	{
		TLPICTUREALIGNMENT_NOT_VISIBLE = 0,
		TLPICTUREALIGNMENT_LEFT_TOP = 1,
		TLPICTUREALIGNMENT_LEFT_CENTER = 2,
		TLPICTUREALIGNMENT_LEFT_BOTTOM = 3,
		TLPICTUREALIGNMENT_CENTER_TOP = 4,
		TLPICTUREALIGNMENT_CENTER_CENTER = 5,
		TLPICTUREALIGNMENT_CENTER_BOTTOM = 6,
		TLPICTUREALIGNMENT_RIGHT_TOP = 7,
		TLPICTUREALIGNMENT_RIGHT_CENTER = 8,
		TLPICTUREALIGNMENT_RIGHT_BOTTOM = 9,
		TLPICTUREALIGNMENT_STRETCH = 10,
		TLPICTUREALIGNMENT_COUPLED = 11,
		TLPICTUREALIGNMENT_TILE = 12,
	};

	public enum EViewStyle
	{
		TLVIEWS_PICTEXTLINKS,
		TLVIEWS_PICTEXT,
		TLVIEWS_PICLINKS,
		TLVIEWS_PIC,
		TLVIEWS_TEXTLINKS,
		TLVIEWS_TEXT,
	};

	public enum EViewStyleEx
	{
		TLVIEWSEX_NONE	= 0,
		TLVIEWSEX_PLUSMIN = 1,
		TLVIEWSEX_MARKPM = 2,
		TLVIEWSEX_MARK = 3,
	};

	public enum EFont3D
	{
		TL_FONT3D_NONE	= 0,
		TL_FONT3D_INSET = 1,
		TL_FONT3D_RAISED = 2,
	};

	/// <summary>
	/// Bit set passed as a search mask. ITEM | TEXT = 0x5.
	/// </summary>
	public enum EGetItemByXY
	{
		PTFIND_ITEM = 0x1,
		PTFIND_PIC = 0x2,
		PTFIND_TEXT = 0x4,
		PTFIND_ITEM_VIS_ENTIRELY = 0x8,
	};

	/// <summary>
	/// Bit set naming which parts of an item's rectangle to include. Each part is its own bit, from
	/// 0x1 to 0x20.
	/// </summary>
	public enum EItemRectStyle
	{
		TLGR_ITEM = 0x1,
		TLGR_PLUSMINUS = 0x2,
		TLGR_MARK = 0x4,
		TLGR_IMAGE = 0x8,
		TLGR_TEXT = 0x10,
		TLGR_ORIGINAL_SIZE = 0x20,
	};

	/// <summary>
	/// NONE 0, HORZ 1, VERT 2; BOTH 3 is their OR.
	/// </summary>
	public enum EScrollbars
	{
		TLSB_NONE = 0,
		TLSB_HORZ = 1,
		TLSB_VERT = 2,
		TLSB_BOTH = 3,
	};

	public enum EActivatable
	{
		TL_ACTIV_DISABLED = 0,
		TL_ACTIV_ENABLED = 1,
	};

	public enum ESortMethod
	{
		TLSORT_ASCENDING,
		TLSORT_DESCENDING,
	};

	public enum ESortState
	{
		TLSORTSTATE_OFF = 0,
		TLSORTSTATE_ON = 1,
		TLSORTSTATE_RESET = 2,
	};

	public enum ETLMultiline
	{
		TL_MULTILINE_DEFAULT = 0,
		TL_MULTILINE_TRUE = 1,
		TL_MULTILINE_FALSE = 2,
	};

	public enum ETreeLinesStyle
	{
		TLTREEL_SOLID = 0,
		TLTREEL_DASH = 1,
		TLTREEL_DOT = 2,
		TLTREEL_DASHDOT = 3,
		TLTREEL_DASHDOTDOT = 4,
		TLTREEL_3DINSET_2COLOR = 5,
		TLTREEL_3DRAISED_2COLOR = 6,
		TLTREEL_3DINSET_3COLOR = 7,
		TLTREEL_3DRAISED_3COLOR = 8,
		TLTREEL_3D_USER_COLORS = 9,
		TLTREEL_3D_AUTO_COLORS = 10,
	};

	public enum EDragIconStyle
	{
		TLDRAGICONSTYLE_NONE,
		TLDRAGICONSTYLE_STANDARD,
		TLDRAGICONSTYLE_SMART,
	};

	public enum ETriggerEvents
	{
		TLTRIGGEREVENTS_NONE = 0,
		TLTRIGGEREVENTS_COLLAPSE = 1,
		TLTRIGGEREVENTS_EXPAND = 2,
		TLTRIGGEREVENTS_BOTH = 3,
	};

	public enum EAbortWndStyle
	{
		TLABORTWND_NONE = 0,
		TLABORTWND_STANDARD = 1,
		TLABORTWND_USER = 2
	};

	public enum EAutoDragMode
	{
		TLAUTODRAGMODE_NONE = 0,
		TLAUTODRAGMODE_ASCHILD = 1,
		TLAUTODRAGMODE_BEFOREITEM = 2,
		TLAUTODRAGMODE_AFTERITEM = 3
	};

	public enum EOLEDragMode
	{
		TLOLEDRAG_MANUAL,
		TLOLEDRAG_AUTOMATIC,
	};

	/// <summary>
	/// MANUAL is 1 and the three automatic drop positions are bits 0x2, 0x4 and 0x8. AUTO_CHILD |
	/// AUTO_AFTER = 0xA.
	/// </summary>
	public enum EOLEDropMode
	{
		TLOLEDROPMODE_NONE = 0,
		TLOLEDROPMODE_MANUAL = 1,
		TLOLEDROPMODE_AUTO_CHILD = 2,
		TLOLEDROPMODE_AUTO_BEFORE = 4,
		TLOLEDROPMODE_AUTO_AFTER = 8,

	};

	public enum ERTFStyle
	{
		TLRTFSTYLE_NONE = 0,
		TLRTFSTYLE_RTF = 1,
	};

	/// <summary>
	/// Sixteen single bits, 0x1 through 0x8000, so any subset fits in the low 16 bits of the int.
	/// For example, CLICK_BEHAVIOR | NEW_EDITING = 0x201.
	/// </summary>
	public enum EModifications
	{
		TL_MOD_CLICK_BEHAVIOR = 0x1,
		TL_MOD_CELLDEF_ALIGNMENT = 0x2,
		TL_MOD_LISTINDEX_BEHAVIOR = 0x4,
		TL_MOD_EXPAND_EVENTS = 0x8,
		TL_MOD_SORT_LEVELS = 0x10,
		TL_MOD_IMAGE_ALIGNMENT = 0x20,
		TL_MOD_INDEX_MINUS_2 = 0x40,
		TL_MOD_TLIST6 = 0x80,
		TL_MOD_CLICK_SELECTION = 0x100,
		TL_MOD_NEW_EDITING = 0x200,
		TL_MOD_ROW_CELLDEF = 0x400,
		TL_MOD_FORCE_RTF = 0x800,
		TL_MOD_STRICT_TOP_INDEX = 0x1000,
		TL_MOD_ALWAYS_USE_INVSTYLE = 0x2000,
		TL_MOD_GRID_EDITING_ADJUST = 0x4000,
		TL_MOD_INGNORE_SELECTABLE_PROP = 0x8000,
	};

	public enum ESortingKey
	{
		COMBO_SORT_BY_DISPLAY_VALUE	= 0,
		COMBO_SORT_BY_VALUE		= 1
	};

	public enum ESortingMethod
	{
		TLCOMBO_SORT_NONE = 0,
		TLCOMBO_SORT_ASCENDING = 1,
		TLCOMBO_SORT_DESCENDING	= 2,
	};

	/// <summary>
	/// Bit set of sort modifiers. Bit 0x1 and bits 0x20 to 0x100 are four separate ignore options
	/// that can be combined.
	/// </summary>
	public enum ESortingStyle
	{
		TL_SORT_IGNORE_CASE = 0x1,
		TL_SORT_NUMBERS_SORT = 0x2,
		TL_SORT_STRING_SORT = 0x4,
		TL_SORT_GROUP_ATTOP = 0x8,
		TL_SORT_GROUP_ATBOTTOM = 0x10,
		TL_SORT_IGNORE_KANATYPE = 0x20,
		TL_SORT_IGNORE_NONSPACE = 0x40,
			TL_SORT_IGNORE_SYMBOLS = 0x80,
			TL_SORT_IGNORE_WIDTH = 0x100,
		TL_SORT_FLOAT_NUMS_SORT = 0x200,
	};

	/// <summary>
	/// Bits 0x1 to 0x4 set how text is matched, and 0x100 and 0x200 set direction and scope. The
	/// bits between 0x4 and 0x100 are unused here.
	/// </summary>
	public enum EFindFlags
	{
		TL_FI_DONTUSECASE = 0x1,
		TL_FI_RELAXED = 0x2,
		TL_FI_STARTSWITH = 0x4,
		TL_FI_BACKDIR = 0x100,
		TL_FI_SELONLY = 0x200,
	};

	public enum EWebAutoNavigate
	{
		TLAUTONAVIGATE_NONE = 0,
		TLAUTONAVIGATE_STANDARD = 1,
		TLAUTONAVIGATE_ON_CLICK = 2,
	};

	/// <summary>
	/// An IDispatch-only COM interface, so every call goes through IDispatch by DispId. Its
	/// DispIds, not the order or names of its methods, have to match the control's type library.
	/// DefaultMember names _CellDef as the reflection default member, although no member with that
	/// name is declared here.
	/// </summary>
	[ComImport, Guid("A3FC1704-924C-11D5-8FE5-0004ACD846EA")
	, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)
	, DefaultMember("_CellDef")]
	public interface ITListColDef
	{
		/// <summary>
		/// Late-bound call on DispId 6. The runtime supplies the implementation (InternalCall), and
		/// the int is passed as the column's new position.
		/// </summary>
		[DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void	MoveTo		(int lNewPos);
	}

	/// <summary>
	/// An IDispatch collection of column definitions. It derives from IEnumerable so that foreach
	/// can walk it through GetEnumerator.
	/// </summary>
	[ComImport, Guid("A3FC1706-924C-11D5-8FE5-0004ACD846EA")
	, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
	public interface ITListColDefs : System.Collections.IEnumerable
	{
		/// <summary>
		/// The getter half of an indexed Item property; SpecialName plus the shared DispId 2 pairs
		/// it with set_Item. The key is marshaled as a VARIANT, so any boxed value (for example an
		/// int or a string) is passed through to the control.
		/// </summary>
		[DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName]
		[return: MarshalAs(UnmanagedType.Interface)]
		TListColDef	get_Item	([MarshalAs(UnmanagedType.Struct)] object ValueName);
		/// <summary>
		/// The setter half of Item, sharing DispId 2 with get_Item. It takes the same VARIANT key,
		/// followed by the interface pointer to store.
		/// </summary>
		[DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName]
		void			set_Item	([MarshalAs(UnmanagedType.Struct)] object ValueName, [MarshalAs(UnmanagedType.Interface)] TListColDef p1);
		/// <summary>
		/// DispId -4 is the standard COM new-enum id. The custom marshaler wraps the returned
		/// IEnumVARIANT as a .NET IEnumerator, and `new` replaces IEnumerable.GetEnumerator with
		/// this COM-backed version.
		/// </summary>
		[DispId(-4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new System.Collections.IEnumerator	GetEnumerator();
	}
}
