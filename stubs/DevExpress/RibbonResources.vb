' Stand-in for the image resources of DevExpress's print preview and report designer ribbons
' (PrintRibbonControllerResources, XRDesignRibbonControllerResources), which the designer code names both
' in their DevExpress namespaces and in the global namespace: blank placeholder images.

Namespace DevExpress.XtraPrinting.Preview
    ''' <summary>The ribbon's images: each a blank placeholder.</summary>
    Public Class PrintRibbonControllerResources
        ''' <summary>
        ''' Every property of this class returns this one 16 by 16 Bitmap, which starts fully
        ''' transparent. DevExpress instead supplies a separate command icon for each name, 32 by 32
        ''' for the names ending in Large. Because the instance is shared, drawing on or disposing
        ''' the image taken from one property changes what every other property returns.
        ''' </summary>
        Private Shared ReadOnly Blank As Image = New Bitmap(16, 16)
        Public Shared ReadOnly Property RibbonPrintPreview_ClosePreview As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ClosePreviewLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_Customize As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_CustomizeLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_DocumentMap As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_DocumentMapLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_EditPageHF As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_EditPageHFLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportCsv As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportCsvLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportFile As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportGraphic As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportGraphicLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportHtm As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportHtmLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportMht As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportMhtLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportPdf As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportPdfLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportRtf As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportRtfLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportTxt As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportTxtLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportXls As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportXlsLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportXlsx As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ExportXlsxLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_FillBackground As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_FillBackgroundLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_Find As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_FindLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_HandTool As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_Magnifier As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_MultiplePages As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_MultiplePagesLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_PageMargins As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_PageMarginsLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_PageOrientation As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_PageOrientationLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_PageSetupDialog As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_PaperSize As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_PaperSizeLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_Parameters As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ParametersLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_Pointer As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_Print As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_PrintDirect As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_PrintDirectLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_PrintLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_Scale As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ScaleLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_SendCsv As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_SendCsvLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_SendGraphic As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_SendGraphicLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_SendMht As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_SendMhtLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_SendPdf As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_SendPdfLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_SendRtf As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_SendRtfLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_SendTxt As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_SendTxtLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_SendXls As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_SendXlsLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_SendXlsx As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_SendXlsxLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ShowFirstPage As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ShowFirstPageLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ShowLastPage As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ShowLastPageLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ShowNextPage As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ShowNextPageLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ShowPrevPage As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ShowPrevPageLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_Watermark As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_WatermarkLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_Zoom As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ZoomIn As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ZoomInLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ZoomLarge As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ZoomOut As Image = Blank
        Public Shared ReadOnly Property RibbonPrintPreview_ZoomOutLarge As Image = Blank
    End Class
End Namespace

Namespace DevExpress.XtraReports.UserDesigner
    ''' <summary>The ribbon's images: each a blank placeholder.</summary>
    Public Class XRDesignRibbonControllerResources
        ''' <summary>
        ''' As in the print preview class above, one shared, fully transparent 16 by 16 Bitmap
        ''' stands behind every property here, the Large names included, in place of DevExpress's
        ''' separate command icons. Drawing on or disposing it through one property shows through
        ''' all the rest.
        ''' </summary>
        Private Shared ReadOnly Blank As Image = New Bitmap(16, 16)
        Public Shared ReadOnly Property Export As Image = Blank
        Public Shared ReadOnly Property Import As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_AlignBottom As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_AlignHorizontalCenters As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_AlignLeft As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_AlignRight As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_AlignToGrid As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_AlignTop As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_AlignVerticalCenters As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_BringToFront As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_CenterHorizontally As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_CenterVertically As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_Copy As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_CopyLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_Cut As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_CutLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_Edit As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_Font As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_FontBold As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_FontItalic As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_FontUnderline As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_HorizSpaceConcatenate As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_HorizSpaceDecrease As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_HorizSpaceIncrease As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_HorizSpaceMakeEqual As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_HtmlBackward As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_HtmlBackwardLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_HtmlFind As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_HtmlFindLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_HtmlForward As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_HtmlForwardLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_HtmlHome As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_HtmlHomeLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_HtmlRefresh As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_HtmlRefreshLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_JustifyCenter As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_JustifyJustify As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_JustifyLeft As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_JustifyRight As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_NewReport As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_NewReportLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_NewReportWizard As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_NewReportWizardLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_Paste As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_PasteLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_Redo As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_RedoLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_Report As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_SaveFile As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_SaveFileAs As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_SaveFileAsLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_SaveFileLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_Scripts As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_ScriptsLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_SendToBack As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_SizeToControl As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_SizeToControlHeight As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_SizeToControlWidth As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_SizeToGrid As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_Undo As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_UndoLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_VertSpaceConcatenate As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_VertSpaceDecrease As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_VertSpaceIncrease As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_VertSpaceMakeEqual As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_Windows As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_WindowsLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_Zoom As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_ZoomIn As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_ZoomInLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_ZoomLarge As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_ZoomOut As Image = Blank
        Public Shared ReadOnly Property RibbonUserDesigner_ZoomOutLarge As Image = Blank
    End Class
End Namespace

' The same, in the global namespace.
Public Class PrintRibbonControllerResources
    Inherits DevExpress.XtraPrinting.Preview.PrintRibbonControllerResources
End Class

''' <summary>
''' Adds no members. Its shared properties are inherited from the
''' DevExpress.XtraReports.UserDesigner class, so the global name and the namespaced name return the
''' same blank image. The global print preview class just above works the same way.
''' </summary>
Public Class XRDesignRibbonControllerResources
    Inherits DevExpress.XtraReports.UserDesigner.XRDesignRibbonControllerResources
End Class
