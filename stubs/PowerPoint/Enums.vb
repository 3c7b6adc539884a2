' Stand-in for the enumerations of Microsoft.Office.Interop.PowerPoint (the PowerPoint primary interop
' assembly): only the enums 002_PelreZo names, with the numbers of the PowerPoint object model.
Namespace Microsoft.Office.Interop.PowerPoint

    Public Enum PpAlertLevel
        ppAlertsNone = 1
        ppAlertsAll = 2
    End Enum

    Public Enum PpSaveAsFileType
        ppSaveAsDefault = 11
        ppSaveAsOpenXMLPresentation = 24
    End Enum

    Public Enum PpSelectionType
        ppSelectionNone = 0
        ppSelectionSlides = 1
        ppSelectionShapes = 2
    End Enum

    Public Enum PpShapeFormat
        ppShapeFormatPNG = 2
    End Enum

    Public Enum PpExportMode
        ppRelativeToSlide = 1
    End Enum

    Public Enum PpSlideLayout
        ppLayoutBlank = 12
    End Enum

    Public Enum PpUpdateOption
        ppUpdateOptionManual = 1
        ppUpdateOptionAutomatic = 2
    End Enum

    Public Enum PpParagraphAlignment
        ppAlignLeft = 1
    End Enum

    Public Enum PpEntryEffect
        ppEffectNone = 0
    End Enum

    Public Enum PpChangeCase
        ppCaseSentence = 1
    End Enum

End Namespace
