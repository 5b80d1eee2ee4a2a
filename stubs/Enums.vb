' Part of the Word stand-in (see README): the Word and Office enums that the program uses,
' with Word's numeric values.
Namespace Microsoft.Office.Interop.Word
    Public Enum WdConstants
        wdUndefined = 9999999
        wdToggle = 9999998
    End Enum
    Public Enum WdBorderType
        wdBorderTop = -1
        wdBorderLeft = -2
        wdBorderBottom = -3
        wdBorderRight = -4
        wdBorderHorizontal = -5
        wdBorderVertical = -6
        wdBorderDiagonalDown = -7
        wdBorderDiagonalUp = -8
    End Enum
    Public Enum WdColorIndex
        wdByAuthor = -1
        wdAuto = 0
        wdNoHighlight = 0
        wdBlack = 1
        wdBlue = 2
        wdTurquoise = 3
        wdBrightGreen = 4
        wdPink = 5
        wdRed = 6
        wdYellow = 7
        wdWhite = 8
        wdDarkBlue = 9
        wdTeal = 10
        wdGreen = 11
        wdViolet = 12
        wdDarkRed = 13
        wdDarkYellow = 14
        wdGray50 = 15
        wdGray25 = 16
    End Enum
    Public Enum WdDefaultFilePath
        wdDocumentsPath = 0
        wdPicturesPath = 1
        wdUserTemplatesPath = 2
        wdWorkgroupTemplatesPath = 3
        wdUserOptionsPath = 4
        wdAutoRecoverPath = 5
        wdToolsPath = 6
        wdTutorialPath = 7
        wdStartupPath = 8
        wdProgramPath = 9
    End Enum
    Public Enum WdFieldType
        wdFieldEmpty = -1
        wdFieldRef = 3
        wdFieldSequence = 12
        wdFieldTOC = 13
        wdFieldDate = 31
        wdFieldTime = 32
        wdFieldPage = 33
        wdFieldMergeField = 59
        wdFieldHyperlink = 88
        wdFieldBibliography = 97
        wdFieldNext = 41
    End Enum
    Public Enum WdHeaderFooterIndex
        wdHeaderFooterPrimary = 1
        wdHeaderFooterFirstPage = 2
        wdHeaderFooterEvenPages = 3
    End Enum
    Public Enum WdInformation
        wdActiveEndAdjustedPageNumber = 1
        wdActiveEndSectionNumber = 2
        wdActiveEndPageNumber = 3
        wdNumberOfPagesInDocument = 4
    End Enum
    Public Enum WdLineSpacing
        wdLineSpaceSingle = 0
        wdLineSpace1pt5 = 1
        wdLineSpaceDouble = 2
        wdLineSpaceAtLeast = 3
        wdLineSpaceExactly = 4
        wdLineSpaceMultiple = 5
    End Enum
    Public Enum WdLineStyle
        wdLineStyleNone = 0
        wdLineStyleSingle = 1
        wdLineStyleDot = 2
        wdLineStyleDashSmallGap = 3
        wdLineStyleDashLargeGap = 4
        wdLineStyleDashDot = 5
        wdLineStyleDashDotDot = 6
        wdLineStyleDouble = 7
        wdLineStyleTriple = 8
    End Enum
    Public Enum WdLineWidth
        wdLineWidth025pt = 2
        wdLineWidth050pt = 4
        wdLineWidth075pt = 6
        wdLineWidth100pt = 8
        wdLineWidth150pt = 12
        wdLineWidth225pt = 18
        wdLineWidth300pt = 24
        wdLineWidth450pt = 36
        wdLineWidth600pt = 48
    End Enum
    Public Enum WdListType
        wdListNoNumbering = 0
        wdListListNumOnly = 1
        wdListBullet = 2
        wdListSimpleNumbering = 3
        wdListOutlineNumbering = 4
        wdListMixedNumbering = 5
        wdListPictureBullet = 6
    End Enum
    Public Enum WdMailMergeActiveRecord
        wdNoActiveRecord = -1
        wdNextRecord = -2
        wdPreviousRecord = -3
        wdFirstRecord = -4
        wdLastRecord = -5
    End Enum
    Public Enum WdMailMergeMainDocType
        wdNotAMergeDocument = -1
        wdFormLetters = 0
        wdMailingLabels = 1
        wdEnvelopes = 2
        wdCatalog = 3
        wdEMail = 4
        wdFax = 5
    End Enum
    Public Enum WdOrientation
        wdOrientPortrait = 0
        wdOrientLandscape = 1
    End Enum
    Public Enum WdOutlineLevel
        wdOutlineLevel1 = 1
        wdOutlineLevel2 = 2
        wdOutlineLevel3 = 3
        wdOutlineLevel4 = 4
        wdOutlineLevel5 = 5
        wdOutlineLevel6 = 6
        wdOutlineLevel7 = 7
        wdOutlineLevel8 = 8
        wdOutlineLevel9 = 9
        wdOutlineLevelBodyText = 10
    End Enum
    Public Enum WdPageNumberStyle
        wdPageNumberStyleArabic = 0
        wdPageNumberStyleUppercaseRoman = 1
        wdPageNumberStyleLowercaseRoman = 2
        wdPageNumberStyleUppercaseLetter = 3
        wdPageNumberStyleLowercaseLetter = 4
        wdPageNumberStyleArabicFullWidth = 14
        wdPageNumberStyleNumberInDash = 57
    End Enum
    Public Enum WdPaperSize
        wdPaper10x14 = 0
        wdPaper11x17 = 1
        wdPaperLetter = 2
        wdPaperLetterSmall = 3
        wdPaperLegal = 4
        wdPaperExecutive = 5
        wdPaperA3 = 6
        wdPaperA4 = 7
        wdPaperA4Small = 8
        wdPaperA5 = 9
        wdPaperB4 = 10
        wdPaperB5 = 11
        wdPaperCustom = 41
    End Enum
    Public Enum WdProtectionType
        wdNoProtection = -1
        wdAllowOnlyRevisions = 0
        wdAllowOnlyComments = 1
        wdAllowOnlyFormFields = 2
        wdAllowOnlyReading = 3
    End Enum
    Public Enum WdRevisionsMode
        wdBalloonRevisions = 0
        wdInLineRevisions = 1
        wdMixedRevisions = 2
    End Enum
    Public Enum WdSeparatorType
        wdSeparatorHyphen = 0
        wdSeparatorPeriod = 1
        wdSeparatorColon = 2
        wdSeparatorEmDash = 3
        wdSeparatorEnDash = 4
    End Enum
    Public Enum WdStoryType
        wdMainTextStory = 1
        wdFootnotesStory = 2
        wdEndnotesStory = 3
        wdCommentsStory = 4
        wdEvenPagesHeaderStory = 6
        wdPrimaryHeaderStory = 7
        wdEvenPagesFooterStory = 8
        wdPrimaryFooterStory = 9
        wdFirstPageHeaderStory = 10
        wdFirstPageFooterStory = 11
        wdTextFrameStory = 5
    End Enum
    Public Enum WdTabLeader
        wdTabLeaderSpaces = 0
        wdTabLeaderDots = 1
        wdTabLeaderDashes = 2
        wdTabLeaderLines = 3
        wdTabLeaderHeavy = 4
        wdTabLeaderMiddleDot = 5
    End Enum
    Public Enum WdThemeColorIndex
        wdNotThemeColor = -1
        wdThemeColorMainDark1 = 0
        wdThemeColorMainLight1 = 1
        wdThemeColorMainDark2 = 2
        wdThemeColorMainLight2 = 3
        wdThemeColorAccent1 = 4
        wdThemeColorAccent2 = 5
        wdThemeColorAccent3 = 6
        wdThemeColorAccent4 = 7
        wdThemeColorAccent5 = 8
        wdThemeColorAccent6 = 9
        wdThemeColorHyperlink = 10
        wdThemeColorHyperlinkFollowed = 11
        wdThemeColorBackground1 = 12
        wdThemeColorText1 = 13
        wdThemeColorBackground2 = 14
        wdThemeColorText2 = 15
    End Enum
    Public Enum WdUnderline
        wdUnderlineNone = 0
        wdUnderlineSingle = 1
        wdUnderlineWords = 2
        wdUnderlineDouble = 3
        wdUnderlineDotted = 4
        wdUnderlineThick = 6
    End Enum
    Public Enum WdViewType
        wdNormalView = 1
        wdOutlineView = 2
        wdPrintView = 3
        wdPrintPreview = 4
        wdMasterView = 5
        wdWebView = 6
        wdReadingView = 7
    End Enum
    Public Enum WdSaveOptions
        wdDoNotSaveChanges = 0
        wdSaveChanges = -1
        wdPromptToSaveChanges = -2
    End Enum
    Public Enum WdBreakType
        wdSectionBreakNextPage = 2
        wdSectionBreakContinuous = 3
        wdSectionBreakEvenPage = 4
        wdSectionBreakOddPage = 5
        wdLineBreak = 6
        wdPageBreak = 7
        wdColumnBreak = 8
    End Enum
    Public Enum WdReplace
        wdReplaceNone = 0
        wdReplaceOne = 1
        wdReplaceAll = 2
    End Enum
    Public Enum WdPageBorderArt
        wdArtApples = 1
    End Enum
