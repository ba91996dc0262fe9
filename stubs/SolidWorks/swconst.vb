' Stand-in for the CAD host's interop (not the real product): the constants (swconst) the add-in uses.
' Where the code compares with a literal number, the value here agrees with that literal.
Namespace SolidWorks.Interop.swconst
    Public Enum swDocumentTypes_e
        swDocNONE = 0 : swDocPART = 1 : swDocASSEMBLY = 2 : swDocDRAWING = 3
    End Enum
    Public Enum swMessageBoxBtn_e
        swMbAbortRetryIgnore = 1 : swMbOk = 2 : swMbOkCancel = 3 : swMbRetryCancel = 4 : swMbYesNo = 5 : swMbYesNoCancel = 6
    End Enum
    Public Enum swMessageBoxIcon_e
        swMbWarning = 1 : swMbInformation = 2 : swMbQuestion = 3 : swMbStop = 4
    End Enum
    Public Enum swMessageBoxResult_e
        swMbHitAbort = 1 : swMbHitIgnore = 2 : swMbHitNo = 3 : swMbHitOk = 4 : swMbHitRetry = 5 : swMbHitYes = 6 : swMbHitCancel = 7
    End Enum
    ''' <summary>
    ''' The public enumeration has more flags than these four, among them
    ''' swOpenDocOptions_RapidDraft = 8. The four declared here have the public values, so an
    ''' options value that uses any other flag has no name in this stub.
    ''' </summary>
    Public Enum swOpenDocOptions_e
        swOpenDocOptions_Silent = 1 : swOpenDocOptions_ReadOnly = 2 : swOpenDocOptions_ViewOnly = 4 : swOpenDocOptions_LoadModel = 16
    End Enum
    Public Enum swSaveAsOptions_e
        swSaveAsOptions_Silent = 1 : swSaveAsOptions_Copy = 2 : swSaveAsOptions_SaveReferenced = 4
    End Enum
    Public Enum swSaveAsVersion_e
        swSaveAsCurrentVersion = 0
    End Enum
    Public Enum swFileLoadError_e
        swGenericError = 1 : swFileNotFoundError = 2
    End Enum
    Public Enum swComponentSuppressionState_e
        swComponentSuppressed = 0 : swComponentLightweight = 1 : swComponentFullyResolved = 2 : swComponentResolved = 3
    End Enum
    Public Enum swCustomInfoType_e
        swCustomInfoUnknown = 0 : swCustomInfoNumber = 3 : swCustomInfoDouble = 5 : swCustomInfoYesOrNo = 11 : swCustomInfoText = 30 : swCustomInfoDate = 64
    End Enum
    Public Enum swExportDataFileType_e
        swExportPdfData = 1
    End Enum
    Public Enum swExportDataSheetsToExport_e
        swExportData_ExportAllSheets = 1 : swExportData_ExportCurrentSheet = 2 : swExportData_ExportSpecifiedSheets = 3
    End Enum
    Public Enum swExportToDWG_e
        swExportToDWG_ExportSheetMetal = 1 : swExportToDWG_ExportSelectedFacesOrLoops = 2 : swExportToDWG_ExportAnnotationViews = 3
    End Enum
    Public Enum swDisplayMode_e
        swWIREFRAME = 0 : swHIDDEN_GREYED = 1 : swHIDDEN = 2 : swSHADED = 3
    End Enum
    Public Enum swStandardViews_e
        swFrontView = 1 : swBackView = 2 : swLeftView = 3 : swRightView = 4 : swTopView = 5 : swBottomView = 6 : swIsometricView = 7
    End Enum
    Public Enum swBodyType_e
        swAllBodies = -1 : swSolidBody = 0 : swSheetBody = 1
    End Enum
    Public Enum swInConfigurationOpts_e
        swConfigPropertySuppressFeatures = 0 : swThisConfiguration = 1 : swAllConfiguration = 2 : swSpecifyConfiguration = 3
    End Enum
    Public Enum swUserPreferenceOption_e
        swDetailingNoOptionSpecified = 0
    End Enum
    ''' <summary>
    ''' The public enumeration has many more entries than these three template paths. An index the
    ''' code passes as a literal, and that is not one of these, has no name here.
    ''' </summary>
    Public Enum swUserPreferenceStringValue_e
        swDefaultTemplatePart = 8 : swDefaultTemplateAssembly = 9 : swDefaultTemplateDrawing = 10
    End Enum
    Public Enum swBOMPartNumberSource_e
        swBOMPartNumber_ConfigurationName = 2 : swBOMPartNumber_DocumentName = 1 : swBOMPartNumber_ParentName = 4 : swBOMPartNumber_UserSpecified = 8
    End Enum
    Public Enum swBomPartNoSource_e
        swConfiguration = 2 : swCustomProperty = 3 : swAlternateConfiguration = 8 : swParentConfiguration = 4 : swCompName = 1
    End Enum
    Public Enum swDwgPaperSizes_e
        swDwgPaperAsize = 0 : swDwgPaperAsizeVertical = 1 : swDwgPaperBsize = 2 : swDwgPaperCsize = 3 : swDwgPaperDsize = 4 : swDwgPaperEsize = 5
        swDwgPaperA4size = 6 : swDwgPaperA4sizeVertical = 7 : swDwgPaperA3size = 8 : swDwgPaperA2size = 9 : swDwgPaperA1size = 10 : swDwgPaperA0size = 11
        swDwgPapersUserDefined = 12
    End Enum
    Public Enum swDwgTemplates_e
        swDwgTemplateAsize = 0 : swDwgTemplateAsizeVertical = 1 : swDwgTemplateBsize = 2 : swDwgTemplateCsize = 3 : swDwgTemplateDsize = 4 : swDwgTemplateEsize = 5
        swDwgTemplateA4size = 6 : swDwgTemplateA4sizeVertical = 7 : swDwgTemplateA3size = 8 : swDwgTemplateA2size = 9 : swDwgTemplateA1size = 10 : swDwgTemplateA0size = 11
        swDwgTemplateCustom = 12 : swDwgTemplateNone = 13
    End Enum
    Public Enum swRebuildOnActivation_e
        swUserDecision = 0 : swDontRebuildActiveDoc = 1 : swRebuildActiveDoc = 2
    End Enum
    Public Enum swAddControlOptions_e
        swControlOptions_Visible = 1 : swControlOptions_Enabled = 2 : swControlOptions_SmallGapAbove = 4
    End Enum
    Public Enum swAddGroupBoxOptions_e
        swGroupBoxOptions_Checkbox = 1 : swGroupBoxOptions_Checked = 2 : swGroupBoxOptions_Visible = 4 : swGroupBoxOptions_Expanded = 8
    End Enum
    Public Enum swPropertyManagerPageCloseReasons_e
        swPropertyManagerPageClose_UnknownReason = 0 : swPropertyManagerPageClose_Okay = 1 : swPropertyManagerPageClose_Cancel = 2
    End Enum
    Public Enum swPropertyManagerPageControlType_e
        swControlType_Label = 1 : swControlType_Checkbox = 2 : swControlType_Button = 3 : swControlType_Option = 4 : swControlType_Textbox = 5
        swControlType_Listbox = 6 : swControlType_Combobox = 7
    End Enum
    Public Enum swPropertyManagerPageControlLeftAlign_e
        swControlAlign_LeftEdge = 1 : swControlAlign_Indent = 2
    End Enum
    Public Enum swPropertyManagerPageOptions_e
        swPropertyManagerOptions_OkayButton = 1 : swPropertyManagerOptions_CancelButton = 2
    End Enum
End Namespace
