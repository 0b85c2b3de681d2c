/*
 * Declares the COM interfaces through which managed code drives a machining application's object
 * model: solids, configuration queries on part files, spindles, stations, steady rests, stock
 * automation, sync codes and syncs, toolbars and tool paths. None of the members has a managed
 * body; each call crosses into the COM object, and the marshaling attributes set how arguments and
 * results are converted. The collection interfaces share one shape: an Add that returns the new
 * item, a Remove that takes a VARIANT index, and an enumerator at DispId -4. Structured data
 * crosses as SafeArrays of records (SOLID_INTERSECTION_ITEM, ESPSYNCNODE, ToolPathItem), which the
 * marshaler turns into a System.Array of those value types.
 */
namespace Esprit
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Every interface here is dual and dispatchable, so its methods can be reached both through
    /// the vtable and through IDispatch by DispId; member order and DispIds must both stay as
    /// declared.
    /// </summary>
    [Guid("106E9EC4-1CC2-48AC-887F-4A4033005496")]
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface ISolid : IGraphicObject
    {
        /// <summary>
        /// The marshaler copies a fixed block of 15 doubles back into Ele, so the caller must pass
        /// an array of at least that length; a shorter array would not hold the result.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0x6002000c)]
        void GetElement([MarshalAs(UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15), Out] double[] Ele);
        /// <summary>
        /// Ele is read as exactly 15 doubles, in the same layout GetElement fills, so an array read
        /// with GetElement can be passed straight back.
        /// </summary>
        [DispId(0x6002000d)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetElement([MarshalAs(UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15), In] double[] Ele);
        /// <summary>
        /// Takes no arguments and returns nothing, so whatever it does shows only as a side effect
        /// in the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x19)]
        void FireProgrammableEvent();
        /// <summary>
        /// The result is a SafeArray of SOLID_INTERSECTION_ITEM records that arrives as a
        /// System.Array; read its elements by casting each one to SOLID_INTERSECTION_ITEM. The line
        /// is passed as an interface pointer, not copied into a record.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x65)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(SOLID_INTERSECTION_ITEM))]
        Array LineIntersect([MarshalAs(UnmanagedType.Interface), In] EspritGeometryBase.IComLine Line);
    }

    /// <summary>
    /// Every method takes the file path again on each call, so nothing on this interface holds a
    /// file between calls; ConfigNb picks a configuration within that file, and the range it
    /// accepts is set by the COM object.
    /// </summary>
    [ComImport, Guid("30B44A66-BFCB-4726-9142-175655B7AC5A"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface ISolidWorksFile
    {
        /// <summary>
        /// Gives the number of configurations in the file at FilePath, which is the bound a caller
        /// can use when stepping ConfigNb through the other three methods.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        int ConfigurationCount([MarshalAs(UnmanagedType.BStr), In] string FilePath);
        /// <summary>
        /// The name comes back as a BSTR that the marshaler turns into a managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(10)]
        string ConfigurationName([MarshalAs(UnmanagedType.BStr), In] string FilePath, [In] int ConfigNb);
        /// <summary>
        /// Takes the same FilePath and ConfigNb pair as ConfigurationName and likewise returns a
        /// BSTR turned into a managed string.
        /// </summary>
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ConfigurationDescription([MarshalAs(UnmanagedType.BStr), In] string FilePath, [In] int ConfigNb);
        /// <summary>
        /// No MarshalAs is given for the bool result, so the default COM-interface marshaling for
        /// bool applies.
        /// </summary>
        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool IsConfigurationDataAvailable([MarshalAs(UnmanagedType.BStr), In] string FilePath, [In] int ConfigNb);
    }

    /// <summary>
    /// Unlike the other collections here, this one has no Add; solids are reached by Tag through
    /// get_SolidEntity or by enumeration.
    /// </summary>
    [ComImport, Guid("9A7729E4-49FC-48DD-92AD-D5008B925976"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface ISolids : IEnumerable
    {
        /// <summary>
        /// As with the other collections, DispId -4 and the EnumeratorToEnumVariantMarshaler are
        /// what make foreach work; the "new" modifier hides IEnumerable.GetEnumerator so the COM
        /// slot is the one called.
        /// </summary>
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalCookie="", MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
        /// <summary>
        /// UnmanagedType.Struct on an object parameter marshals it as a VARIANT, so Index can carry
        /// an integer, a string or another VARIANT type; how it is matched to an item is up to the
        /// COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        void Remove([MarshalAs(UnmanagedType.Struct), In] object Index);
        /// <summary>
        /// The get_ name with SpecialName is the accessor form of an indexed property, so
        /// late-bound callers see SolidEntity at DispId 4 keyed by Tag. The result is marshaled as
        /// IDispatch, so the caller gets a plain object to cast or call late-bound.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object get_SolidEntity([In] int Tag);
    }

    /// <summary>
    /// Because this interface extends IHeadSpindleTurret, the base members take the earlier vtable
    /// slots and these two follow them.
    /// </summary>
    [ComImport, Guid("A0CF3A4A-24F6-4905-9126-C8A2581339A4"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface ISpindle : IHeadSpindleTurret
    {
        /// <summary>
        /// Returns the spindle's start turning profile as a FeatureChain interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(60)]
        FeatureChain GetStartTurningProfile();
        /// <summary>
        /// DispId 0x3d is 61, directly after GetStartTurningProfile's 60.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x3d)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        CustomMachineAxis GetCustomMachineAxis();
    }

    /// <summary>
    /// Add takes no arguments and returns the newly created Spindle; the same parameterless pattern
    /// holds for stations and steady rests.
    /// </summary>
    [ComImport, Guid("C7CC35CD-A784-431F-84B9-47E3995034B0"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface ISpindles : IEnumerable
    {
        /// <summary>
        /// The new Spindle comes back as an interface pointer, so the caller gets a live object to
        /// set up.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        Spindle Add();
        /// <summary>
        /// Index is a VARIANT, as in the other collection Remove methods.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        void Remove([MarshalAs(UnmanagedType.Struct), In] object Index);
        /// <summary>
        /// DispId -4 is DISPID_NEWENUM, so a foreach over this collection is routed through the COM
        /// enumerator, and the custom marshaler wraps the returned IEnumVARIANT as a .NET
        /// IEnumerator; changing the id or the marshaler breaks foreach.
        /// </summary>
        [DispId(-4)]
        [TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalCookie="", MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Same Add, Remove and enumerator shape as the spindle collection, holding Station objects.
    /// </summary>
    [ComImport, Guid("5F98EC29-7850-46D4-B86F-3B8BE8C3D8E0"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface IStations : IEnumerable
    {
        /// <summary>
        /// Returns the newly created Station as an interface pointer.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        Station Add();
        /// <summary>
        /// Index is a VARIANT, as in the other collection Remove methods.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        void Remove([MarshalAs(UnmanagedType.Struct), In] object Index);
        /// <summary>
        /// Marked restricted, so type-library browsers hide it, while foreach still reaches it
        /// through DispId -4.
        /// </summary>
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalCookie="", MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Same pattern again, holding SteadyRest objects.
    /// </summary>
    [ComImport, Guid("A9FBC204-8337-49FA-A27E-F97FFF7D50D3"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface ISteadyRests : IEnumerable
    {
        /// <summary>
        /// Returns the newly created SteadyRest as an interface pointer.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        SteadyRest Add();
        /// <summary>
        /// Index is a VARIANT, as in the other collection Remove methods.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Remove([MarshalAs(UnmanagedType.Struct), In] object Index);
        /// <summary>
        /// Restricted like the other collection enumerators, which hides it from browsers without
        /// keeping foreach from reaching it.
        /// </summary>
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalCookie="", MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Each query takes an Operation, so stock state is asked about at a given operation rather
    /// than for the document as a whole.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("F6727A9A-296E-4F61-9ADA-928895E126F4")]
    public interface IStockAutomation
    {
        /// <summary>
        /// Returns the stock automation state for the given Operation as a value of the
        /// espStockAutomationState enumeration.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        EspritConstants.espStockAutomationState GetState([MarshalAs(UnmanagedType.Interface), In] Operation Operation);
        /// <summary>
        /// pSimFiles is an out Array with no MarshalAs, so the default SafeArray marshaling applies
        /// and the element type is only known once the array is returned; the spindle is picked by
        /// integer ID.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        bool GetSpindleStartStocks([In] int spindleID, [MarshalAs(UnmanagedType.Interface), In] Operation Operation, out Array pSimFiles);
        /// <summary>
        /// Mirrors GetSpindleStartStocks with the same parameters and output array, for the end
        /// stocks of that spindle and operation.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        bool GetSpindleEndStocks([In] int spindleID, [MarshalAs(UnmanagedType.Interface), In] Operation Operation, out Array pSimFiles);
    }

    /// <summary>
    /// Nodes is a read-write property whose value is a whole array of ESPSYNCNODE records, so
    /// changing one node means reading the array, editing it and writing it all back.
    /// </summary>
    [Guid("C5721940-1D02-11D6-8330-0090275C8BEC"), ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface ISync
    {
        /// <summary>
        /// The array comes back as a System.Array of ESPSYNCNODE value types, so editing an element
        /// must be done on the copy read from the array and then stored back in it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(ESPSYNCNODE))]
        [DispId(2)]
        Array get_Nodes();
        /// <summary>
        /// Shares DispId 2 with get_Nodes because IDispatch tells a property get from a put by the
        /// invoke kind, not by the id; ref Array is how the SAFEARRAY pointer of the put is
        /// expressed.
        /// </summary>
        [SpecialName]
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void set_Nodes([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(ESPSYNCNODE)), In] ref Array pVal);
    }

    /// <summary>
    /// Here Add takes a name, so each new SyncCode is created already named.
    /// </summary>
    [ComImport, Guid("118E50A7-F47D-401F-B552-791E3C65BD28"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface ISyncCodes : IEnumerable
    {
        /// <summary>
        /// Returns the SyncCode created for Name as an interface pointer.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        SyncCode Add([MarshalAs(UnmanagedType.BStr), In] string Name);
        /// <summary>
        /// Index is a VARIANT, as in the other collection Remove methods.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Remove([MarshalAs(UnmanagedType.Struct), In] object Index);
        /// <summary>
        /// Restricted like the other collection enumerators.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalCookie="", MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new IEnumerator GetEnumerator();
    }

    /// <summary>
    /// The enumerator is declared first in this interface, so it takes the first vtable slot after
    /// IDispatch; moving it to match the other collections would shift every later slot.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), ComImport, Guid("83402AF0-15A3-4534-9652-6286D64FAA58")]
    public interface ISyncs : IEnumerable
    {
        /// <summary>
        /// DispId -4 is the collection enumerator id, as on the other collections.
        /// </summary>
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalCookie="", MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
        /// <summary>
        /// Index is a VARIANT; note that the DispIds here (5 and 6) differ from the 3 and 1 used by
        /// the other collections.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        void Remove([MarshalAs(UnmanagedType.Struct), In] object Index);
        /// <summary>
        /// Creates a Sync from a sync code ID and a SafeArray of ESPSYNCNODE records; the array
        /// must hold that record type or marshaling fails.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Sync Add([In] int SyncCodeID, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(ESPSYNCNODE)), In] ref Array pNodes);
        /// <summary>
        /// Hidden, and takes an existing Sync object rather than an ID and nodes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(7)]
        void AddSync([MarshalAs(UnmanagedType.Interface), In] Sync Sync);
        /// <summary>
        /// Hidden; takes no arguments and returns nothing, so any outcome shows only in the COM
        /// object's state or as an error.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(8)]
        void Validate();
    }

    /// <summary>
    /// One query that asks the cutting database for cut settings of a chosen kind on a technology
    /// object.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("FFC3E10E-01A6-46CE-9E6A-7DA515BFBA42")]
    public interface ITechnologyCuttingDatabase
    {
        /// <summary>
        /// Technology is passed as a bare IDispatch, so any dispatchable object marshals here; the
        /// espCutSettingsType value selects which settings are asked for.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool GetCutSettings([MarshalAs(UnmanagedType.IDispatch), In] object Technology, [In] EspritConstants.espCutSettingsType CuttingDataType);
    }

    /// <summary>
    /// Extends IDockingBar, so these members follow the base members in the vtable.
    /// </summary>
    [Guid("19B93A94-9401-4DBA-93C3-326967C6649E"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), ComImport]
    public interface IToolBar : IDockingBar
    {
        /// <summary>
        /// All four arguments are optional VARIANTs; an omitted one is passed as Type.Missing, so a
        /// caller can change only some of the edges.
        /// </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Move([MarshalAs(UnmanagedType.Struct), In, Optional] object Left, [Optional, MarshalAs(UnmanagedType.Struct), In] object Top, [Optional, MarshalAs(UnmanagedType.Struct), In] object Width, [Optional, MarshalAs(UnmanagedType.Struct), In] object Height);
        /// <summary>
        /// The dock location is one of the espToolBarPosition values.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Dock([In] EspritConstants.espToolBarPosition DockLocation);
        /// <summary>
        /// Float takes Top before Left, the reverse of Move's Left then Top, so positional calls
        /// must follow each signature.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        void Float([In] int Top, [In] int Left);
        /// <summary>
        /// Position is an optional VARIANT; when omitted, Type.Missing is passed.
        /// </summary>
        [DispId(0x67)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AddSeparator([MarshalAs(UnmanagedType.Struct), In, Optional] object Position);
        /// <summary>
        /// Creates a control of the given espToolBarControl type bound to the integer command ID;
        /// Position is optional, as in AddSeparator.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x68)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        ToolBarControl Add([In] EspritConstants.espToolBarControl Type, [MarshalAs(UnmanagedType.BStr), In] string Name, [In] int Command, [MarshalAs(UnmanagedType.Struct), In, Optional] object Position);
        /// <summary>
        /// Takes a plain int here, not the VARIANT index that the collection Remove methods use.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x69)]
        void Remove([In] int Index);
    }

    /// <summary>
    /// Bitmaps are set and read as a small and a large pair of strings.
    /// </summary>
    [Guid("A10BBDE2-722F-4687-98A4-C6A6A675C3CA"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), ComImport]
    public interface IToolBarControl
    {
        /// <summary>
        /// Both strings are sent as BSTRs; pass both, since the signature has no optional
        /// arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        void SetBitmap([MarshalAs(UnmanagedType.BStr), In] string SmallBitmap, [MarshalAs(UnmanagedType.BStr), In] string LargeBitmap);
        /// <summary>
        /// Both strings come back through out BSTR parameters that the marshaler turns into managed
        /// strings.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetBitmap([MarshalAs(UnmanagedType.BStr), Out] out string SmallBitmap, [MarshalAs(UnmanagedType.BStr), Out] out string LargeBitmap);
    }

    /// <summary>
    /// Toolbars are added by name, and ResetAll acts on the whole collection.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("6368EAFE-ACE6-4D74-A55F-EF7356C80A21")]
    public interface IToolBars : IEnumerable
    {
        /// <summary>
        /// DispId -4 is the collection enumerator id, as on the other collections.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalCookie="", MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new IEnumerator GetEnumerator();
        /// <summary>
        /// Returns the ToolBar created for Name as an interface pointer.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ToolBar Add([MarshalAs(UnmanagedType.BStr), In] string Name);
        /// <summary>
        /// Index is a VARIANT, as in the other collection Remove methods.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Remove([MarshalAs(UnmanagedType.Struct), In] object Index);
        /// <summary>
        /// Takes no arguments, so it works on the whole set of toolbars rather than one.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        void ResetAll();
    }

    /// <summary>
    /// DispId 0 on ItemCopy is the default-member id, which matches DefaultMember, so indexing a
    /// late-bound tool path calls ItemCopy.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), Guid("31C51871-7256-486E-B83A-6026AB28041A")]
    [DefaultMember("ItemCopy")]
    public interface IToolPath
    {
        /// <summary>
        /// Declared first, so its getter takes the interface's first vtable slot.
        /// </summary>
        int Count { get; }

        /// <summary>
        /// ToolPathItem is a value type (a VT_RECORD subtype must be one), so the item returned is
        /// a copy; changing it alters nothing stored until it is passed back through Replace.
        /// </summary>
        [DispId(0)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        ToolPathItem ItemCopy([In] int Index);
        /// <summary>
        /// The item is passed by reference as a pointer to the record; [In] means changes the
        /// callee makes are not copied back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        void Add([In] ref ToolPathItem pToolPathItem);
        /// <summary>
        /// Takes a start index and an item count, unlike the single VARIANT index of the collection
        /// Remove methods.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        void Remove([In] int Index, [In] int NumberOfItems);
        /// <summary>
        /// Takes an index and a record by reference, with the same [In] rule as Add.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        void Insert([In] int Index, [In] ref ToolPathItem pToolPathItem);
        /// <summary>
        /// Writes a record at the given index; this is how an edited copy from ItemCopy is stored.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        void Replace([In] int Index, [In] ref ToolPathItem pToolPathItem);
        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        void Close();
        /// <summary>
        /// Batch form of ItemCopy: it returns a SafeArray of ToolPathItem copies for the given
        /// index and count.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(ToolPathItem))]
        [DispId(7)]
        Array ItemCopyArray([In] int Index, [In] int NumberOfItems);
        /// <summary>
        /// The array must hold ToolPathItem records, since that record type is declared for
        /// marshaling; an array of any other element type fails to marshal.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AddArray([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(ToolPathItem)), In] ref Array pVal);
        /// <summary>
        /// Batch form of Insert, with the same record-type rule as AddArray.
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void InsertArray([In] int Index, [MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(ToolPathItem)), In] ref Array pVal);
        /// <summary>
        /// Batch form of Replace, so items read with ItemCopyArray can be edited and written back
        /// in one call.
        /// </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ReplaceArray([In] int Index, [In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(ToolPathItem))] ref Array pVal);
    }
}
