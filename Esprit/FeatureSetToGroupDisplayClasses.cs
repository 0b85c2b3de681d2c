#pragma warning disable CS1591

namespace Esprit
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Wraps a feature set that is at once a graphic object and a container of graphic objects.
    /// FCanCreate lets new FeatureSetClass() create the COM object from the GUID above.
    /// ClassInterfaceType.None adds no interface of the class's own, so callers reach its members
    /// through IFeatureSet, FeatureSet or this class.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("558C558B-68F9-4151-9E41-119E1F43C89E")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class FeatureSetClass : IFeatureSet, FeatureSet
    {
        
        /// <summary>
        /// Ele is marked Out, so the values flow only from the COM object into the caller's array.
        /// The marshaling attribute describes the buffer as 15 doubles, so the array passed is
        /// expected to hold that many. FHidden keeps the method out of type-library browsers,
        /// though it stays callable. The same dispatch ID is used for GetElement on
        /// FreeFormFeatureClass and GraphicObjectClass.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000C)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void GetElement([System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele);
        
        /// <summary>
        /// Counterpart of GetElement with the array marked In, so values flow only toward the COM
        /// object and nothing is copied back. Its dispatch ID, 0x6002000D, is one above
        /// GetElement's, and the same pair appears on every class here that has these methods.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000D)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void SetElement([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele);
        
        /// <summary>
        /// Takes nothing and returns nothing. Dispatch ID 25 is shared with the same method on
        /// FreeFormFeatureClass and GraphicObjectClass, so late-bound callers reach it the same way
        /// on all three.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void FireProgrammableEvent();
        
        /// <summary>
        /// The argument is passed as a COM interface pointer. Because a second Add(object, object)
        /// overload exists below, C# picks this one only when the argument's static type is
        /// IGraphicObject (or converts to it without passing through object).
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(106)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Add([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IGraphicObject pIGraphicObject);
        
        /// <summary>
        /// Removes by an int position. The managed signature does not state where numbering starts
        /// or what happens out of range; that is up to the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(107)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Remove([System.Runtime.InteropServices.InAttribute()] int Index);

        /// <summary>
        /// These six properties repeat on FreeFormFeatureClass and GraphicObjectClass. Key,
        /// TypeName, GraphicObjectType and Document are read-only; Layer and Color can be set.
        /// </summary>
        public virtual extern string Key { get; }
        public virtual extern string TypeName { get; }
        public virtual extern EspritConstants.espGraphicObjectType GraphicObjectType { get; }
        public virtual extern Document Document { get; }
        public virtual extern Layer Layer { get; set; }
        public virtual extern int Color { get; set; }

        /// <summary>
        /// Second Add overload, with DigitizeInformation defaulting to null. Worked case: given
        /// IGraphicObject go, set.Add(go) binds to Add(IGraphicObject) as the better match, while
        /// set.Add((object)go) or set.Add(go, info) binds here.
        /// </summary>
        public virtual extern void Add(object Item, object DigitizeInformation = null);
        /// <summary>
        /// Name can be read and set; CustomProperties is read-only and returns a type from the
        /// EspritProperties namespace.
        /// </summary>
        public virtual extern string Name { get; set; }
        public virtual extern EspritProperties.CustomProperties CustomProperties { get; }
    }
    
    /// <summary>
    /// Collection of feature sets: Add hands back a new FeatureSet, Remove takes a VARIANT index,
    /// and IEnumerable lets foreach walk the members.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("F4AB23DA-3B86-4094-93E1-456EC52A3938")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class FeatureSetsClass : IFeatureSets, FeatureSets, System.Collections.IEnumerable
    {
        
        /// <summary>
        /// FeatureType is optional and marshaled as a VARIANT, so a caller may omit it or pass any
        /// value that converts to one. The result comes back as a COM interface pointer wrapped as
        /// FeatureSet.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Esprit.FeatureSet Add([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object FeatureType);
        
        /// <summary>
        /// Index is a VARIANT, so the managed signature puts no limit on what kind of value
        /// identifies the entry; how it is interpreted lies with the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Remove([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// Dispatch ID -4 is the standard COM ID for a new enumerator, and FRestricted hides it
        /// from macro languages. The custom marshaler turns the COM enumerator into an IEnumerator,
        /// so foreach (FeatureSet fs in sets) works; items arrive typed as object and the loop
        /// variable's type performs the cast.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FRestricted)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// Free-form feature that is a graphic object, a feature, an element and an enumerable list of
    /// elements at once. Methods that several of its interfaces share are given both a public
    /// virtual version and explicit versions per interface below.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("346103F5-7684-433F-B695-E1EF19C232F9")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class FreeFormFeatureClass : IFreeFormFeature, FreeFormFeature, IGraphicObject, IFeature, IUnknownElement, System.Collections.IEnumerable
    {
        
        /// <summary>
        /// Same element read as on FeatureSetClass: Out array of 15 doubles filled from the COM
        /// side, hidden from browsers.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000C)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void GetElement([System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele);
        
        /// <summary>
        /// Writes the 15-double element array toward the COM object; nothing is copied back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000D)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void SetElement([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele);
        
        /// <summary>
        /// Same dispatch ID 25 as on the other graphic-object classes.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void FireProgrammableEvent();
        
        /// <summary>
        /// GO is passed as an IDispatch pointer and the element type as an enum value that chooses
        /// what kind of entry is made. The method returns the element object built for it, typed
        /// from the EspritFeatures namespace.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(201)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern EspritFeatures.ComFreeFormFeatureElement Add([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object GO, [System.Runtime.InteropServices.InAttribute()] EspritConstants.espFreeFormElementType FreeFormFeatureElementType);
        
        /// <summary>
        /// Removes one element by int position; the numbering rules are decided on the COM side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(203)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Remove([System.Runtime.InteropServices.InAttribute()] int Index);
        
        /// <summary>
        /// Takes no index, unlike Remove above; its dispatch ID is 204, next after Remove's 203.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(204)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void RemoveAll();
        
        /// <summary>
        /// Same new-enumerator pattern as FeatureSetsClass: dispatch ID -4, restricted, and adapted
        /// to IEnumerator so foreach can walk the feature's elements.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FRestricted)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// Explicit implementation: when the object is held through an IGraphicObject reference,
        /// calls to GetElement land here instead of on the public virtual method. Both are extern,
        /// so either path goes to the COM object; these explicit versions carry no dispatch ID of
        /// their own.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        extern void IGraphicObject.GetElement([System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele);
        
        /// <summary>
        /// IGraphicObject's SetElement, reached only through an IGraphicObject reference.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        extern void IGraphicObject.SetElement([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele);
        
        /// <summary>
        /// IGraphicObject's FireProgrammableEvent, reached only through an IGraphicObject
        /// reference.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        extern void IGraphicObject.FireProgrammableEvent();
        
        /// <summary>
        /// The same three methods again for callers holding an IFeature reference; the In/Out
        /// direction and the 15-double size match the public versions.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        extern void IFeature.GetElement([System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele);
        
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        extern void IFeature.SetElement([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        extern void IFeature.FireProgrammableEvent();
        
        /// <summary>
        /// And once more for callers holding an IUnknownElement reference, so all four ways of
        /// holding this object reach the same three operations.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        extern void IUnknownElement.GetElement([System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele);
        
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        extern void IUnknownElement.SetElement([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        extern void IUnknownElement.FireProgrammableEvent();

        /// <summary>
        /// Same six graphic-object properties as on FeatureSetClass; only Layer and Color are
        /// settable.
        /// </summary>
        public virtual extern string Key { get; }
        public virtual extern string TypeName { get; }
        public virtual extern EspritConstants.espGraphicObjectType GraphicObjectType { get; }
        public virtual extern Document Document { get; }
        public virtual extern Layer Layer { get; set; }
        public virtual extern int Color { get; set; }

        /// <summary>
        /// Name and CustomProperties match FeatureSetClass; GraphicObjectClass below lacks them.
        /// </summary>
        public virtual extern string Name { get; set; }
        public virtual extern EspritProperties.CustomProperties CustomProperties { get; }
    }
    
    /// <summary>
    /// Collection of free-form features with the same Remove and enumerator shape as
    /// FeatureSetsClass.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("06F537AA-ECD9-43FE-AC31-ED7C1BB82657")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class FreeFormFeaturesClass : IFreeFormFeatures, FreeFormFeatures, System.Collections.IEnumerable
    {
        
        /// <summary>
        /// Unlike FeatureSetsClass.Add, this takes no arguments; it returns the new feature as a
        /// FreeFormFeature interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Esprit.FreeFormFeature Add();
        
        /// <summary>
        /// Index is a VARIANT, as in FeatureSetsClass.Remove, so the managed side does not fix its
        /// type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Remove([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// Restricted new-enumerator under dispatch ID -4, adapted for foreach over the features.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FRestricted)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// Entry point for opening editing dialogs, NC code output and file opening.
    /// ComSourceInterfaces names the COM event interface as a null-separated list ending in two
    /// nulls, and implementing _IGUIEvents_Event lets managed code attach handlers with += to those
    /// events.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("F5F46822-4B76-4D09-AC61-342BC66EE734")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("Esprit._IGUIEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class GUIClass : IGUI, GUI, _IGUIEvents_Event
    {
        
        /// <summary>
        /// Tool goes over as an IDispatch pointer. The result is an espGuiReturnVal value, so
        /// callers test the returned enum member rather than catch an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern EspritConstants.espGuiReturnVal EditTool([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Tool);
        
        /// <summary>
        /// Same shape as EditTool: an IDispatch argument and an espGuiReturnVal result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern EspritConstants.espGuiReturnVal EditTechnology([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Tech);
        
        /// <summary>
        /// Takes nothing; the outcome comes back only as the espGuiReturnVal value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern EspritConstants.espGuiReturnVal EditMachineSetup();
        
        /// <summary>
        /// In COM interop a bool parameter is marshaled by default as VARIANT_BOOL, so true travels
        /// as -1 and false as 0.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void NCCode([System.Runtime.InteropServices.InAttribute()] bool ResetCL);
        
        /// <summary>
        /// FileName is an out BSTR, so the caller receives a string from the COM side and passes
        /// nothing in. MergeOption and FileType are optional VARIANTs that may be omitted; the
        /// result is an espFileOpenRetVal value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern EspritConstants.espFileOpenRetVal OpenFile([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string FileName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object MergeOption, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object FileType);
        
        /// <summary>
        /// The work coordinate goes over as a COM interface pointer; the result is an
        /// espGuiReturnVal value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern EspritConstants.espGuiReturnVal EditWorkCoordinate([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] Esprit.WorkCoordinate WorkCoordinate);
        
        /// <summary>
        /// Picks a station by two ints, a turret index and a station index. No return value reports
        /// the outcome.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void EditStation([System.Runtime.InteropServices.InAttribute()] int turretIndex, [System.Runtime.InteropServices.InAttribute()] int stationIndex);
        
        /// <summary>
        /// Selects only by turret index; no result is returned.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void EditTurret([System.Runtime.InteropServices.InAttribute()] int turretIndex);
        
        /// <summary>
        /// Same ResetCL flag as NCCode, marshaled as VARIANT_BOOL by default.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void NCCodeAdvanced([System.Runtime.InteropServices.InAttribute()] bool ResetCL);
        
        /// <summary>
        /// Takes nothing and returns nothing; dispatch ID 10 is the last of this class.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void NCCodeSettings();
    }
    
    /// <summary>
    /// Plain graphic object: the element methods and the six shared properties, without the Name,
    /// CustomProperties and Add members that FeatureSetClass adds.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("BBFB8B53-42C7-4A20-AA03-862FF85D0F4E")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class GraphicObjectClass : IGraphicObject, GraphicObject
    {
        
        /// <summary>
        /// Out array of 15 doubles filled by the COM object; hidden from browsers.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000C)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void GetElement([System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele);
        
        /// <summary>
        /// In array of 15 doubles sent to the COM object; nothing is copied back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x6002000D)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void SetElement([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele);
        
        /// <summary>
        /// Same dispatch ID 25 as on FeatureSetClass and FreeFormFeatureClass.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void FireProgrammableEvent();

        /// <summary>
        /// Four read-only properties plus Layer and Color, which can also be set.
        /// </summary>
        public virtual extern string Key { get; }
        public virtual extern string TypeName { get; }
        public virtual extern EspritConstants.espGraphicObjectType GraphicObjectType { get; }
        public virtual extern Document Document { get; }
        public virtual extern Layer Layer { get; set; }
        public virtual extern int Color { get; set; }
    }
    
    /// <summary>
    /// Exposes only enumeration; items are reached by walking it with foreach.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("C1CEADA4-41F3-41F1-8110-83F8A431A569")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class GraphicsArrayClass : IGraphicsArray, GraphicsArray, System.Collections.IEnumerable
    {
        
        /// <summary>
        /// Uses dispatch ID -4 and the same enumerator marshaler as the other collections, but
        /// unlike them carries no FRestricted flag.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// Collection of graphic objects that can also raise events named by ComSourceInterfaces;
    /// implementing _IGraphicEvents_Event lets managed handlers attach with +=.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("EFA85391-384A-412C-A5FA-C58DBBF7EB9E")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("Esprit._IGraphicEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class GraphicsCollectionClass : IGraphicsCollection, GraphicsCollection, _IGraphicEvents_Event, System.Collections.IEnumerable
    {
        
        /// <summary>
        /// New-enumerator under dispatch ID -4, adapted so foreach walks the collection's graphic
        /// objects.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// The argument is passed as a bare IUnknown pointer, so any COM object can be handed in;
        /// the result comes back typed as IGraphicObject.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Esprit.IGraphicObject Add([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IUnknown)] object pIComGeoBase);
        
        /// <summary>
        /// Removes by int position; range and numbering are decided on the COM side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Remove([System.Runtime.InteropServices.InAttribute()] int Index);
        
        /// <summary>
        /// Geos is a VARIANT passed by ref, so the COM object may write a changed value back into
        /// the caller's variable. The result is a SAFEARRAY of IDispatch elements described as
        /// IGraphicObject; it reaches the caller as System.Array, and each item is cast to
        /// IGraphicObject before use.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.SafeArray, SafeArraySubType=System.Runtime.InteropServices.VarEnum.VT_DISPATCH, SafeArrayUserDefinedSubType=typeof(Esprit.IGraphicObject))]
        public virtual extern System.Array AddElements([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Geos);
        
        /// <summary>
        /// Takes the same kind of IUnknown argument as Add and returns an IGraphicObject; FHidden
        /// keeps it out of type-library browsers.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.InteropServices.DispIdAttribute(0x60020007)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Esprit.IGraphicObject FindComObject([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IUnknown)] object pUnk);
        
        /// <summary>
        /// Looks up an object by its graphic-object type and a string key passed as a BSTR; both
        /// are needed to pick the item.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Esprit.IGraphicObject ItemByLookup([System.Runtime.InteropServices.InAttribute()] EspritConstants.espGraphicObjectType goType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Key);
    }
    
    /// <summary>
    /// Group of graphic objects with add, remove, clear, search, count and index access.
    /// ComSourceInterfaces names its COM event interface, and _IGroupEvents_Event lets managed code
    /// attach handlers.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("8F085CF6-16F1-4E76-BB9D-F832EAF57055")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("Esprit._IGroupEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class GroupClass : IGroup, Group, _IGroupEvents_Event
    {
        
        /// <summary>
        /// Item and DigitizeInformation are both VARIANTs, with DigitizeInformation optional. The
        /// parameter list matches FeatureSetClass's Add(object, object).
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Add([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Item, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object DigitizeInformation);
        
        /// <summary>
        /// vIndex is a VARIANT, so the managed signature does not fix what kind of value identifies
        /// the entry.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Remove([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vIndex);
        
        /// <summary>
        /// Clear and DeleteAll both take no arguments and have separate dispatch IDs, 3 and 5;
        /// their effects are defined by the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Clear();
        
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void DeleteAll();
        
        /// <summary>
        /// The item is passed as IDispatch and an int position comes back; the value returned when
        /// the item is absent is up to the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern int IndexOf([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Item);
        
        /// <summary>
        /// Same IDispatch argument as IndexOf. The bool result is marshaled by default as
        /// VARIANT_BOOL, with -1 becoming true and 0 false.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern bool Contains([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Item);

        /// <summary>
        /// Count and the int indexer go with each other: group[i] returns the member at position i
        /// as an IGraphicObject.
        /// </summary>
        public virtual extern int Count { get; }
        public virtual extern IGraphicObject this[int Index] { get; }
    }
    
    /// <summary>
    /// Display-side object for a group, with a single method.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("289AC8A9-A02F-48A4-8287-06A5AFD9FCF5")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class GroupDisplayClass : IGroupDisplay, GroupDisplay
    {
        
        /// <summary>
        /// Takes nothing and returns nothing; dispatch ID 6 is the only one this class exposes.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Reset();
    }
}
