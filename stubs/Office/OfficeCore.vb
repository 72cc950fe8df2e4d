' Stands in for the Office core library (Microsoft.Office.Core, office.dll): the ribbon control size
' enum and the command-bar types part 002 declares (type only).
Namespace Microsoft.Office.Core

Public Enum RibbonControlSize
    RibbonControlSizeRegular = 0
    RibbonControlSizeLarge = 1
End Enum

Public Interface CommandBar
End Interface

Public Interface CommandBarButton
End Interface

Public Interface CommandBarComboBox
End Interface

Public Interface CommandBarPopup
End Interface

End Namespace
