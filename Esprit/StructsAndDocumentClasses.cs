/*
 * Declares the managed interop view of a COM automation server's document model: fixed-layout
 * structs that cross the native boundary by value, and ComImport class wrappers whose extern
 * members the runtime forwards to the wrapped COM object. No method or accessor here has a managed
 * body, so every call on DocumentClass, DraftConicFeatureClass, DraftConicFeaturesClass or
 * EDM_MachineSetupClass becomes a call into that object. Most members return further Esprit types,
 * so callers typically start from a document instance and move outward through its properties and
 * getters. Struct field order, types and packing must match the native definitions exactly,
 * because the marshaler copies fields by position.
 */
namespace Esprit
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Security;
    using stdole;
    using EspritConstants;
    using EspritProperties;

    
    /// <summary>
    /// Sixteen doubles form one contiguous 128-byte block with no padding, since every field is
    /// already 8-byte aligned; the native side reads them by position, so reordering fields changes
    /// which value it sees.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack=8)]
    public struct ESPMATRIX4
    {
        /// <summary>
        /// The offset of field Mrc is ((r-1)*4+(c-1))*8 bytes; for example, M23 sits at (1*4+2)*8 =
        /// 48.
        /// </summary>
        public double M11;
        public double M12;
        public double M13;
        public double M14;
        public double M21;
        public double M22;
        public double M23;
        public double M24;
        public double M31;
        public double M32;
        public double M33;
        public double M34;
        public double M41;
        public double M42;
        public double M43;
        public double M44;
    }

    /// <summary>
    /// Pack=8 lets the doubles align to 8-byte boundaries, so padding follows the short PrintWindow
    /// before ScaleFactor; changing that field's type or position shifts every later offset the
    /// native side expects.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack=8)]
    public struct ESPPAGESETUP
    {
        public EspritConstants.espPrintOrientation Orientation;
        public short PrintWindow;
        public double ScaleFactor;
        public double Xpo;
        public double Ypo;
        public EspritConstants.espPrintResolution Resolution;
    }

    /// <summary>
    /// Twelve doubles with no padding, 96 bytes in all: an X, Y, Z triple followed by U, V and W
    /// triples, each read by position.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack=8)]
    public struct ESPPLANE
    {
        public double X;
        public double Y;
        public double Z;
        public double Ux;
        public double Uy;
        public double Uz;
        public double Vx;
        public double Vy;
        public double Vz;
        public double Wx;
        public double Wy;
        public double Wz;
    }

    /// <summary>
    /// Pack=4 caps alignment at 4 bytes, so in a 64-bit process the interface and BSTR pointers may
    /// sit at offsets that are not multiples of 8; the native definition must use the same packing.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack=4), Guid("B9E3DDD0-1EB3-11D6-8330-0090275C8BEC")]
    public struct ESPSYNCNODE
    {
        public espSyncPlacement SyncPlacement;
        /// <summary>
        /// Marshaled as a raw COM interface pointer, so the native side receives an Operation
        /// interface rather than a managed reference.
        /// </summary>
        [MarshalAs(UnmanagedType.Interface)]
        public Operation pIOperation;
        public int ProgramIndex;
        public int ElementIndex;
        /// <summary>
        /// Converted to and from a length-prefixed BSTR; a null string crosses as a null BSTR.
        /// </summary>
        [MarshalAs(UnmanagedType.BStr)]
        public string SubString;
    }

    /// <summary>
    /// ComSourceInterfaces names _IDocumentEvents as the outgoing event interface, in a
    /// null-separated list ended by a double null. ClassInterfaceType.None means members are
    /// reached only through the implemented interfaces, and FCanCreate marks the class as
    /// creatable.
    /// </summary>
    [ComImport, ComSourceInterfaces("Esprit._IDocumentEvents\0\0"), Guid("C8627737-0FFF-4EAB-9289-1271353F111E"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class DocumentClass : IDualDocument, Document, _IDocumentEvents_Event
    {
        /// <summary>
        /// All four arguments are optional VARIANTs. An omitted argument reaches the server as a
        /// missing parameter, and no managed type check applies to any of them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x7e)]
        public extern virtual Arc GetArc([Optional, MarshalAs(UnmanagedType.Struct), In] object v1, [Optional, In, MarshalAs(UnmanagedType.Struct)] object v2, [In, Optional, MarshalAs(UnmanagedType.Struct)] object v3, [Optional, MarshalAs(UnmanagedType.Struct), In] object v4);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x7c)]
        public extern virtual Circle GetCircle([In, Optional, MarshalAs(UnmanagedType.Struct)] object v1, [Optional, In, MarshalAs(UnmanagedType.Struct)] object v2);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x7b)]
        public extern virtual Line GetLine([Optional, In, MarshalAs(UnmanagedType.Struct)] object v1, [In, Optional, MarshalAs(UnmanagedType.Struct)] object v2, [Optional, In, MarshalAs(UnmanagedType.Struct)] object v3, [MarshalAs(UnmanagedType.Struct), Optional, In] object v4);
        /// <summary>
        /// Vx, Vy and Vz travel as VARIANTs, so numbers, objects or nothing can be passed, with no
        /// managed checking of which.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x7a)]
        public extern virtual Point GetPoint([MarshalAs(UnmanagedType.Struct), In, Optional] object Vx, [MarshalAs(UnmanagedType.Struct), In, Optional] object Vy, [MarshalAs(UnmanagedType.Struct), In, Optional] object Vz);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x7d)]
        public extern virtual Segment GetSegment([MarshalAs(UnmanagedType.Struct), In, Optional] object v1, [Optional, In, MarshalAs(UnmanagedType.Struct)] object v2);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        public extern virtual void Save();
        /// <summary>
        /// FileName crosses as a BSTR, and SaveCopyAs below takes the same form; Save passes no
        /// name at all.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x88)]
        public extern virtual void SaveAs([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x89)]
        public extern virtual void SaveCopyAs([MarshalAs(UnmanagedType.BStr), In] string FileName);
        /// <summary>
        /// Prompt is required and Type is optional; the result comes back as an IGraphicObject
        /// interface wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x8f)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual IGraphicObject GetAnyElement([In, MarshalAs(UnmanagedType.BStr)] string Prompt, [MarshalAs(UnmanagedType.Struct), In, Optional] object Type);
        /// <summary>
        /// ItemNumber is In/Out: its current value is sent, and whatever the server writes back
        /// replaces it after the call returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xaf)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual IGraphicObject GetAnyElementItem([In, MarshalAs(UnmanagedType.BStr)] string Prompt, [In, Out] ref int ItemNumber, [Optional, In, MarshalAs(UnmanagedType.Struct)] object Type);
        /// <summary>
        /// ParentObject is a by-reference VARIANT in both directions, and the element itself is
        /// returned as an IDispatch object rather than a typed interface. DispId 180 is 0xb4,
        /// between its neighbours 0xb3 and 0xb5.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(180)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public extern virtual object GetAnyElementObject([MarshalAs(UnmanagedType.BStr), In] string Prompt, [Optional, MarshalAs(UnmanagedType.Struct), In] object Type, [Out, MarshalAs(UnmanagedType.Struct), In, Optional] ref object ParentObject);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xac)]
        public extern virtual void FlushEvents();
        /// <summary>
        /// Both arguments are optional VARIANTs, so a plain Refresh() passes two missing
        /// parameters.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x65)]
        public extern virtual void Refresh([MarshalAs(UnmanagedType.Struct), Optional, In] object RefreshType, [MarshalAs(UnmanagedType.Struct), Optional, In] object RefreshHint);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xc0)]
        public extern virtual void InvalidateWindows();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x9c)]
        public extern virtual void PrintFile();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x9d)]
        public extern virtual void MergeFile([MarshalAs(UnmanagedType.BStr), In] string MergeFileName, [MarshalAs(UnmanagedType.Struct), Optional, In] object Val);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x8e)]
        public extern virtual void MoveP0([MarshalAs(UnmanagedType.Interface), In] Point NewP0);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x8d)]
        public extern virtual void DeleteDuplicateElements();
        /// <summary>
        /// This wrapper does not record whether a transaction is open; pairing each open with one
        /// CloseUndoTransaction is left to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xb2)]
        public extern virtual void OpenUndoTransaction();
        /// <summary>
        /// Commit is a bool, which COM interop marshals as VARIANT_BOOL by default.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xb3)]
        public extern virtual void CloseUndoTransaction([In] bool Commit);
        /// <summary>
        /// The returned SAFEARRAY surfaces as System.Array, whose element type this signature does
        /// not fix.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xb5)]
        public extern virtual Array Propagate([In, MarshalAs(UnmanagedType.IDispatch)] object ElementObject);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xa2)]
        public extern virtual bool ToolInUse([In, MarshalAs(UnmanagedType.IDispatch)] object pITool);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(0xb7)]
        public extern virtual object CreateToolProfile([MarshalAs(UnmanagedType.BStr), In] string ToolId);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(0xb8)]
        public extern virtual object CreateHolderProfile([In, MarshalAs(UnmanagedType.BStr)] string ToolId);
        /// <summary>
        /// The int returned here has the same form as the Cookie that DisableDigitizeEvents takes;
        /// keep it so a matching disable call can be made.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xba)]
        public extern virtual int EnableDigitizeEvents([MarshalAs(UnmanagedType.BStr), In] string Prompt, [Optional, MarshalAs(UnmanagedType.Struct), In] object Type);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xbb)]
        public extern virtual void DisableDigitizeEvents([In] int Cookie);
        /// <summary>
        /// pObjects is passed by reference but marked In only, so changes made by the server are
        /// not copied back. DispId 190 is 0xbe, and DecodeTechnologyGeometry takes a string and
        /// returns an Array, the reverse shape of this call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(190)]
        public extern virtual string EncodeTechnologyGeometry([In] ref Array pObjects);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xbf)]
        public extern virtual Array DecodeTechnologyGeometry([In, MarshalAs(UnmanagedType.BStr)] string Text);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xc9)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public extern virtual object CreateCutterProfile([MarshalAs(UnmanagedType.BStr), In] string ToolId);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xca)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public extern virtual object CreateShankProfile([MarshalAs(UnmanagedType.BStr), In] string ToolId);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xc2), TypeLibFunc(TypeLibFuncFlags.FDefaultBind)]
        public extern virtual void SetModifiedFlag([In] bool newVal);
        /// <summary>
        /// The three out values arrive as IDispatch objects and are assigned only when the call
        /// returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FDefaultBind), DispId(0xc5)]
        public extern virtual void GetToolSimulationSetup([In, MarshalAs(UnmanagedType.BStr)] string ToolId, [MarshalAs(UnmanagedType.IDispatch)] out object OrientU, [MarshalAs(UnmanagedType.IDispatch)] out object OrientV, [MarshalAs(UnmanagedType.IDispatch)] out object LengthComp);
        /// <summary>
        /// SuspendRedraw and ResumeRedraw each return an int that this wrapper neither checks nor
        /// stores; ResumeRedraw's DispId 200 is 0xc8, following 0xc7 here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xc7)]
        public extern virtual int SuspendRedraw();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(200)]
        public extern virtual int ResumeRedraw();

        /// <summary>
        /// Adding or removing a handler goes through _IDocumentEvents_Event, which the runtime
        /// backs with a connection-point subscription to the source interface named on the class.
        /// </summary>
        public virtual extern event _IDocumentEvents_OnMachineModeChangeEventHandler OnMachineModeChange;

        /// <summary>
        /// Each accessor is extern, so every read or write is a fresh call into the COM object;
        /// nothing is cached in this wrapper.
        /// </summary>
        public virtual extern Application Application { get; }
        public virtual extern Points Points { get; }
        public virtual extern Segments Segments { get; }
        public virtual extern Arcs Arcs { get; }
        public virtual extern Lines Lines { get; }
        public virtual extern FeatureChains FeatureChains { get; }
        public virtual extern FeaturePtops FeaturePtops { get; }
        public virtual extern FeatureSets FeatureSets { get; }
        public virtual extern Layers Layers { get; }
        /// <summary>
        /// ActiveLayer and ActivePlane are the only settable properties on this class; the setters
        /// send the new value straight to the server.
        /// </summary>
        public virtual extern Layer ActiveLayer { get; set; }
        public virtual extern Planes Planes { get; }
        public virtual extern Plane ActivePlane { get; set; }
        public virtual extern SelectionSets SelectionSets { get; }
        public virtual extern LatheMachineSetup LatheMachineSetup { get; }
        public virtual extern Operations Operations { get; }
        public virtual extern Group Group { get; }
        public virtual extern EspritConstants.espMachiningMode MachiningMode { get; }
        public virtual extern EspritConstants.espUnitType SystemUnit { get; }
    }

    /// <summary>
    /// Implements six interfaces. GetElement, SetElement and FireProgrammableEvent appear once as
    /// public members and again as explicit implementations for IGraphicObject, IFeature and
    /// IUnknownElement, so a call through any of those interfaces still reaches the COM object.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("4DAF963E-83F9-4BFE-961F-773D75C36939")]
    public class DraftConicFeatureClass : IDraftConicFeature, DraftConicFeature, IGraphicObject, IFeature, IUnknownElement, System.Collections.IEnumerable
    {
        /// <summary>
        /// SizeConst fixes the marshaled length at 15 doubles, so Ele should be a caller-allocated
        /// array of 15 elements that the call fills.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FDefaultBind), DispId(0x6002000c)]
        public extern virtual void GetElement([Out, MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0, SizeConst = 15)] double[] Ele);
        /// <summary>
        /// The same 15-double layout is sent back, so a value read with GetElement can be edited
        /// and passed here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6002000d), TypeLibFunc(TypeLibFuncFlags.FDefaultBind)]
        public extern virtual void SetElement([In, MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0, SizeConst = 15)] double[] Ele);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x19)]
        public extern virtual void FireProgrammableEvent();
        /// <summary>
        /// Add takes a feature element as a COM interface; Insert below places one before a given
        /// index instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xc9)]
        public extern virtual void Add([In, MarshalAs(UnmanagedType.Interface)] EspritFeatures.ComFeatureElement pIComFeatureElement);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xcb)]
        public extern virtual void Remove([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xcc)]
        public extern virtual void RemoveAll();
        /// <summary>
        /// DispId -4 is the standard new-enum id, and the custom marshaler turns the returned
        /// IEnumVARIANT into an IEnumerator so foreach works; FRestricted hides it from
        /// type-library browsers.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public extern virtual System.Collections.IEnumerator GetEnumerator();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xcd)]
        public extern virtual void Insert([In] int InsertBeforeIndex, [In, MarshalAs(UnmanagedType.Interface)] EspritFeatures.ComFeatureElement pIComFeatureElement);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0xfb)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual Point Extremity([In] EspritConstants.espExtremityType ExtModif);
        /// <summary>
        /// Explicit implementations carry the same array marshaling as the public members, so
        /// behaviour does not depend on which interface the caller holds.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FDefaultBind)]
        extern void IGraphicObject.GetElement([Out, MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0, SizeConst = 15)] double[] Ele);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FDefaultBind)]
        extern void IGraphicObject.SetElement([In, MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0, SizeConst = 15)] double[] Ele);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IGraphicObject.FireProgrammableEvent();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FDefaultBind)]
        extern void IFeature.GetElement([Out, MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0, SizeConst = 15)] double[] Ele);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FDefaultBind)]
        extern void IFeature.SetElement([In, MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0, SizeConst = 15)] double[] Ele);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IFeature.FireProgrammableEvent();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FDefaultBind)]
        extern void IUnknownElement.GetElement([Out, MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0, SizeConst = 15)] double[] Ele);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FDefaultBind)]
        extern void IUnknownElement.SetElement([In, MarshalAs(UnmanagedType.LPArray, SizeParamIndex = 0, SizeConst = 15)] double[] Ele);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IUnknownElement.FireProgrammableEvent();

        /// <summary>
        /// Key, TypeName and GraphicObjectType are read-only; each read queries the COM object
        /// again.
        /// </summary>
        public virtual extern string Key { get; }
        public virtual extern string TypeName { get; }
        public virtual extern EspritConstants.espGraphicObjectType GraphicObjectType { get; }
        public virtual extern Document Document { get; }
        public virtual extern Layer Layer { get; set; }
        public virtual extern int Color { get; set; }

        public virtual extern string Name { get; set; }
        public virtual extern EspritProperties.CustomProperties CustomProperties { get; }
    }

    /// <summary>
    /// Exposes only Remove and enumeration from managed code; elements are reached by iterating
    /// with foreach through GetEnumerator.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("889679F0-74DB-43C0-8273-92733D07A192")]
    public class DraftConicFeaturesClass : IDraftConicFeatures, DraftConicFeatures, System.Collections.IEnumerable
    {
        /// <summary>
        /// Index is sent as a VARIANT, so the accepted index forms depend on the server rather than
        /// on this signature.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        public extern virtual void Remove([In, MarshalAs(UnmanagedType.Struct)] object Index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FRestricted), DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public extern virtual System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Only file-based Save and Open are declared here, each passing FileName as a BSTR.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("9CAFABA6-1A73-4966-8AAA-F43414FE75B4")]
    public class EDM_MachineSetupClass : IEDM_MachineSetup, EDM_MachineSetup
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x10)]
        public extern virtual void Save([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x11)]
        public extern virtual void Open([In, MarshalAs(UnmanagedType.BStr)] string FileName);
    }
}
