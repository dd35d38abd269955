' Stand-in for the ActiveX HP-GL viewer control: the enums of its type library (SCVIEWERLib).
Namespace SCVIEWERLib

    Public Enum enumZoomType
        enumZoomNorm = 1
        enumZoomWindow = 2
        enumZoomIn = 3
        enumZoomOut = 4
        enumZoomWidth = 5
        enumZoomHeight = 6
        enumZoomCenter = 7
        enumZoom100 = 8
        enumZoomPan = 9
    End Enum

    Public Enum SCPDFWriterFormat
        SCPDFWFT_PDFAUTO = 0
        SCPDFWFT_PDFA1B = 1
        SCPDFWFT_PDFA2B = 2
    End Enum

    Public Enum SCFileError
        SCFERR_NOERROR = -1
        SCFERR_CANNOTOPEN = 1
        SCFERR_UNKNOWNFORMAT = 2
    End Enum

    Public Enum SCPenState
        SCPS_NORMAL = 1
    End Enum

    Public Enum VARIANT_BOOL
        BOOL_FALSE = 0
        BOOL_TRUE = -1
    End Enum

End Namespace
