// The host's main interfaces, coclass interfaces, event interfaces and structs that the other
// declarations here and the add-in's code use. Only the members used are declared; their GUIDs and
// dispatch ids are not known, so they are declared without.
namespace Esprit
{
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    using EspritConstants;

    // Graphic objects

    public interface IGraphicObject
    {
        void GetElement([Out, MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0, SizeConst = 15)] double[] Ele);
        void SetElement([In, MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0, SizeConst = 15)] double[] Ele);
        void FireProgrammableEvent();
    }
    public interface GraphicObject : IGraphicObject { }

    public interface IFeature : IGraphicObject
    {
        new void GetElement([Out, MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0, SizeConst = 15)] double[] Ele);
        new void SetElement([In, MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0, SizeConst = 15)] double[] Ele);
        new void FireProgrammableEvent();
    }

    public interface IPoint : IGraphicObject { }
    public interface Point : IPoint { }
    public interface ISegment : IGraphicObject { }
    public interface Segment : ISegment { }
    public interface IArc : IGraphicObject { }
    public interface Arc : IArc { }
    public interface ILine : IGraphicObject { }
    public interface Line : ILine { }
    public interface ICircle : IGraphicObject { }
    public interface Circle : ICircle { }
    public interface UnknownElement : IUnknownElement { }
    public interface WorkCoordinate : IWorkCoordinate { }

    public interface IFeatureChain : IFeature { }
    public interface FeatureChain : IFeatureChain { }
    public interface IFeatureChains : IEnumerable { }
    public interface FeatureChains : IFeatureChains { }
    public interface IFeaturePtop : IFeature { }
    public interface FeaturePtop : IFeaturePtop { }
    public interface IFeaturePtops : IEnumerable { }
    public interface FeaturePtops : IFeaturePtops { }
    public interface IFeatureSet : IFeature { }
    public interface FeatureSet : IFeatureSet { }
    public interface IFeatureSets : IEnumerable { }
    public interface FeatureSets : IFeatureSets { }
    public interface IFreeFormFeature : IFeature { }
    public interface FreeFormFeature : IFreeFormFeature { }
    public interface IFreeFormFeatures : IEnumerable { }
    public interface FreeFormFeatures : IFreeFormFeatures { }
    public interface IDraftConicFeature : IFeature { }
    public interface DraftConicFeature : IDraftConicFeature { }
    public interface IDraftConicFeatures : IEnumerable { }
    public interface DraftConicFeatures : IDraftConicFeatures { }
    public interface IGraphicsArray : IEnumerable { }
    public interface GraphicsArray : IGraphicsArray { }
    public interface IGraphicsCollection : IEnumerable { }
    public interface GraphicsCollection : IGraphicsCollection, _IGraphicEvents_Event { }
    public interface IGroup { }
    public interface Group : IGroup, _IGroupEvents_Event { }
    public interface IGroupDisplay { }
    public interface GroupDisplay : IGroupDisplay { }
    public interface ILayer { }
    public interface Layer : ILayer { }
    public interface ILayers : IEnumerable { }
    public interface Layers : ILayers { }
    public interface VisualAttribute : IVisualAttribute { }
    public interface VisualAttributes : IVisualAttributes { }
    public interface Window : IWindow { }

    // Operations

    public interface IOperation { }
    public interface Operation : IOperation { }
    public interface ToolPath : IToolPath { }
    public interface TechnologyCuttingDatabase : ITechnologyCuttingDatabase { }

    // Machine setup

    public interface IMachineSetup { }
    public interface ILatheMachineSetup : IMachineSetup { }
    public interface LatheMachineSetup : ILatheMachineSetup, _IMachineSetupEvents_Event { }
    public interface IEDM_MachineSetup : IMachineSetup { }
    public interface EDM_MachineSetup : IEDM_MachineSetup { }
    public interface IHeadSpindleTurret { }
    public interface Spindle : ISpindle { }
    public interface ICustomMachineAxis { }
    public interface CustomMachineAxis : ICustomMachineAxis { }
    public interface ITurret : IHeadSpindleTurret { }
    public interface Turret : ITurret { }
    public interface Turrets : ITurrets { }
    public interface IStation { }
    public interface Station : IStation { }
    public interface ISteadyRest { }
    public interface SteadyRest : ISteadyRest { }
    public interface Sync : ISync { }
    public interface Syncs : ISyncs, _ISyncsEvents_Event { }
    public interface ISyncCode { }
    public interface SyncCode : ISyncCode { }
    public interface SyncCodes : ISyncCodes { }

    [StructLayout(LayoutKind.Sequential, Pack = 8)]
    public struct SOLID_INTERSECTION_ITEM
    {
        public double X;
        public double Y;
        public double Z;
    }

    // User interface

    public interface IDockingBar { }
    public interface ToolBar : IToolBar { }
    public interface ToolBars : IToolBars { }
    public interface ToolBarControl : IToolBarControl { }
    public interface IGUI { }
    public interface GUI : IGUI, _IGUIEvents_Event { }

    // Document

    public interface IDualDocument { }
    public interface Document : IDualDocument, _IDocumentEvents_Event { }

    // Events

    public delegate void _IDocumentEvents_OnMachineModeChangeEventHandler(espMachiningMode MachineMode);
    public interface _IDocumentEvents_Event
    {
        event _IDocumentEvents_OnMachineModeChangeEventHandler OnMachineModeChange;
    }
    public interface _IGraphicEvents_Event { }
    public interface _IGroupEvents_Event { }
    public interface _IGUIEvents_Event { }
    public interface _IMachineSetupEvents_Event { }
    public interface _ISyncsEvents_Event { }
}
