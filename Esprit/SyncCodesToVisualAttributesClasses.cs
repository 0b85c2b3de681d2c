/*
 * Declares managed proxies for COM coclasses so .NET code can create and call objects implemented
 * in native code: collections of sync codes, syncs, toolbars, turrets and visual attributes, plus
 * toolbar controls, a tool path, a cutting-data helper and an element wrapper. No member has a
 * managed body; every extern marked InternalCall with MethodCodeType.Runtime is routed by the
 * runtime to the COM object through the interfaces the class lists. Most collections follow one
 * pattern: Add returns a new item or stores a passed one, Remove takes an index, and GetEnumerator
 * exposes the COM enumerator so foreach works. ToolPathItem crosses the boundary as a fixed
 * sequential layout that the native side must match.
 */
namespace Esprit
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None means no class interface is generated, so members are reached only
    /// through the implemented interfaces; the Guid must match the registered coclass or activation
    /// fails.
    /// </summary>
    [ComImport, Guid("335C3411-C144-4022-9623-244B6FCB70A6"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class SyncCodesClass : ISyncCodes, SyncCodes, IEnumerable
    {
        /// <summary>
        /// Name is sent as a BSTR, and the SyncCode comes back as an interface pointer wrapped in a
        /// runtime callable wrapper; a failing HRESULT is turned into an exception because the
        /// signature does not preserve it.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        public virtual extern SyncCode Add([In, MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// Index is an object marshaled as a VARIANT, so the COM side decides which kinds of value
        /// it accepts as an index.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// DispId -4 is the standard new-enumerator id; the custom marshaler wraps the returned
        /// IEnumVARIANT as an IEnumerator, and FRestricted hides the member from scripting clients'
        /// member lists.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern IEnumerator GetEnumerator();
    }

    /// <summary>
    /// ComSourceInterfaces names _ISyncsEvents as the event source; the name list is NUL-separated
    /// and ends in a double NUL. Implementing _ISyncsEvents_Event lets managed code subscribe with
    /// += while the runtime connects a sink to the object's connection point.
    /// </summary>
    [ComImport, Guid("89FC3A66-F799-4432-AEA0-616DA902BBCE"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("Esprit._ISyncsEvents\0\0")]
    public class SyncsClass : ISyncs, Syncs, _ISyncsEvents_Event, IEnumerable
    {
        /// <summary>
        /// Same new-enumerator pattern as SyncCodesClass, so foreach over a SyncsClass walks the
        /// native collection.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// Index travels as a VARIANT, as in the other collection Remove methods.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// pNodes must be a SAFEARRAY of VT_RECORD elements of type ESPSYNCNODE, or marshaling
        /// fails; passing it by ref hands the callee a pointer to the array reference.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern Sync Add([In] int SyncCodeID, [In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(ESPSYNCNODE))] ref Array pNodes);
        /// <summary>
        /// FHidden only hides this from type library browsers; it stays callable. Unlike Add, it
        /// takes an existing Sync rather than building one from a code id and nodes.
        /// </summary>
        [DispId(7), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AddSync([In, MarshalAs(UnmanagedType.Interface)] Sync Sync);
        /// <summary>
        /// Also hidden; with no arguments and no result, a caller learns of a failure only as an
        /// exception raised from a failing HRESULT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(8), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void Validate();
    }

    /// <summary>
    /// Wraps a single call that asks for cut settings on a technology object.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("996E1D89-291F-4004-893F-C6F9545D589D"), ClassInterface(ClassInterfaceType.None)]
    public class TechnologyCuttingDatabaseClass : ITechnologyCuttingDatabase, TechnologyCuttingDatabase
    {
        /// <summary>
        /// Technology is passed as IDispatch, so any automation object compiles; the bool result is
        /// marshaled as VARIANT_BOOL, the default for COM interop.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool GetCutSettings([In, MarshalAs(UnmanagedType.IDispatch)] object Technology, [In] EspritConstants.espCutSettingsType CuttingDataType);
    }

    /// <summary>
    /// A single toolbar: layout calls, control management, and a Count plus int indexer over its
    /// controls.
    /// </summary>
    [ComImport, Guid("4C0ED227-2F42-4904-B2FA-2812AC15FDC3"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class ToolBarClass : IToolBar, ToolBar
    {
        /// <summary>
        /// All four arguments are optional VARIANTs, so a caller may pass only some; in C# an
        /// omitted one arrives as Type.Missing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(7)]
        public virtual extern void Move([In, Optional, MarshalAs(UnmanagedType.Struct)] object Left, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Top, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Width, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Height);
        /// <summary>
        /// Docking position is one of the espToolBarPosition values.
        /// </summary>
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Dock([In] EspritConstants.espToolBarPosition DockLocation);
        /// <summary>
        /// Argument order is Top then Left, the reverse of Move's Left, Top; Float(100, 20) places
        /// the top at 100 and the left at 20.
        /// </summary>
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Float([In] int Top, [In] int Left);
        /// <summary>
        /// Position is an optional VARIANT, as in Add below.
        /// </summary>
        [DispId(0x67), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AddSeparator([In, Optional, MarshalAs(UnmanagedType.Struct)] object Position);
        /// <summary>
        /// Command is a plain int and Position an optional VARIANT; the new control is returned as
        /// a ToolBarControl interface.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x68), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern ToolBarControl Add([In] EspritConstants.espToolBarControl Type, [In, MarshalAs(UnmanagedType.BStr)] string Name, [In] int Command, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Position);
        /// <summary>
        /// Takes a plain int, unlike the VARIANT Index used by ToolBarsClass.Remove.
        /// </summary>
        [DispId(0x69), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([In] int Index);

        /// <summary>
        /// These properties carry no DispId attributes here; they bind through the declarations on
        /// the implemented interfaces.
        /// </summary>
        public virtual extern int Count { get; }
        /// <summary>
        /// Read-only int indexer over the toolbar's controls; Remove uses the same int index.
        /// </summary>
        public virtual extern ToolBarControl this[int Index] { get; }
        public virtual extern string Name { get; }
        /// <summary>
        /// The only settable property on this class.
        /// </summary>
        public virtual extern bool Visible { get; set; }
    }

    /// <summary>
    /// One control on a toolbar, created through ToolBarClass.Add.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("3E167BE8-C7F1-482C-80E5-0D45C8D0DE7E")]
    public class ToolBarControlClass : IToolBarControl, ToolBarControl
    {
        /// <summary>
        /// Both bitmap arguments are BSTR strings, small first, then large.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(7)]
        public virtual extern void SetBitmap([In, MarshalAs(UnmanagedType.BStr)] string SmallBitmap, [In, MarshalAs(UnmanagedType.BStr)] string LargeBitmap);
        /// <summary>
        /// The out BSTRs are copied into managed strings by the marshaler, in the same
        /// small-then-large order SetBitmap takes.
        /// </summary>
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetBitmap([MarshalAs(UnmanagedType.BStr)] out string SmallBitmap, [MarshalAs(UnmanagedType.BStr)] out string LargeBitmap);

        /// <summary>
        /// Read and write through the control's interface.
        /// </summary>
        public virtual extern bool Enabled { get; set; }
    }

    /// <summary>
    /// Collection of toolbars; its Add and indexer return ToolBar objects of the kind ToolBarClass
    /// wraps.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("EB967221-3C55-4BD7-9BF3-95F169E3E33A")]
    public class ToolBarsClass : IToolBars, ToolBars, IEnumerable
    {
        /// <summary>
        /// Enumerates toolbars through the same IEnumVARIANT wrapping as the other collections.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// Name is a BSTR; the created toolbar comes back as a ToolBar interface.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        public virtual extern ToolBar Add([In, MarshalAs(UnmanagedType.BStr)] string Name);
        /// <summary>
        /// Index is a VARIANT here, while ToolBarClass.Remove takes an int.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ResetAll();

        /// <summary>
        /// The indexer takes an object marshaled as a VARIANT, unlike the int indexer on
        /// ToolBarClass.
        /// </summary>
        public virtual extern ToolBar this[object Index] { get; }
    }

    /// <summary>
    /// DefaultMember names ItemCopy, which also has DispId 0, so default-member and late-bound
    /// indexing calls reach ItemCopy.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("397911DC-BF58-45AD-B302-23D37D18EABA"), DefaultMember("ItemCopy")]
    public class ToolPathClass : IToolPath, ToolPath
    {
        /// <summary>
        /// ToolPathItem is a struct, so the caller gets a copy; editing it changes nothing in the
        /// path until it is passed back through Replace.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0)]
        public virtual extern ToolPathItem ItemCopy([In] int Index);
        /// <summary>
        /// [In] ref passes the struct by pointer without copying changes back to the caller.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Add([In] ref ToolPathItem pToolPathItem);
        /// <summary>
        /// NumberOfItems defaults to 1, so Remove(3) is the same call as Remove(3, 1).
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove([In] int Index, [In, Optional, DefaultParameterValue(1)] int NumberOfItems);
        /// <summary>
        /// Same by-pointer, in-only struct passing as Add.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Insert([In] int Index, [In] ref ToolPathItem pToolPathItem);
        /// <summary>
        /// The usual way to write back an item edited after ItemCopy.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Replace([In] int Index, [In] ref ToolPathItem pToolPathItem);
        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)]
        public virtual extern void Close();
        /// <summary>
        /// Returns NumberOfItems copies as a SAFEARRAY of VT_RECORD ToolPathItem, described by the
        /// struct's Guid.
        /// </summary>
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(ToolPathItem))]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(7)]
        public virtual extern Array ItemCopyArray([In] int Index, [In] int NumberOfItems);
        /// <summary>
        /// Array form of Add; the array's element type must be ToolPathItem for the record
        /// marshaling to match.
        /// </summary>
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AddArray([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(ToolPathItem))] ref Array pVal);
        /// <summary>
        /// Array form of Insert at Index.
        /// </summary>
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void InsertArray([In] int Index, [In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(ToolPathItem))] ref Array pVal);
        /// <summary>
        /// Array form of Replace starting from Index.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(10)]
        public virtual extern void ReplaceArray([In] int Index, [In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(ToolPathItem))] ref Array pVal);

        /// <summary>
        /// Read-only count of items held in the path.
        /// </summary>
        public virtual extern int Count { get; }
    }

    /// <summary>
    /// Sequential layout with 8-byte packing fixes the native field order; the Guid identifies the
    /// record type when it travels inside VT_RECORD SAFEARRAYs.
    /// </summary>
    [Guid("8995AAF4-60D7-4CFD-A4F3-E7E341E34536"), StructLayout(LayoutKind.Sequential, Pack=8)]
    public struct ToolPathItem
    {
        /// <summary>
        /// Which espToolPathItemType the item holds.
        /// </summary>
        public EspritConstants.espToolPathItemType Type;
        public int AuxCode;
        /// <summary>
        /// Marshaled inline as exactly 15 doubles, a 120-byte block; a default-constructed item has
        /// ElementData null until it is assigned.
        /// </summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst=15)]
        public double[] ElementData;
        /// <summary>
        /// Travels as an IDispatch pointer inside the record.
        /// </summary>
        [MarshalAs(UnmanagedType.IDispatch)]
        public object data;
    }

    /// <summary>
    /// Collection of turrets with Add, Remove and enumeration.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), Guid("5DADB725-4793-444E-8DAD-F6298561F121"), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class TurretsClass : ITurrets, Turrets, IEnumerable
    {
        /// <summary>
        /// Takes no arguments; the new Turret is returned as an interface.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        public virtual extern Turret Add();
        /// <summary>
        /// Index travels as a VARIANT, as in the other collections.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// Same restricted new-enumerator member as SyncCodesClass.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        public virtual extern IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Wrapper for an element whose raw data is read and written as 15 doubles, plus identity,
    /// layer and color properties.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("E7BE0C22-A487-41A4-9A86-4D363098B346"), ComImport, ClassInterface(ClassInterfaceType.None)]
    public class UnknownElementClass : IUnknownElement, UnknownElement
    {
        /// <summary>
        /// The caller supplies the array and [Out] lets native code fill it; 15 matches the
        /// ElementData size in ToolPathItem.
        /// </summary>
        [DispId(0x6001000c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void GetElement([MarshalAs(UnmanagedType.LPArray, SizeConst=15, SizeParamIndex=0), Out] double[] Ele);
        /// <summary>
        /// [In] sends the caller's 15 values to native code without copying anything back.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x6001000d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetElement([MarshalAs(UnmanagedType.LPArray, SizeConst=15, SizeParamIndex=0), In] double[] Ele);
        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x19)]
        public virtual extern void FireProgrammableEvent();

        /// <summary>
        /// Read-only; only Layer and Color have setters on this class.
        /// </summary>
        public virtual extern string Key { get; }
        public virtual extern string TypeName { get; }
        public virtual extern EspritConstants.espGraphicObjectType GraphicObjectType { get; }
        /// <summary>
        /// Read-only reference to a Document object.
        /// </summary>
        public virtual extern Document Document { get; }
        /// <summary>
        /// Settable, so an element can be assigned to another Layer.
        /// </summary>
        public virtual extern Layer Layer { get; set; }
        /// <summary>
        /// Color is a plain int, readable and writable.
        /// </summary>
        public virtual extern int Color { get; set; }
    }

    /// <summary>
    /// HasCachedUVW reads back what SetCacheUVW stores: a point plus U, V and W vectors.
    /// </summary>
    [ComImport, Guid("A174EED4-EE54-4F38-969F-F6E5032B2BC5"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class VisualAttributeClass : IVisualAttribute, VisualAttribute
    {
        /// <summary>
        /// Four geometry interfaces are passed in, the point first, then U, V and W.
        /// </summary>
        [DispId(0x6001000d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void SetCacheUVW([In, MarshalAs(UnmanagedType.Interface)] EspritGeometryBase.IComPoint Po, [In, MarshalAs(UnmanagedType.Interface)] EspritGeometryBase.IComVector ComVectorU, [In, MarshalAs(UnmanagedType.Interface)] EspritGeometryBase.IComVector ComVectorV, [In, MarshalAs(UnmanagedType.Interface)] EspritGeometryBase.IComVector ComVectorW);
        /// <summary>
        /// The bool result tells whether a cache is present; the four out interfaces come back in
        /// the same order SetCacheUVW takes them.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6001000e)]
        public virtual extern bool HasCachedUVW([MarshalAs(UnmanagedType.Interface)] out EspritGeometryBase.IComPoint Po, [MarshalAs(UnmanagedType.Interface)] out EspritGeometryBase.IComVector ComVectorU, [MarshalAs(UnmanagedType.Interface)] out EspritGeometryBase.IComVector ComVectorV, [MarshalAs(UnmanagedType.Interface)] out EspritGeometryBase.IComVector ComVectorW);
    }

    /// <summary>
    /// Collection of VisualAttribute objects with add, insert, search and removal members.
    /// </summary>
    [Guid("DDBA8E07-DFA5-4C01-904E-A7A7FA9C0EBA"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComImport]
    public class VisualAttributesClass : IVisualAttributes, VisualAttributes, IEnumerable
    {
        /// <summary>
        /// Stores an existing VisualAttribute rather than creating one.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Add([In, MarshalAs(UnmanagedType.Interface)] VisualAttribute pVal);
        /// <summary>
        /// The VARIANT can carry either a number or an interface pointer, so one method serves both
        /// removal forms.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.Struct)] object IndexOrObject);
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [TypeLibFunc(TypeLibFuncFlags.FRestricted), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// TheObject is sent as IDispatch, and a VisualAttribute is returned.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)]
        public virtual extern VisualAttribute Find([In, MarshalAs(UnmanagedType.IDispatch)] object TheObject);
        /// <summary>
        /// Takes the attribute interface and returns an int position.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(7)]
        public virtual extern int IndexOf([In, MarshalAs(UnmanagedType.Interface)] VisualAttribute VisualAttribute);
        /// <summary>
        /// Returns a bool marshaled as VARIANT_BOOL.
        /// </summary>
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool Contains([In, MarshalAs(UnmanagedType.Interface)] VisualAttribute VisualAttribute);
        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(9)]
        public virtual extern void RemoveAll();
        /// <summary>
        /// Index is a plain int, unlike the VARIANT used by Remove.
        /// </summary>
        [DispId(10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Insert([In] int Index, [In, MarshalAs(UnmanagedType.Interface)] VisualAttribute pVal);
    }
}