End Namespace

Namespace Microsoft.Office.Core
    Public Enum MsoFillType
        msoFillMixed = -2
        msoFillSolid = 1
        msoFillPatterned = 2
        msoFillGradient = 3
        msoFillTextured = 4
        msoFillBackground = 5
        msoFillPicture = 6
    End Enum
    Public Enum MsoTriState
        msoTrue = -1
        msoFalse = 0
        msoCTrue = 1
        msoTriStateToggle = -3
        msoTriStateMixed = -2
    End Enum
End Namespace

Namespace Microsoft.Office.Interop.Word
    Public Enum WdBuiltinStyle
        wdStyleNormal = -1
        wdStyleHeading1 = -2
        wdStyleHeading2 = -3
        wdStyleHeading3 = -4
        wdStyleHeading4 = -5
        wdStyleHeading5 = -6
        wdStyleHeading6 = -7
        wdStyleHeading7 = -8
        wdStyleHeading8 = -9
        wdStyleHeading9 = -10
    End Enum
    Public Enum WdCollapseDirection
        wdCollapseEnd = 0
        wdCollapseStart = 1
    End Enum
    Public Enum WdSaveFormat
        wdFormatDocument = 0
        wdFormatTemplate = 1
        wdFormatText = 2
        wdFormatRTF = 6
        wdFormatHTML = 8
        wdFormatWebArchive = 9
        wdFormatDocument97 = 0
        wdFormatXMLDocument = 12
        wdFormatDocumentDefault = 16
        wdFormatPDF = 17
        wdFormatXPS = 18
        wdFormatXMLTemplate = 14
    End Enum
    Public Enum WdListGalleryType
        wdBulletGallery = 1
        wdNumberGallery = 2
        wdOutlineNumberGallery = 3
    End Enum
    Public Enum WdListNumberStyle
        wdListNumberStyleArabic = 0
        wdListNumberStyleUppercaseRoman = 1
        wdListNumberStyleLowercaseRoman = 2
        wdListNumberStyleUppercaseLetter = 3
        wdListNumberStyleLowercaseLetter = 4
        wdListNumberStyleArabicFullWidth = 14
        wdListNumberStyleBullet = 23
        wdListNumberStylePictureBullet = 249
    End Enum
    Public Enum WdParagraphAlignment
        wdAlignParagraphLeft = 0
        wdAlignParagraphCenter = 1
        wdAlignParagraphRight = 2
        wdAlignParagraphJustify = 3
        wdAlignParagraphDistribute = 4
    End Enum
