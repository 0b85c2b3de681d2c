/*
 * Declares a managed wrapper for a single COM point-to-point feature. Creating an instance
 * activates the COM class with the given Guid, and the runtime forwards each member, methods and
 * properties alike, to the underlying COM object. Add, Insert, Remove, Reverse, Optimize and the
 * indexer work on its list of graphic objects, and Extremity queries its end points. The
 * properties read or set geometric values along with name, layer and colour, while GetElement and
 * SetElement move raw element data as a fixed block of doubles.
 */
namespace Esprit
{
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.GuidAttribute("64894D1B-8B10-4831-8C8C-DD314ADA1113")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class FeaturePtopClass : Esprit.IFeaturePtop, Esprit.FeaturePtop
    {

        /// <summary>
        /// This method is hidden from type-library browsers. Ele is marshaled as a native double
        /// array with a constant count of 15, so the managed array passed in should hold 15
        /// elements.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743820)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        public virtual extern void GetElement([System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele);

        /// <summary>
        /// This is the input-only counterpart of GetElement and uses the same 15-double block.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743821)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        public virtual extern void SetElement([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray, SizeParamIndex=0, SizeConst=15)] double[] Ele);

        /// <summary>
        /// It takes no arguments and returns nothing, so any effect happens inside the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void FireProgrammableEvent();

        /// <summary>
        /// Add appends the graphic object, passed as an interface pointer; Insert places one before
        /// a given index instead.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(100)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Add([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] Esprit.IGraphicObject pIGraphicObject);

        [System.Runtime.InteropServices.DispIdAttribute(102)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Reverse();

        /// <summary>
        /// ExtModif chooses which extremity comes back as a Point interface.
        /// </summary>
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.InteropServices.DispIdAttribute(103)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern Esprit.Point Extremity([System.Runtime.InteropServices.InAttribute()] EspritConstants.espExtremityType ExtModif);

        /// <summary>
        /// StartIdx is passed by value as a plain int alongside the optimization type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(132)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Optimize([System.Runtime.InteropServices.InAttribute()] EspritConstants.espPtopOptimizeType Type, [System.Runtime.InteropServices.InAttribute()] int StartIdx);

        /// <summary>
        /// Unlike the collection classes, whose Remove takes a VARIANT, this Remove takes an int
        /// position.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(139)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Remove([System.Runtime.InteropServices.InAttribute()] int Index);

        /// <summary>
        /// InsertBeforeIndex names the position the new graphic object goes ahead of.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(140)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Insert(int InsertBeforeIndex, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] Esprit.IGraphicObject pIGraphicObject);

        /// <summary>
        /// These extern properties carry no DispId attributes yet are still forwarded to the COM
        /// object. Key, TypeName, GraphicObjectType and Document are read-only.
        /// </summary>
        public virtual extern string Key { get; }
        public virtual extern string TypeName { get; }
        public virtual extern EspritConstants.espGraphicObjectType GraphicObjectType { get; }
        public virtual extern Document Document { get; }
        /// <summary>
        /// Layer and Color can be both read and assigned.
        /// </summary>
        public virtual extern Layer Layer { get; set; }
        public virtual extern int Color { get; set; }

        /// <summary>
        /// The indexer reads one graphic object by int position and has no setter, so changes go
        /// through Add, Insert and Remove.
        /// </summary>
        public virtual extern IGraphicObject this[int Index] { get; }
        /// <summary>
        /// Plane and the size and angle values below are read-write and pass straight to the COM
        /// object.
        /// </summary>
        public virtual extern Plane Plane { get; set; }
        public virtual extern double Diameter { get; set; }
        public virtual extern double Depth { get; set; }
        public virtual extern double BottomAngle { get; set; }
        public virtual extern double ChamferAngle { get; set; }
        public virtual extern double ChamferDiameter { get; set; }
        public virtual extern string Name { get; set; }
        /// <summary>
        /// CustomProperties exposes only a getter, so the collection object itself cannot be
        /// replaced.
        /// </summary>
        public virtual extern EspritProperties.CustomProperties CustomProperties { get; }
    }
}
