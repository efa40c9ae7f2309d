' Stand-in for the enums of the iFormControls library: only the values torsaLor's designers use.

''' <summary>Which corners of a panel or caption are rounded.</summary>
<Flags>
Public Enum Corner
    None = 0
    TopLeft = 1
    TopRight = 2
    BottomLeft = 4
    BottomRight = 8
End Enum

''' <summary>Where an iFormPanel draws its image.</summary>
Public Enum ImagePosition
    [Default] = 0
    Stretched = 1
    MiddleCenter = 2
    Top = 3
    Right = 4
End Enum

''' <summary>Where an iFormCaption draws its image.</summary>
Public Enum CaptionImagePosition
    [Default] = 0
    Left = 1
    OpticalTopLeft = 2
End Enum