End Namespace

Namespace Microsoft.Office.Interop.Word
    Public Enum WdWindowState
        wdWindowStateNormal = 0
        wdWindowStateMaximize = 1
        wdWindowStateMinimize = 2
    End Enum
    Public Enum WdRelativeHorizontalPosition
        wdRelativeHorizontalPositionMargin = 0
        wdRelativeHorizontalPositionPage = 1
        wdRelativeHorizontalPositionColumn = 2
        wdRelativeHorizontalPositionCharacter = 3
        wdRelativeHorizontalPositionLeftMarginArea = 4
        wdRelativeHorizontalPositionRightMarginArea = 5
        wdRelativeHorizontalPositionInnerMarginArea = 6
        wdRelativeHorizontalPositionOuterMarginArea = 7
    End Enum
    Public Enum WdPreferredWidthType
        wdPreferredWidthAuto = 1
        wdPreferredWidthPercent = 2
        wdPreferredWidthPoints = 3
    End Enum
    Public Enum WdBorderDistanceFrom
        wdBorderDistanceFromText = 0
        wdBorderDistanceFromPageEdge = 1
    End Enum
End Namespace

Namespace Microsoft.Office.Core
    Public Enum MsoShapeType
        msoShapeTypeMixed = -2
        msoAutoShape = 1
        msoCallout = 2
        msoChart = 3
        msoComment = 4
        msoFreeform = 5
        msoGroup = 6
        msoEmbeddedOLEObject = 7
        msoFormControl = 8
        msoLine = 9
        msoLinkedOLEObject = 10
        msoLinkedPicture = 11
        msoOLEControlObject = 12
        msoPicture = 13
        msoPlaceholder = 14
        msoTextEffect = 15
        msoMedia = 16
        msoTextBox = 17
        msoScriptAnchor = 18
        msoTable = 19
        msoCanvas = 20
        msoDiagram = 21
        msoInk = 22
        msoInkComment = 23
        msoSmartArt = 24
    End Enum
    Public Enum MsoAutoShapeType
        msoShapeRectangle = 1
        msoShapeParallelogram = 2
        msoShapeTrapezoid = 3
        msoShapeDiamond = 4
        msoShapeRoundedRectangle = 5
        msoShapeOctagon = 6
        msoShapeIsoscelesTriangle = 7
        msoShapeRightTriangle = 8
        msoShapeOval = 9
        msoShapeTear = 160
    End Enum
    Public Enum MsoThemeColorSchemeIndex
        msoThemeDark1 = 1
        msoThemeLight1 = 2
        msoThemeDark2 = 3
        msoThemeLight2 = 4
        msoThemeAccent1 = 5
        msoThemeAccent2 = 6
        msoThemeAccent3 = 7
        msoThemeAccent4 = 8
        msoThemeAccent5 = 9
        msoThemeAccent6 = 10
        msoThemeHyperlink = 11
        msoThemeFollowedHyperlink = 12
    End Enum
    Public Enum MsoTextOrientation
        msoTextOrientationHorizontal = 1
        msoTextOrientationUpward = 2
        msoTextOrientationDownward = 3
        msoTextOrientationVerticalFarEast = 4
        msoTextOrientationVertical = 5
        msoTextOrientationHorizontalRotatedFarEast = 6
    End Enum
    Public Enum MsoPresetTextEffect
        msoTextEffect1 = 0
        msoTextEffect2 = 1
        msoTextEffect3 = 2
    End Enum
