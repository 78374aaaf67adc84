' Stands in for the FlexCell grid control (FlexCell.Grid): a plain stand-in written for this
' program. These are the settings its screens and designer files name.

Public Enum CellTypeEnum
    TextBox
    CheckBox
    Button
End Enum

' Where a cell's text sits. frmOESchedule sets the value 6 by number, for text at the top left.
Public Enum AlignmentEnum
    LeftCenter = 0
    CenterCenter = 1
    CenterLeftWithMargin = 2
    LeftTop = 6
End Enum

Public Enum BorderStyleEnum
    Fixed3D
    FixedSingle
    Flat
    FlatBorder
    Solid
End Enum

Public Enum ScrollBarsEnum
    None = 0
    Horizontal = 1
    Vertical = 2
    Both = 3
End Enum

Public Enum SelectionModeEnum
    Free
    ByRow
End Enum

Public Enum SortEnum
    Ascending
    Descending
End Enum

Public Enum FocusRectEnum
    None = 0
    Solid = 1
End Enum
