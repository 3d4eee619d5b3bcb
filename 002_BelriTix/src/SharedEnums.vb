''' <summary>
''' Defines named choices for sort order, move direction, button state, image source and image
''' sizing, shared as enumerations.
''' </summary>
Public Enum SortingOrder
    Ascending
    Descending
End Enum

Public Enum MoveDirection
    Up
    Down
    Top
    Bottom
End Enum

Public Enum ButtonState_ENUM
    Normal
    Pushed
    Disabled
End Enum

Public Enum ImageSources_ENUM
    IndividualFiles
    AutoGenerateFromNormalImage
End Enum

Public Enum ImageSize_ENUM
    FullSizeImage
    ScaleImageToButton
End Enum
