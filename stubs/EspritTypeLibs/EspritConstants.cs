// Stand-in for the host's constants type library (namespace EspritConstants): only the enums and
// members that the project's code names. The numbers are this stand-in's own, except where the
// project's code passes a number (espFileType 12, espFeatureType 9).
namespace EspritConstants
{
    public enum espExtremityType { espExtremityStart = 1, espExtremityEnd = 2, espExtremityMiddle = 3 }

    public enum espGraphicObjectType
    {
        espGraphicObjectTypePoint = 1, espGraphicObjectTypeSegment = 2, espGraphicObjectTypeArc = 3,
        espGraphicObjectTypeLine = 4, espGraphicObjectTypeCircle = 5, espGraphicObjectTypePlane = 6,
        espGraphicObjectTypeFeatureChain = 7, espGraphicObjectTypePocketTop = 8, espGraphicObjectTypeFeatureSet = 9,
        espGraphicObjectTypeOperation = 10
    }

    /// <summary>Only the thread tables' folder (12) is asked for by number.</summary>
    public enum espFileType { espFileTypeThreadTables = 12 }

    /// <summary>The polygon sides are grouped in a feature set of type 9.</summary>
    public enum espFeatureType { espFeatureTypeSet = 9 }

    public enum espLanguage
    {
        espEnglish = 0, espFrench, espGerman, espItalian, espSpanish, espJapanese, espKorean,
        espChinese_PeoplesRepublicofChina, espChinese_Taiwan, espCzech, espPolish, espSwedish, espTurkish
    }

    public enum espLatheStockType { espBarStock = 0, espTubeStock = 1 }
    public enum espMachiningMode { espTurningMode = 0, espMillingMode = 1, espWireMode = 2 }
    public enum espPropertyType { espPropertyTypeString = 0, espPropertyTypeDouble = 1, espPropertyTypeBoolean = 2, espPropertyTypeInteger = 3, espPropertyFolder = 4 }
    public enum espSpindleType { espSpindleMain = 0, espSpindleSub = 1 }
    public enum espToolBarPosition { espToolBarPosEastAny = 0, espToolBarPosWestAny, espToolBarPosNorthAny, espToolBarPosSouthAny }
    public enum espToolBarControl { espToolBarControlButton = 0 }
    public enum espUnitType { espINCH = 0, espMETRIC = 1 }
    public enum espToolPathItemType { espToolPathItemTypeRapid = 0, espToolPathItemTypeLine = 1, espToolPathItemTypeArc = 2, espToolPathItemTypeOther = 3 }

    // Named by 006's declarations only.
    public enum espCutSettingsType { espCutSettingsAll = 0 }
    public enum espFileOpenRetVal { espFileOpenOk = 0 }
    public enum espFreeFormElementType { espFreeFormElementNone = 0 }
    public enum espGuiReturnVal { espGuiOk = 0 }
    public enum espPrintOrientation { espPrintPortrait = 0 }
    public enum espPrintResolution { espPrintResolutionDefault = 0 }
    public enum espPtopOptimizeType { espPtopOptimizeNone = 0 }
    public enum espStockAutomationState { espStockAutomationNone = 0 }
    public enum espSyncPlacement { espSyncPlacementStart = 0 }
    public enum espView { espViewIso = 0 }
    public enum espViewMaskType { espViewMaskAll = 0 }
    public enum espWindowArrangement { espWindowCascade = 0 }
}