End Namespace

Namespace Microsoft.Office.Interop.Word
    Public Enum WdEmphasisMark
        wdEmphasisMarkNone = 0
        wdEmphasisMarkOverSolidCircle = 1
        wdEmphasisMarkOverComma = 2
        wdEmphasisMarkOverWhiteCircle = 3
        wdEmphasisMarkUnderSolidCircle = 4
    End Enum
    Public Enum WdColor
        wdColorAutomatic = -16777216
        wdColorBlack = 0
        wdColorRed = 255
        wdColorGreen = 32768
        wdColorBlue = 16711680
        wdColorWhite = 16777215
    End Enum
    Public Enum WdShapePosition
        wdShapeTop = -999999
        wdShapeLeft = -999998
        wdShapeBottom = -999997
        wdShapeRight = -999996
        wdShapeCenter = -999995
        wdShapeInside = -999994
        wdShapeOutside = -999993
    End Enum
    Public Enum WdWrapType
        wdWrapSquare = 0
        wdWrapTight = 1
        wdWrapThrough = 2
        wdWrapNone = 3
        wdWrapTopBottom = 4
        wdWrapBehind = 5
        ''' <summary>
        ''' Word gives wdWrapFront the same value as wdWrapNone, 3. This stub gives it 6, so the two
        ''' members are distinct here but equal in Word.
        ''' </summary>
        wdWrapFront = 6
        wdWrapInline = 7
    End Enum
    Public Enum WdNoteNumberStyle
        wdNoteNumberStyleArabic = 0
        wdNoteNumberStyleUppercaseRoman = 1
        wdNoteNumberStyleLowercaseRoman = 2
        wdNoteNumberStyleUppercaseLetter = 3
        wdNoteNumberStyleLowercaseLetter = 4
        wdNoteNumberStyleSymbol = 9
        wdNoteNumberStyleArabicFullWidth = 14
    End Enum
    Public Enum WdBuildingBlockTypes
        wdTypeQuickParts = 1
        wdTypeCoverPage = 2
        wdTypeEquations = 3
        wdTypeFooters = 4
        wdTypeHeaders = 5
        wdTypePageNumber = 6
        wdTypeTables = 7
        wdTypeWatermarks = 8
        wdTypeAutoText = 9
        wdTypeTextBox = 10
        wdTypeCustomTextBox = 24
    End Enum
    Public Enum WdTocFormat
        wdTOCTemplate = 0
        wdTOCClassic = 1
        wdTOCDistinctive = 2
        wdTOCFancy = 3
        wdTOCModern = 4
        wdTOCFormal = 5
        wdTOCSimple = 6
    End Enum
    Public Enum WdInlineShapeType
        wdInlineShapeEmbeddedOLEObject = 1
        wdInlineShapeLinkedOLEObject = 2
        wdInlineShapePicture = 3
        wdInlineShapeLinkedPicture = 4
        wdInlineShapeOLEControlObject = 5
        wdInlineShapeHorizontalLine = 6
        wdInlineShapePictureBullet = 9
        wdInlineShapeChart = 12
        wdInlineShapeSmartArt = 15
    End Enum
    Public Enum WdExportFormat
        wdExportFormatPDF = 17
        wdExportFormatXPS = 18
    End Enum
