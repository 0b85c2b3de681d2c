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
        /// <summary>
        /// The array crosses as a native C-style array whose length is fixed at 15 by SizeConst, so
        /// callers pass a double[15]. [Out] makes the marshaller copy the native values back into
        /// that array after the call.
        /// </summary>
        void GetElement([Out, MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0, SizeConst = 15)] double[] Ele);
        /// <summary>
        /// With [In], the 15 values are copied to the native side only. Anything the native side
        /// changes in the buffer is not copied back into the managed array.
        /// </summary>
        void SetElement([In, MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0, SizeConst = 15)] double[] Ele);
        void FireProgrammableEvent();
        string Key { get; }
        string TypeName { get; }
        espGraphicObjectType GraphicObjectType { get; }
        Document Document { get; }
        Layer Layer { get; set; }
        int Color { get; set; }
    }
    /// <summary>
    /// The plain-named interface adds nothing to its I-prefixed base. The other declarations use
    /// these plain names as property, return and parameter types, so a value typed as one still
    /// exposes every member of the base.
    /// </summary>
    public interface GraphicObject : IGraphicObject { }

    public interface IFeature : IGraphicObject
    {
        /// <summary>
        /// The new keyword redeclares the three inherited methods with the same signatures, so
        /// IFeature has its own copies. A call through an IFeature reference binds to these and one
        /// through IGraphicObject binds to the base ones, so an implementing class has to supply
        /// both, as FreeFormFeatureClass does with explicit implementations.
        /// </summary>
        new void GetElement([Out, MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0, SizeConst = 15)] double[] Ele);
        new void SetElement([In, MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0, SizeConst = 15)] double[] Ele);
        new void FireProgrammableEvent();
        string Name { get; set; }
        EspritProperties.CustomProperties CustomProperties { get; }
    }

    public interface IPoint : IGraphicObject
    {
        double X { get; set; }
        double Y { get; set; }
        double Z { get; set; }
    }
    public interface Point : IPoint { }
    public interface ISegment : IGraphicObject
    {
        double XStart { get; }
        double YStart { get; }
        double ZStart { get; }
        /// <summary>
        /// The default lets a caller write Extremity() to get the start point. IArc.Extremity
        /// declares no default, so a call through IArc always needs the argument.
        /// </summary>
        Point Extremity(espExtremityType ExtModif = espExtremityType.espExtremityStart);
    }
    public interface Segment : ISegment { }
    public interface IArc : IGraphicObject
    {
        Point CenterPoint { get; }
        double Radius { get; set; }
        double StartAngle { get; set; }
        double EndAngle { get; set; }
        double Ux { get; set; }
        double Uy { get; set; }
        double Uz { get; set; }
        double Vx { get; set; }
        double Vy { get; set; }
        double Vz { get; set; }
        Point Extremity(espExtremityType ExtModif);
    }
    public interface Arc : IArc { }
    public interface ILine : IGraphicObject { }
    public interface Line : ILine { }
    public interface ICircle : IGraphicObject { }
    public interface Circle : ICircle { }
    public interface UnknownElement : IUnknownElement { }
    public interface WorkCoordinate : IWorkCoordinate { }

    /// <summary>
    /// Besides its chain members, IFeatureChain inherits Name and CustomProperties from IFeature
    /// and the graphic-object members from IGraphicObject.
    /// </summary>
    public interface IFeatureChain : IFeature
    {
        void Add(IGraphicObject pIGraphicObject);
        int Count { get; }
        /// <summary>
        /// Count and this[int] together let a loop walk the chain's items. Which index the first
        /// item has is up to the implementation.
        /// </summary>
        IGraphicObject this[int Index] { get; }
        void Reverse();
        void Split(Point SplitPoint);
        Plane Plane { get; set; }
        double Depth { get; set; }
    }
    public interface FeatureChain : IFeatureChain { }
    public interface IFeatureChains : IEnumerable
    {
        /// <summary>
        /// A chain is created from its starting Point and returned. Further elements are then
        /// appended with IFeatureChain.Add on the returned object.
        /// </summary>
        FeatureChain Add(Point StartingPoint);
    }
    public interface FeatureChains : IFeatureChains { }
    public interface IFeaturePtop : IFeature
    {
        void Add(IGraphicObject pIGraphicObject);
        IGraphicObject this[int Index] { get; }
        Plane Plane { get; set; }
        double Diameter { get; set; }
        double Depth { get; set; }
        double BottomAngle { get; set; }
        double ChamferAngle { get; set; }
        double ChamferDiameter { get; set; }
    }
    public interface FeaturePtop : IFeaturePtop { }
    public interface IFeaturePtops : IEnumerable
    {
        /// <summary>
        /// Same pattern as FeatureChains.Add: the feature is created from a Point and grows through
        /// IFeaturePtop.Add.
        /// </summary>
        FeaturePtop Add(Point StartingPoint);
    }
    public interface FeaturePtops : IFeaturePtops { }
    public interface IFeatureSet : IFeature
    {
        /// <summary>
        /// Because the default is written in C#, an omitted DigitizeInformation is passed as null,
        /// not as System.Type.Missing.
        /// </summary>
        void Add(object Item, object DigitizeInformation = null);
    }
    public interface FeatureSet : IFeatureSet { }
    public interface IFeatureSets : IEnumerable
    {
        /// <summary>
        /// FeatureType is typed object, so the compiler accepts any value here. Whether a value is
        /// valid shows only at run time.
        /// </summary>
        FeatureSet Add(object FeatureType);
    }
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
    /// <summary>
    /// _IGraphicEvents_Event declares no events, so this inheritance gives GraphicsCollection
    /// nothing to subscribe to.
    /// </summary>
    public interface GraphicsCollection : IGraphicsCollection, _IGraphicEvents_Event { }
    public interface IGroup
    {
        int Count { get; }
        IGraphicObject this[int Index] { get; }
    }
    public interface Group : IGroup, _IGroupEvents_Event { }
    public interface IGroupDisplay { }
    public interface GroupDisplay : IGroupDisplay { }
    public interface ILayer
    {
        string Name { get; }
    }
    public interface Layer : ILayer { }
    public interface ILayers : IEnumerable
    {
        /// <summary>
        /// ILayer.Name has only a getter, so the name passed to Add is the only place these
        /// declarations set a layer's name.
        /// </summary>
        Layer Add(string Name);
        Document Document { get; }
    }
    public interface Layers : ILayers { }
    public interface VisualAttribute : IVisualAttribute { }
    public interface VisualAttributes : IVisualAttributes { }
    public interface Window : IWindow { }

    // Operations

    public interface IOperation
    {
        string Name { get; }
        bool Suppress { get; }
        /// <summary>
        /// Technology is typed object, so callers cast it to the technology type they expect.
        /// </summary>
        object Technology { get; }
        ToolPath ToolPath { get; }
    }
    public interface Operation : IOperation { }
    public interface ToolPath : IToolPath { }
    public interface TechnologyCuttingDatabase : ITechnologyCuttingDatabase { }

    // Machine setup

    public interface IMachineSetup { }
    /// <summary>
    /// Every member of ILatheMachineSetup is read-only, so stock dimensions and spindles can be
    /// read but not changed through this interface.
    /// </summary>
    public interface ILatheMachineSetup : IMachineSetup
    {
        double OutsideDiameter { get; }
        double InsideDiameter { get; }
        espLatheStockType StockType { get; }
        double PartStockLength { get; }
        double BarDiameter { get; }
        Spindles Spindles { get; }
    }
    public interface LatheMachineSetup : ILatheMachineSetup, _IMachineSetupEvents_Event { }
    public interface IEDM_MachineSetup : IMachineSetup { }
    public interface EDM_MachineSetup : IEDM_MachineSetup { }
    public interface IHeadSpindleTurret
    {
        int Orientation { get; }
    }
    /// <summary>
    /// Type is declared on Spindle rather than on ISpindle, so code must hold a Spindle, not an
    /// ISpindle, to read it.
    /// </summary>
    public interface Spindle : ISpindle
    {
        espSpindleType Type { get; }
    }
    public interface Spindles : ISpindles { }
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

    /// <summary>
    /// With Sequential layout the three doubles lie in declared order at offsets 0, 8 and 16, for
    /// 24 bytes in all. Every field is 8 bytes, so Pack = 8 adds no padding. Reordering the fields
    /// would change those offsets.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 8)]
    public struct SOLID_INTERSECTION_ITEM
    {
        public double X;
        public double Y;
        public double Z;
    }

    // User interface

    public interface IDockingBar
    {
        string Name { get; }
        bool Visible { get; set; }
    }
    /// <summary>
    /// Count and the int indexer walk a toolbar's controls, and each control's Enabled flag can
    /// then be set.
    /// </summary>
    public interface ToolBar : IToolBar
    {
        int Count { get; }
        ToolBarControl this[int Index] { get; }
    }
    public interface ToolBars : IToolBars
    {
        /// <summary>
        /// The ToolBars indexer takes object, so any key compiles. Which keys are accepted is up to
        /// the implementation.
        /// </summary>
        ToolBar this[object Index] { get; }
    }
    public interface ToolBarControl : IToolBarControl
    {
        bool Enabled { get; set; }
    }
    public interface IGUI { }
    public interface GUI : IGUI, _IGUIEvents_Event { }

    public interface IPMTab
    {
        string Caption { get; }
        /// <summary>
        /// Window handles are carried as 32-bit int here, in IPMTabs.HWND, in PMTabs.Add and in
        /// PMTabs.Remove.
        /// </summary>
        int HWND { get; }
    }
    public interface PMTab : IPMTab { }
    public interface IPMTabs : IEnumerable
    {
        PMTab Add(int hWnd, string Caption, object hIcon);
        /// <summary>
        /// Remove takes the same kind of handle that Add takes, so a tab is named by the window
        /// handle it was added with.
        /// </summary>
        void Remove(int hWnd);
        PMTab ActiveTab { get; set; }
        int HWND { get; }
    }
    public interface PMTabs : IPMTabs { }
    public interface IProjectManager
    {
        bool Visible { get; set; }
        int Left { get; }
        int Top { get; }
        int Width { get; }
        int Height { get; }
        /// <summary>
        /// Left, Top, Width and Height have only getters, so moving or resizing goes through Move
        /// with all four values. To change only the width, pass the current values for the others,
        /// for example Move(pm.Left, pm.Top, 400, pm.Height).
        /// </summary>
        void Move(int Left, int Top, int Width, int Height);
        PMTabs PMTabs { get; }
    }
    public interface ProjectManager : IProjectManager { }
    public interface IOutputWindow
    {
        bool Visible { get; set; }
        void Clear();
        /// <summary>
        /// Text is a method taking the string, not a property.
        /// </summary>
        void Text(string Text);
    }
    public interface OutputWindow : IOutputWindow { }

    // Application

    public interface IConfiguration
    {
        espLanguage Language { get; }
        string GetFileDirectory(espFileType FileType);
        double ApproximationTolerance { get; }
    }
    public interface Configuration : IConfiguration { }
    public interface IDualApplication
    {
        Configuration Configuration { get; }
        Document Document { get; }
        OutputWindow OutputWindow { get; }
        bool Visible { get; set; }
        ToolBars ToolBars { get; }
        EspritCommands.AddIn AddIn { get; }
        ProjectManager ProjectManager { get; }
    }
    /// <summary>
    /// Application joins the dual interface with AfterDocumentOpen and AfterDocumentClose, so one
    /// reference serves for both calls and event subscription.
    /// </summary>
    public interface Application : IDualApplication, _IApplicationEvents_Event { }

    // Document

    public interface IDualDocument
    {
        /// <summary>
        /// The optional arguments default to null, so GetPoint() with no arguments passes three
        /// nulls.
        /// </summary>
        Point GetPoint(object Vx = null, object Vy = null, object Vz = null);
        Segment GetSegment(object v1 = null, object v2 = null);
        Arc GetArc(object v1 = null, object v2 = null, object v3 = null, object v4 = null);
        Line GetLine(object v1 = null, object v2 = null, object v3 = null, object v4 = null);
        /// <summary>
        /// Opening and closing are separate calls with no scope object. If code between them
        /// throws, CloseUndoTransaction is skipped unless the caller puts it in a finally block.
        /// </summary>
        void OpenUndoTransaction();
        void CloseUndoTransaction(bool Commit);
        void Refresh(object RefreshType = null, object RefreshHint = null);
        Application Application { get; }
        Points Points { get; }
        Segments Segments { get; }
        Arcs Arcs { get; }
        Lines Lines { get; }
        FeatureChains FeatureChains { get; }
        FeaturePtops FeaturePtops { get; }
        FeatureSets FeatureSets { get; }
        Layers Layers { get; }
        Layer ActiveLayer { get; set; }
        Planes Planes { get; }
        Plane ActivePlane { get; set; }
        SelectionSets SelectionSets { get; }
        LatheMachineSetup LatheMachineSetup { get; }
        Operations Operations { get; }
        Group Group { get; }
        /// <summary>
        /// MachiningMode is read-only. The OnMachineModeChange event on Document passes a value of
        /// this same espMachiningMode type.
        /// </summary>
        espMachiningMode MachiningMode { get; }
        espUnitType SystemUnit { get; }
    }
    public interface Document : IDualDocument, _IDocumentEvents_Event { }
    public interface IPoints : IEnumerable
    {
        /// <summary>
        /// Points.Add builds a point from three coordinates. Segments.Add and Arcs.Add take Point
        /// objects, so points are created first.
        /// </summary>
        Point Add(double X, double Y, double Z);
    }
    public interface Points : IPoints { }
    public interface ISegments : IEnumerable
    {
        Segment Add(Point StartPoint, Point EndPoint);
        void Remove(object Index);
    }
    public interface Segments : ISegments { }
    public interface IArcs : IEnumerable
    {
        Arc Add(Point CenterPoint, double Radius, double StartAngle, double EndAngle);
    }
    public interface Arcs : IArcs { }
    public interface ILines : IEnumerable
    {
        /// <summary>
        /// A line is given by a Point and three direction components.
        /// </summary>
        Line Add(Point Point, double Ux, double Uy, double Uz);
    }
    public interface Lines : ILines { }
    /// <summary>
    /// The plane holds three vectors of three components each, named U, V and W, and every
    /// component has a setter.
    /// </summary>
    public interface IPlane : IGraphicObject
    {
        double Ux { get; set; }
        double Uy { get; set; }
        double Uz { get; set; }
        double Vx { get; set; }
        double Vy { get; set; }
        double Vz { get; set; }
        double Wx { get; set; }
        double Wy { get; set; }
        double Wz { get; set; }
        bool IsWork { get; set; }
        bool IsView { get; set; }
        void Activate();
    }
    public interface Plane : IPlane { }
    public interface IPlanes : IEnumerable
    {
        int Count { get; }
        /// <summary>
        /// The Planes indexer takes object. Add takes only a name, and the returned plane's vectors
        /// can then be set through IPlane.
        /// </summary>
        Plane this[object Index] { get; }
        Plane Add(string Name);
    }
    public interface Planes : IPlanes { }
    public interface ISelectionSet : IEnumerable
    {
        string Name { get; }
        int Count { get; }
        IGraphicObject this[int Index] { get; }
        void Add(object Item);
        void Clear();
        bool AddCopiesToSelectionSet { get; set; }
        /// <summary>
        /// NumberOfCopies defaults to null, so an omitted count is passed as null.
        /// </summary>
        void Rotate(object Axis, double Angle, object NumberOfCopies = null);
        void Symmetry(object Axis, bool Copy);
        /// <summary>
        /// The four trailing arguments default to null. Pass one by name to set it alone, for
        /// example Smash(true, Tolerance: 0.01).
        /// </summary>
        void Smash(bool Feature, object v1 = null, object v2 = null, object v3 = null, object Tolerance = null);
    }
    public interface SelectionSet : ISelectionSet { }
    public interface ISelectionSets : IEnumerable
    {
        /// <summary>
        /// Selection sets are reached by an object key, created by name with Add and removed with
        /// Remove.
        /// </summary>
        SelectionSet this[object Index] { get; }
        SelectionSet Add(string Name);
        void Remove(object Index);
    }
    public interface SelectionSets : ISelectionSets { }
    public interface IOperations : IEnumerable
    {
        /// <summary>
        /// Operations declares only Count. Items are reached by foreach through IEnumerable, each
        /// as object that the caller casts to Operation.
        /// </summary>
        int Count { get; }
    }
    public interface Operations : IOperations { }

    // Events

    public delegate void _IDocumentEvents_OnMachineModeChangeEventHandler(espMachiningMode MachineMode);
    /// <summary>
    /// Handlers receive an espMachiningMode as their only argument.
    /// </summary>
    public interface _IDocumentEvents_Event
    {
        event _IDocumentEvents_OnMachineModeChangeEventHandler OnMachineModeChange;
    }
    public delegate void _IApplicationEvents_AfterDocumentOpenEventHandler(string FileName);
    public delegate void _IApplicationEvents_AfterDocumentCloseEventHandler();
    /// <summary>
    /// AfterDocumentOpen passes the file name as a string, while AfterDocumentClose passes nothing.
    /// </summary>
    public interface _IApplicationEvents_Event
    {
        event _IApplicationEvents_AfterDocumentOpenEventHandler AfterDocumentOpen;
        event _IApplicationEvents_AfterDocumentCloseEventHandler AfterDocumentClose;
    }
    /// <summary>
    /// These event interfaces declare no events. The coclass interfaces that inherit them gain no
    /// members from them.
    /// </summary>
    public interface _IGraphicEvents_Event { }
    public interface _IGroupEvents_Event { }
    public interface _IGUIEvents_Event { }
    public interface _IMachineSetupEvents_Event { }
    public interface _ISyncsEvents_Event { }
}
