' Stand-in for FarPoint Spread written for this project: enumerations used by the grids.
Namespace Global.FarPoint.Win.Spread
    Public Enum CellHorizontalAlignment
        General = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum
    Public Enum CellVerticalAlignment
        General = 0
        Top = 1
        Center = 2
        Bottom = 3
    End Enum
    Public Enum OperationMode
        Normal = 0
        [ReadOnly] = 1
        RowMode = 2
        SingleSelect = 3
        MultiSelect = 4
        ExtendedSelect = 5
    End Enum
    <Flags()> Public Enum SelectionBlockOptions
        None = 0
        Cells = 1
        Rows = 2
        Columns = 4
        Sheet = 8
    End Enum
    <Flags()> Public Enum SelectionStyles
        None = 0
        SelectionColors = 1
        SelectionRenderer = 2
        Both = 3
    End Enum
    Public Enum VerticalPosition
        Nearest = 0
        Top = 1
        Center = 2
        Bottom = 3
    End Enum
    Public Enum HorizontalPosition
        Nearest = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum
    Public Enum GridLineType
        None = 0
        Flat = 1
        Raised = 2
        Lowered = 3
        Dotted = 4
    End Enum
    <Flags()> Public Enum GridLines
        None = 0
        Horizontal = 1
        Vertical = 2
        Both = 3
    End Enum
    Public Enum HeaderAutoText
        Blank = 0
        Numbers = 1
        Letters = 2
    End Enum
    Public Enum NoteStyle
        PopupNote = 0
        StickyNote = 1
        PopupStickyNote = 2
    End Enum
    Public Enum ScrollBarPolicy
        AsNeeded = 0
        Always = 1
        Never = 2
    End Enum
    Public Enum SplitBoxPolicy
        AsRequired = 0
        Always = 1
        Never = 2
    End Enum
    Public Enum TabStripPolicy
        AsNeeded = 0
        Always = 1
        Never = 2
    End Enum
    Public Enum ButtonDrawModes
        Always = 0
        CurrentCell = 1
        CurrentRow = 2
        CurrentColumn = 3
    End Enum
    Public Enum BorderCollapse
        Collapse = 0
        Separate = 1
        Enhanced = 2
    End Enum
    Public Enum SpreadActions
        ''' <summary>
        ''' Only None is defined here, and as an enumeration; the library's SpreadActions offers
        ''' many named key actions to map keys to.
        ''' </summary>
        None = 0
    End Enum
    Public Enum InputMapMode
        WhenFocused = 0
        WhenAncestorOfFocused = 1
    End Enum
    Public Enum PrintHeader
        [Default] = 0
        Show = 1
        Hide = 2
    End Enum
    Public Enum PrintOrientation
        Auto = 0
        Portrait = 1
        Landscape = 2
    End Enum
    Public Enum PrintPageOrder
        Auto = 0
        DownThenOver = 1
        OverThenDown = 2
    End Enum
    Public Enum PrintType
        All = 0
        CurrentPage = 1
        PageRange = 2
    End Enum
    Public Enum Centering
        None = 0
        Horizontal = 1
        Vertical = 2
        Both = 3
    End Enum
    <Flags()> Public Enum ClipboardOptions
        ''' <summary>
        ''' Only NoHeaders and AllHeaders exist here; the library also has separate column-header
        ''' and row-header flags, which AllHeaders combines.
        ''' </summary>
        NoHeaders = 0
        AllHeaders = 3
    End Enum
    <Flags()> Public Enum SearchFoundFlags
        None = 0
        CellText = 1
        CellNote = 2
        CellTag = 4
    End Enum
End Namespace

Namespace Global.FarPoint.Win.Spread.Model
    Public Enum SelectionPolicy
        [Single] = 0
        Range = 1
        MultiRange = 2
    End Enum
    Public Enum SelectionUnit
        Cell = 0
        Row = 1
        Column = 2
    End Enum
    Public Enum ReferenceStyle
        A1 = 0
        R1C1 = 1
    End Enum
    Public Enum SortIndicator
        None = 0
        Ascending = 1
        Descending = 2
    End Enum
End Namespace

Namespace Global.FarPoint.Excel
    <Flags()> Public Enum ExcelSaveFlags
        ''' <summary>
        ''' Only NoFlagsSet exists here; the library defines further flags that change what
        ''' SaveExcel writes.
        ''' </summary>
        NoFlagsSet = 0
    End Enum
End Namespace

Namespace Global.FarPoint.CalcEngine
End Namespace
Namespace Global.FarPoint.Win.Spread.ChartSpace
End Namespace
Namespace Global.FarPoint.Win.Spread.Printing
End Namespace