End Namespace

Namespace Microsoft.Office.Core
    Public Enum MsoPresetCamera
        msoPresetCameraMixed = -2
        msoCameraOrthographicFront = 19
        msoCameraIsometricTopUp = 20
        msoCameraIsometricTopDown = 21
        msoCameraIsometricBottomUp = 22
        msoCameraIsometricBottomDown = 23
        msoCameraIsometricLeftUp = 24
        msoCameraIsometricLeftDown = 25
        msoCameraIsometricRightUp = 26
        msoCameraIsometricRightDown = 27
        msoCameraIsometricOffAxis1Left = 28
        msoCameraIsometricOffAxis1Right = 29
        msoCameraIsometricOffAxis1Top = 30
        msoCameraIsometricOffAxis2Left = 31
        msoCameraIsometricOffAxis2Right = 32
        msoCameraIsometricOffAxis2Top = 33
    End Enum
    Public Enum MsoGradientStyle
        msoGradientMixed = -2
        msoGradientHorizontal = 1
        msoGradientVertical = 2
        msoGradientDiagonalUp = 3
        msoGradientDiagonalDown = 4
        msoGradientFromCorner = 5
        msoGradientFromTitle = 6
        msoGradientFromCenter = 7
    End Enum
End Namespace

Namespace Microsoft.Office.Interop.Word
    Public Enum WdTabAlignment
        wdAlignTabLeft = 0
        wdAlignTabCenter = 1
        wdAlignTabRight = 2
        wdAlignTabDecimal = 3
        wdAlignTabBar = 4
        wdAlignTabList = 6
    End Enum
    Public Enum WdRowAlignment
        wdAlignRowLeft = 0
        wdAlignRowCenter = 1
        wdAlignRowRight = 2
    End Enum
End Namespace

Namespace Microsoft.Office.Core
    Public Enum MsoLineStyle
        msoLineStyleMixed = -2
        msoLineSingle = 1
        msoLineThinThin = 2
        msoLineThinThick = 3
        msoLineThickThin = 4
        msoLineThickBetweenThin = 5
    End Enum
    Public Enum MsoPictureEffectType
        msoEffectNone = 0
        msoEffectBackgroundRemoval = 1
        msoEffectBlur = 2
        msoEffectBrightnessContrast = 3
        msoEffectCement = 4
        msoEffectCrisscrossEtching = 5
        msoEffectChalkSketch = 6
        msoEffectColorTemperature = 7
        msoEffectCutout = 8
        msoEffectFilmGrain = 9
        msoEffectGlass = 10
        msoEffectGlowDiffused = 11
        msoEffectGlowEdges = 12
        msoEffectLightScreen = 13
        msoEffectLineDrawing = 14
        msoEffectMarker = 15
        msoEffectMosiaicBubbles = 16
        msoEffectPaintBrush = 17
        msoEffectPaintStrokes = 18
        msoEffectPastelsSmooth = 19
        msoEffectPencilGrayscale = 20
        msoEffectPencilSketch = 21
        msoEffectPhotocopy = 22
        msoEffectPlasticWrap = 23
        msoEffectSaturation = 24
        msoEffectSharpenSoften = 25
        msoEffectTexturizer = 26
        msoEffectWatercolorSponge = 27
    End Enum
End Namespace

Namespace Microsoft.Office.Core
    Public Enum MsoVerticalAnchor
        msoVerticalAnchorMixed = -2
        msoAnchorTop = 1
        msoAnchorTopBaseline = 2
        msoAnchorMiddle = 3
        msoAnchorBottom = 4
        msoAnchorBottomBaseLine = 5
    End Enum
    Public Enum MsoSmartArtNodePosition
        msoSmartArtNodeDefault = 1
        msoSmartArtNodeAfter = 2
        msoSmartArtNodeBefore = 3
        msoSmartArtNodeAbove = 4
        msoSmartArtNodeBelow = 5
    End Enum
    Public Enum MsoSmartArtNodeType
        msoSmartArtNodeTypeDefault = 1
        msoSmartArtNodeTypeAssistant = 2
    End Enum
End Namespace
