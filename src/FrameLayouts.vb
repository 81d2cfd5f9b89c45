''' <summary>
''' Names two frame layouts stored as integers: Horisontal 0, Vertical 1.
''' </summary>
Public Enum FrameLayouts As Integer
    Horisontal = 0
    Vertical = 1
End Enum
